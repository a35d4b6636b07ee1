Imports ElroNix

Public Class ArtikelTests

    Shared Sub Log(s As String)
        IO.File.AppendAllText("/tmp/jobB/log.txt", s & vbLf)
    End Sub

    ''' <summary>Enters a value as the user does: into the control, then on to the next one (validation).</summary>
    Shared Sub Setze(c As Control, wert As Object)
        Dim f = c.FindForm()
        Dim p = c.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            p = p.Parent
        Loop
        Dim ok = c.Focus()
        Log("  focus " & c.Name & " " & ok & " vis=" & c.Visible & " en=" & c.Enabled & " canfocus=" & c.CanFocus)
        f.ActiveControl = c
        If TypeOf c Is ComboBox Then
            DirectCast(c, ComboBox).SelectedValue = wert
        ElseIf TypeOf c Is CheckBox Then
            DirectCast(c, CheckBox).Checked = CBool(wert)
        Else
            c.Text = CStr(wert)
        End If
        ' Leaving the field validates it, which writes it to its data
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnValidating", flags).Invoke(c, {New ComponentModel.CancelEventArgs})
        GetType(Control).GetMethod("OnValidated", flags).Invoke(c, {EventArgs.Empty})
        Log("  Setze " & c.Name & "=" & CStr(wert) & " text=" & c.Text)
    End Sub

    ''' <summary>Runs tun on a form of type T once its loading is done (no message box open), then clicks its button knopf.</summary>
    Shared Function AlleControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(AlleControls(k)))
    End Function

    Shared Sub Dialog(Of T As Form)(b As Bediener, tun As Action(Of T), Optional knopf As String = "btnOK")
        b.Wenn(Of T)(Sub(f) Bereit(b, f, Sub()
                                              Log("> " & GetType(T).Name & ": " & String.Join(" | ", b.Meldungen)) : b.Meldungen.Clear()
                                              tun(f)
                                              CType(f.GetType().GetProperty(knopf, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(f), Button).PerformClick()
                                              Log("< " & GetType(T).Name & ": " & String.Join(" | ", b.Meldungen) & " sichtbar=" & f.Visible) : b.Meldungen.Clear()
                                              If f.Visible Then f.Dispose()
                                          End Sub))
    End Sub

    ''' <summary>Runs tun once the form has been shown (its Load may show messages before), in Mono's own flag.</summary>
    Shared Sub Bereit(b As Bediener, f As Form, tun As Action)
        If Not CBool(GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) Then
            ' Later, from a timer: posted messages would starve the timer that answers the messages
            Dim uhr As New Timer With {.Interval = 20}
            AddHandler uhr.Tick, Sub()
                                     uhr.Dispose()
                                     Bereit(b, f, tun)
                                 End Sub
            uhr.Start()
            Return
        End If
        Try
            Application.DoEvents()
            tun()
        Catch ex As Exception
            If b.Fehler Is Nothing Then b.Fehler = ex
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Erkunden()
        NeueDatenbank()
        IO.File.WriteAllText("/tmp/jobB/log.txt", "")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0), (2, 'kg', 'Kilogramm', 'Gewicht', 1, 0)")
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis) VALUES (1, 19, 'N', '2000-01-01', '2099-12-31')")
        Ausfuehren("INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv) VALUES ('DefAnzDezPreisNetto', 1, 'Byte', 'S', '2', 0, 1), ('DefAnzDezPreisBrutto', 1, 'Byte', 'S', '2', 0, 1), ('DefAnzDezRabattProzent', 1, 'Byte', 'S', '1', 0, 1), ('DefAnzDezBestandMenge', 1, 'Byte', 'S', '0', 0, 1)")
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressenKurzkennung) VALUES ('K-1', 'Kunde AG', 'KUNDE')")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-1', 'Schraube', 1, 1, 1, 1, 0, 1, 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Artikel")
                    Dim g = Gitter(dc)
                    g.CurrentCell = g.Rows(0).Cells("Artikelnummer")
                    Dialog(Of frmArtikelSng)(b,
                        Sub(f)
                            Dialog(Of frmArtikelVariantenSng)(b, Sub(v)
                                                                     Setze(v.cbLieferantennummer, 1)
                                                                     Setze(v.nbEKPreisNetto, "2,50")
                                                                     Setze(v.nbVKPreisNetto, "4,00")
                                                                     Log("  EK " & v.nbEKPreisNetto.Text & "/" & v.nbEKPreisBrutto.Text & " VK " & v.nbVKPreisNetto.Text & "/" & v.nbVKPreisBrutto.Text & " mwst " & v.nbEKMwst.Text)
                                                                 End Sub)
                            f.cmstArtikelVarianten_miNeu.PerformClick()
                            Log("Varianten: " & f.dgvArtikelVarianten.Rows.Count)
                            Dialog(Of frmLagerSng)(b, Sub(l)
                                                          Setze(l.nbLagerBestand, "100")
                                                          Setze(l.txbLID1, "R1")
                                                      End Sub)
                            f.cmstLager_miNeu.PerformClick()
                            Log("Lager: " & f.dgvLager.Rows.Count)
                            Dialog(Of frmArtikelPreiseStdSng)(b, Sub(p)
                                                                     Setze(p.nbVKPreisNetto, "5,00")
                                                                     Log("  VK " & p.nbVKPreisNetto.Text & "/" & p.nbVKPreisBrutto.Text & " mwst " & p.nbVKMwst.Text & " me " & CStr(p.cbMe.SelectedValue))
                                                                 End Sub)
                            f.cmstArtikelPreiseStd_miNeu.PerformClick()
                            Log("Std: " & f.dgvArtikelPreiseStd.Rows.Count)
                            Dialog(Of frmArtikelPreiseSng)(b, Sub(p)
                                                                  Setze(p.nbMengeBis, "10")
                                                                  Setze(p.nbArtikelPreis, "4,50")
                                                              End Sub)
                            f.cmstSonderPreise_miNeu.PerformClick()
                            Log("Sonder: " & f.dgvSonderPreise.Rows.Count)
                            Dialog(Of frmArtikelRabatteSng)(b, Sub(p)
                                                                   Setze(p.nbWertBis, "10")
                                                                   Setze(p.nbArtikelRabatt, "10")
                                                               End Sub)
                            Setze(f.cbRabattBasis, CByte(1))
                            Setze(f.cbRabattVerfahren, CByte(1))
                            Setze(f.cbRabattArt, CByte(1))
                            Setze(f.chbRabatt, True)
                            f.cmstArtikelRabatte_miNeu.PerformClick()
                            Log("Rabatte: " & f.dgvArtikelRabatte.Rows.Count)
                            Dialog(Of frmArtikelRabatte_PreisVorschauSng)(b, Sub(p)
                                                                                Log("  std " & p.nbStandardpreisNetto.Text)
                                                                                Setze(p.nbMenge, "5")
                                                                                Log("  5: " & p.nbEinzelpreisNetto.Text & " / " & p.nbGesamtpreisNetto.Text)
                                                                                Setze(p.nbMenge, "20")
                                                                                Log("  20: " & p.nbEinzelpreisNetto.Text & " / " & p.nbGesamtpreisNetto.Text)
                                                                            End Sub, "btnAbbrechen")
                            f.cmstArtikelRabatte_miPreisVorschau.PerformClick()
                            Dialog(Of frmKundenpreiseArtikelSng)(b, Sub(p)
                                                                       Dim bs = CType(p.GetType().GetField("bsKundenPreiseSng", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p), BindingSource)
                                                                       Log("  art0 " & bs.Current("ArtikelIdent").ToString & " adr " & bs.Current("AdressenIdent").ToString)
                                                                       Setze(p.cbAdressennummer, 1)
                                                                       Log("  art1 " & bs.Current("ArtikelIdent").ToString & " adr " & bs.Current("AdressenIdent").ToString)
                                                                       Setze(p.nbKundenpreis, "3,90")
                                                                   End Sub)
                            f.cmstKundenpreise_miNeu.PerformClick()
                            Log("Kundenpreise: " & f.dgvKundenPreise.Rows.Count)
                            Dialog(Of frmNotizenSng)(b, Sub(p) Setze(p.txbKurzNotiz, "Hinweis"))
                            f.cmstNotizen_miNeu.PerformClick()
                            Log("Notizen: " & f.dgvNotizen.Rows.Count)
                            Dialog(Of frmUmrechnungMe)(b, Sub(p) Log("  Me-Zeilen " & p.dgvMeStaffel.Rows.Count))
                            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cbVKMe, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
                        End Sub)
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Log(String.Join(vbLf, b.Meldungen))
        End Using
    End Sub

    <Fact>
    Public Sub Erkunden2()
        NeueDatenbank()
        IO.File.WriteAllText("/tmp/jobB/log.txt", "")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0)")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-1', 'Schraube', 1, 1, 1, 1, 0, 1, 0)")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LID1, LagerMeIdent, LagerBestand) VALUES (1, 1, '', 'R1', 1, 100), (1, 1, 'B', 'R2', 1, 7)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Referenzen", "Lager")
                    Dim g = Gitter(dc)
                    Log("Lager-Zeilen " & g.Rows.Count)
                    g.CurrentCell = g.Rows(0).Cells("ArtikelNummer")
                    Dialog(Of frmLagerSng)(b, Sub(l) Setze(l.nbLagerBestand, "80"))
                    dc.cmstDataCenterLager_miEinzelansicht.PerformClick()
                    Dialog(Of repLagerMulti)(b, Sub(r) Log(r.ReportViewer1.Text))
                    dc.cmstDataCenterLager_miInventurliste.PerformClick()
                    Dialog(Of frmArtikelSng)(b, Sub(f)
                                                   Log("Tab " & f.tcStammdaten.SelectedTab.Name & " lager " & f.dgvLager.Rows.Count)
                                                   Dialog(Of repLagerSng)(b, Sub(r) Log(r.ReportViewer1.Text))
                                                   f.cmstLager_miLagerDrucken.PerformClick()
                                               End Sub)
                    dc.cmstDataCenterLager_miOVArtikel.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Log(String.Join(vbLf, b.Meldungen))
        End Using
    End Sub

    <Fact>
    Public Sub Erkunden3()
        NeueDatenbank()
        IO.File.WriteAllText("/tmp/jobB/log.txt", "")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0)")
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis) VALUES (1, 19, 'N', '2000-01-01', '2099-12-31')")
        Ausfuehren("INSERT INTO tblWarenGruppen (WarenGruppe) VALUES ('Eisenwaren')")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-1', 'Schraube', 1, 1, 1, 1, 0, 1, 0)")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto, MEIdent) VALUES (1, 1, 5, 1)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Artikel")
                    Dim g = Gitter(dc)
                    g.CurrentCell = g.Rows(0).Cells("Artikelnummer")
                    Dialog(Of frmArtikelDuplizieren)(b, Sub(d)
                                                           d.btnOK.PerformClick()
                                                           Log("leer: " & String.Join("|", b.Meldungen))
                                                           Setze(d.txbArtikelnummer, "A-1")
                                                           d.btnOK.PerformClick()
                                                           Log("doppelt: " & String.Join("|", b.Meldungen))
                                                           Setze(d.txbArtikelnummer, "A-2")
                                                           d.chbVarianten.Checked = True
                                                           d.chbAPS.Checked = True
                                                           d.chbDirektAufruf.Checked = True
                                                       End Sub)
                    Dialog(Of frmArtikelSng)(b, Sub(f) Log("Karte " & f._01txbArtikelnummer.Text & " " & f.txbArtikelbezeichnung1.Text & " var " & f.dgvArtikelVarianten.Rows.Count & " std " & f.dgvArtikelPreiseStd.Rows.Count))
                    dc.cmstDaten_miKopieren.PerformClick()
                    Log("Zeilen " & g.Rows.Count)
                    Dialog(Of frmArtikelQuickSng)(b, Sub(q)
                                                         Setze(q._01txbArtikelnummer, "A-3")
                                                         Setze(q.txbArtikelbezeichnung1, "Mutter")
                                                         Setze(q.cbWarenGruppe, CShort(1))
                                                         Setze(q.cbVKMe, CShort(1))
                                                         Setze(q.Controls.Find("cbLieferant", True)(0), 1)
                                                         Setze(q.Controls.Find("cbMwstVK", True)(0), CByte(1))
                                                         Setze(q.Controls.Find("nbPreisEKNetto", True)(0), "1,00")
                                                         Setze(q.Controls.Find("nbPreisVKNetto", True)(0), "2,00")
                                                         Setze(q.Controls.Find("nbBestand", True)(0), "50")
                                                         Dim bl = CType(q.GetType().GetField("bsLager", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(q), BindingSource)
                                                         Log("  bestand " & bl.Current("LagerBestand").ToString & " " & q.Controls.Find("nbBestand", True)(0).DataBindings.Count)
                                                     End Sub)
                    Using q As New frmArtikelQuickSng With {.intArtikelIdent = 0, .strAktion = "NEW", .OnlyRead = False}
                        Log("quick " & q.ShowDialog().ToString & " " & q.intArtikelIdent)
                    End Using
                    b.Wenn(Of frmArtikelSMMulti)(Sub(m)
                                                     Application.DoEvents()
                                                     Log("SM rows " & m.dgvArtikel.Rows.Count)
                                                     Log("filter [" & modSuchenFiltern.fctCreateFilterText(m.dgvArtikel, "Mutter") & "]")
                                                     For Each c As DataGridViewColumn In m.dgvArtikel.Columns
                                                         Log("  " & c.Name & " " & c.DataPropertyName & " " & If(c.ValueType Is Nothing, "-", c.ValueType.Name) & " " & c.Visible)
                                                     Next
                                                     m.txbSuchbegriff.Text = "Mutter"
                                                     Log("SM rows " & m.dgvArtikel.Rows.Count)
                                                     m.btnUebernehmen.PerformClick()
                                                 End Sub)
                    Using m As New frmArtikelSMMulti
                        Log("sm " & m.ShowDialog().ToString & " " & m.ArtikelSMMulti_ArtikelIdent)
                    End Using
                    dc.Close()
                End Sub)
            Starten(b)
            Log(String.Join(vbLf, b.Meldungen))
        End Using
    End Sub

    <Fact>
    Public Sub Erkunden4()
        NeueDatenbank()
        IO.File.WriteAllText("/tmp/jobB/log.txt", "")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0)")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-1', 'Schraube', 1, 1, 1, 1, 0, 1, 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Dialog(Of frmEinstellungen)(b, Sub(e)
                                                      Log("Tab " & e.tcDatenAlle.SelectedTab.Text)
                                                      Log("ds " & (e.GetType().GetField("dsFENBETOMulti", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).GetValue(e) Is Nothing))
                                                      Dialog(Of frmFENBETOEinstellungenSng)(b, Sub(s)
                                                                                                 Setze(s.txbFENBETONummer, "L1")
                                                                                                 Setze(s.txbBezeichnung, "Schrauben")
                                                                                                 Setze(s.cbHauptgruppe, CByte(2))
                                                                                             End Sub)
                                                      e.cmstFENBETOEinstellungen_miNeu.PerformClick()
                                                      Log("Leisten " & e.dgvFENBETO.Rows.Count)
                                                      e.dgvFENBETO.CurrentCell = e.dgvFENBETO.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(z) z.Visible)
                                                      For Each n In {"1", "2"}
                                                          Dialog(Of frmFENBETOEinstellungenDetailsSng)(b, Sub(s)
                                                                                                             Setze(s.txbFENBETOMerkmalNummer, n)
                                                                                                             Setze(s.txbLabelText, "Merkmal " & n)
                                                                                                             Setze(s.cbBoxTyp, CByte(1))
                                                                                                             Setze(s.cbWertAusrichtung, CByte(1))
                                                                                                             s.chbAnzeigeDC.Checked = True
                                                                                                             Log("  valid " & s.ValidateChildren())
                                                                                                             For Each c In AlleControls(s)
                                                                                                                 Dim ce As New ComponentModel.CancelEventArgs
                                                                                                                 GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
                                                                                                                 If ce.Cancel Then Log("  blockiert: " & c.Name & " " & c.GetType().Name & " [" & c.Text & "]")
                                                                                                             Next
                                                                                                         End Sub)
                                                          e.cmstFENBETOEinstellungenDetails_miNeu.PerformClick()
                                                      Next
                                                      Log("Merkmale " & e.dgvFENBETODetails.Rows.Count)
                                                      Dim alle As New List(Of Control)
                                                      Dim sammeln As Action(Of Control) = Sub(c)
                                                                                              alle.Add(c)
                                                                                              For Each k As Control In c.Controls : sammeln(k) : Next
                                                                                          End Sub
                                                      sammeln(e)
                                                      For Each c In alle
                                                          Dim ce As New ComponentModel.CancelEventArgs
                                                          GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
                                                          If ce.Cancel Then Log("  blockiert: " & c.Name & " " & c.GetType().Name & " [" & c.Text & "]")
                                                      Next
                                                  End Sub, "btnAbbrechen")
                    dc.mstDataCenter_miFENBETO.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Log(String.Join(vbLf, b.Meldungen))
        End Using
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Dim grp = dc.OutBar.GroupItems(1)
                    For i = 0 To grp.MenuItems.Count - 1
                        Log("item " & grp.MenuItems(i).Key & " " & grp.MenuItems(i).Text & " " & grp.MenuItems(i).Enabled)
                    Next
                    GetType(sevSoft.OutBar).GetMethod("ClickPart", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dc.OutBar, {grp.MenuItems(grp.MenuItems.Count - 1)})
                    Log("Gruppe " & dc.strDatenGruppe & " Spalten " & Gitter(dc).Columns.Count & " Zeilen " & Gitter(dc).Rows.Count)
                    dc.Close()
                End Sub)
            Starten(b)
            Log(String.Join(vbLf, b.Meldungen))
        End Using
    End Sub
End Class
