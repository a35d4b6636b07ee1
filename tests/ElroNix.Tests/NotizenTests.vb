Imports ElroNix
Imports System.Reflection

''' <summary>Notes, follow-ups and the rich-text editor (issue 11), from an empty database.</summary>
Public Class NotizenTests

    ''' <summary>Runs tun on the main window after a demo start, then closes it.</summary>
    Private Shared Function Hauptfenster(tun As Action(Of frmDataCenter, Bediener)) As List(Of String)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         tun(dc, b)
                                         dc.Close()
                                     End Sub)
            Starten(b)
            Return b.Meldungen
        End Using
    End Function

    Private Shared Function Notizen() As String
        Return CStr(Wert("SELECT GROUP_CONCAT(CONCAT_WS('|', Kurznotiz, DelFlag, AdressenIdent, ArtikelIdent, LieferantenIdent) ORDER BY NotizenIdent SEPARATOR '; ') FROM tblNotizen"))
    End Function

    <Fact>
    Public Sub Globale_Notizen_anlegen_aendern_kopieren_loeschen()
        NeueDatenbank()
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmNotizenSMMulti)(
                    Sub(uv)
                        For Each k In {"Erste", "Zweite", " "}
                            b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                              g.txbKurzNotiz.Text = k
                                                              g.rtbNotiz.Text = k & " lang"
                                                              g.btnOK.PerformClick()
                                                              If g.Visible Then g.btnAbbrechen.PerformClick()
                                                          End Sub)
                            uv.cmstNotizen_miNeu.PerformClick()
                        Next
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                          Assert.Equal("Erste lang", g.rtbNotiz.Text.TrimEnd())
                                                          g.txbKurzNotiz.Text = "Erste geändert"
                                                          g.btnOK.PerformClick()
                                                      End Sub)
                        uv.cmstNotizen_miBearbeiten.PerformClick()
                        uv.dgvNotizen.CurrentCell = uv.dgvNotizen.Rows(1).Cells("KurzNotiz")
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g) g.btnOK.PerformClick())
                        uv.cmstNotizen_miKopieren.PerformClick()
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g) g.btnOK.PerformClick())
                        uv.cmstNotizen_miLoeschen.PerformClick()
                        Assert.Equal({"Erste geändert", "Zweite"}, uv.dgvNotizen.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("KurzNotiz").Value))
                        uv.Close()
                    End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
            End Sub)
        Assert.Contains(m, Function(t) t.StartsWith("Die Kurznotiz darf nicht leer sein!"))
        Assert.Equal("Erste geändert|0|0|0|0; Zweite|1|0|0|0; Zweite|0|0|0|0", Notizen())
        Assert.Equal("sa", Wert("SELECT DISTINCT DatenAnlageVon FROM tblNotizen"))
    End Sub

    Private Shared Function Wiedervorlagen() As String
        Return CStr(Wert("SELECT GROUP_CONCAT(CONCAT_WS('|', Kurzbeschreibung, DelFlag, VerweisIdent, VerweisbasisIdent, DATE(StdAnzeigeDatum), PrioIdent, " &
                         "VerantwortlicherIdent, Status, DatenAnlageVon) ORDER BY WiedervorlageIdent SEPARATOR '; ') FROM tblWiedervorlagen"))
    End Function

    <Fact>
    Public Sub Wiedervorlagen_anlegen_aendern_kopieren_loeschen()
        NeueDatenbank()
        Dim morgen = Today.AddDays(1).ToString("yyyy-MM-dd")
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmWiedervorlagenSMMulti)(
                    Sub(uv)
                        For Each k In {"Erste", "Zweite", ""}
                            b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                               Assert.True(w.txbKurzbeschreibung.Enabled)
                                                               w.txbKurzbeschreibung.Text = k
                                                               w.btnOK.PerformClick()
                                                               If w.Visible Then w.btnAbbrechen.PerformClick()
                                                           End Sub)
                            uv.cmstWV_miNeu.PerformClick()
                        Next
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                           Assert.Equal("sa", w.txbDatenAnlageVon.Text)
                                                           Assert.Equal(Today.AddDays(1).ToString("dd.MM.yyyy"), w.dtxbStdAnzeigeDatum.Text)
                                                           w.txbKurzbeschreibung.Text = "Erste geändert"
                                                           w.cbPrioritaet.SelectedIndex = 2
                                                           w.btnOK.PerformClick()
                                                       End Sub)
                        uv.cmstWV_miBearbeiten.PerformClick()
                        uv.dgvWV.CurrentCell = uv.dgvWV.Rows(1).Cells("Kurzbeschreibung")
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w) w.btnOK.PerformClick())
                        uv.cmstWV_miKopieren.PerformClick()
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w) w.btnOK.PerformClick())
                        uv.cmstWV_miLoeschen.PerformClick()
                        Assert.Equal(2, uv.dgvWV.Rows.Count)
                        uv.Close()
                    End Sub)
                dc.mstDC_Zusatzinfo_miWiedervorlagen.PerformClick()
                Klick(dc, "Referenzen", "Wiedervorlagen")
                Assert.Equal(2, Gitter(dc).Rows.Count)
            End Sub)
        Assert.Contains(m, Function(t) t.StartsWith("Die Kurzbeschreibung darf nicht leer sein!"))
        Assert.Equal($"Erste geändert|0|0|0|{morgen}|3|1|Nicht angefangen|sa; Zweite|1|0|0|{morgen}|1|1|Nicht angefangen|sa; " &
                     $"Zweite|0|0|0|{morgen}|1|1|Nicht angefangen|sa", Wiedervorlagen())
    End Sub

    ''' <summary>A customer K100 with a note and its follow-up, and a global note.</summary>
    Private Shared Sub KundeMitNotizUndWiedervorlage()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse) VALUES ('K100', 'Meier')")
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz) VALUES (1, 0, 0, 'Kundennotiz'), (0, 0, 0, 'Global')")
        Ausfuehren("INSERT INTO tblWiedervorlagen (VerweisIdent, VerweisNummer, VerweisbasisIdent, StammIdent, StdAnzeigeDatum, Kurzbeschreibung, " &
                   "VerantwortlicherIdent, PrioIdent, DatenAnlageVon) VALUES (1, 'K100', 2, 1, @p0, 'Anrufen', 1, 2, 'sa')", Today)
    End Sub

    <Fact>
    Public Sub Wiedervorlage_zur_globalen_Notiz_und_das_Kontextmenue_der_Uebersicht()
        NeueDatenbank()
        KundeMitNotizUndWiedervorlage()
        Dim karte = 0, notiz = ""
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmNotizenSMMulti)(Sub(uv)
                                                 b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                                                    Assert.Equal("Globale Notiz", w.cbVerweisbasis.Text)
                                                                                    w.btnOK.PerformClick()
                                                                                End Sub)
                                                 uv.cmstNotizen_miWVSetzen.PerformClick()
                                                 uv.Close()
                                             End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
                Klick(dc, "Referenzen", "Wiedervorlagen")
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
                b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                   b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                                                     notiz &= "+" & g.txbKurzNotiz.Text
                                                                                     g.btnAbbrechen.PerformClick()
                                                                                 End Sub)
                                                   w.cmstWVNotizen_miDirektAnsichtNotizGlobal.PerformClick()
                                                   w.cmstWVNotizen_miNotizTrennen.PerformClick()
                                                   w.btnOK.PerformClick()
                                               End Sub)
                dc.cmstDCWV_miDirektanzeige.PerformClick()
            End Sub)
        Assert.Equal(1, karte)
        Assert.Equal("Kundennotiz+Global", notiz)
        Assert.Equal("Anrufen|0|1|2|" & Today.ToString("yyyy-MM-dd") & "|2|1|sa; Global|0|0|0|" & Today.AddDays(1).ToString("yyyy-MM-dd") & "|1|1|Nicht angefangen|sa",
                     Wiedervorlagen())
    End Sub

End Class
