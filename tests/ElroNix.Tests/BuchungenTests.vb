Imports ElroNix

''' <summary>Documents (issue 9): quotes, invoices, credit notes, delivery notes, orders, their lines, copies, lists and printing.</summary>
Public Class BuchungenTests

    ''' <summary>Types into a box and leaves it, so that its binding takes the value.</summary>
    Private Shared Sub Eingabe(c As Control, text As String)
        c.Text = text
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    Private Shared Sub Waehle(c As ComboBox, wert As Object)
        c.SelectedValue = wert
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    ''' <summary>A customer, a supplier, the unit Stk, VAT 19 % (NS) and 7 % (ES), the stocked screw A-100 (2,50, stock 100)
    ''' and the book A-200 (10,00), each with its supplier's variant; print settings of the given document classes.</summary>
    Private Shared Sub Grunddaten(ParamArray klassen() As String)
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung) VALUES (254, 'Stk', 'Stück')")
        Dim stk = CInt(Wert("SELECT MeIdent FROM tblMe WHERE MeBezeichnungKurz = 'Stk'"))
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt) VALUES (1, 19, 'NS'), (2, 7, 'ES')")
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Matchcode, Adresse, Strasse, SkontoIdent, SkontobasisIdent, BuchungsbasisIdent, UmsatzsteuerBefreit) " &
                   "VALUES ('K1', 'MEIER', 'Meier GmbH', 'Hauptstr. 1', 0, 2, 1, 0)")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Matchcode, Adresse, Strasse, AdressenKurzkennung) VALUES ('L1', 'SCHULZ', 'Schulz KG', 'Ring 5', 'SCHULZ')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Matchcode, Artikelbezeichnung1, InfoBasis, UmsatzsteuerNummer, VKMeIdent, EKMeIdent, LagerMeIdent, Skonto, " &
                   "Lagerhaltig, AutoBestandsanpassung) VALUES ('A-100', 'SCHRAUBE', 'Schraube M8', 1, 1, @p0, @p0, @p0, 1, 1, 1), ('A-200', 'BUCH', 'Fachbuch', 1, 2, @p0, @p0, @p0, 1, 0, 0)", stk)
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, Favorit) VALUES (1, 1, '', 1), (2, 1, '', 1)")
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LagerMeIdent, LagerBestand) VALUES (1, 1, '', @p0, 100)", stk)
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, VKPreisNetto, MEIdent) VALUES (1, 2.5, @p0), (2, 10, @p0)", stk)
        For Each k In klassen
            Einstellung("DefDruck_" & k & "_AdresseDrucken", "True")
        Next
    End Sub

    Private Shared Sub Einstellung(name As String, wert As String)
        Ausfuehren("CALL usp_IdentityNewSettings(@p0, 1, 'String', 'S', @p1, 1)", name, wert)
    End Sub

    ''' <summary>Opens a line of the document (the current one, or a new one when artikel is given), sets it and confirms.</summary>
    Private Shared Sub Position(b As Bediener, f As frmBuchungenSng, menu As ToolStripMenuItem, Optional artikel As Integer = 0,
                                Optional menge As String = Nothing, Optional vorher As Action(Of frmBuchungsDetailsSng) = Nothing)
        b.Wenn(Of frmBuchungsDetailsSng)(
            Sub(d)
                vorher?.Invoke(d)
                If artikel > 0 Then
                    Waehle(d.cbArtikelIdent, artikel)
                    d.txbPosition.Text = CStr(f.dgvPositionen.Rows.Count + 1)
                End If
                If menge IsNot Nothing Then Eingabe(d.nbBuchMenge, menge)
                d.btnOK.PerformClick()
            End Sub)
        menu.PerformClick()
    End Sub

    ''' <summary>A new document from the overview's Neu: number (Nothing: as proposed), customer or supplier, lines, OK.</summary>
    Private Shared Sub Neu(b As Bediener, dc As frmDataCenter, gruppe As String, nummer As String, zeilen As Object(,),
                           Optional vorher As Action(Of frmBuchungenSng) = Nothing)
        b.Wenn(Of frmBuchungenSng)(
            Sub(f)
                If nummer IsNot Nothing Then Eingabe(f._01txbBuchungsNummer, nummer)
                b.Wenn(Of frmAdressenSMMulti)(Sub(a) a.subUebertragen())
                b.Wenn(Of frmLieferantenSMMulti)(Sub(a) a.subUebertragen())
                f.cmstAdresse_miUebersicht.PerformClick()
                vorher?.Invoke(f)
                For i = 0 To zeilen.GetLength(0) - 1
                    Position(b, f, f.cmstPositionen_miNeu, CInt(zeilen(i, 0)), CStr(zeilen(i, 1)))
                Next
                f.btnOK.PerformClick()
            End Sub)
        Klick(dc, If(gruppe = "Bestellungen", "Einkauf", "Verkauf"), gruppe)
        dc.cmstDaten_miNeu.PerformClick()
    End Sub

    ''' <summary>Runs a menu item of the overview on its row with that number.</summary>
    Private Shared Sub Auf(dc As frmDataCenter, nummer As String, menu As ToolStripMenuItem)
        Dim g = Gitter(dc)
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("BuchungsNummer").Value) = nummer).Cells("BuchungsNummer")
        menu.PerformClick()
    End Sub

    ''' <summary>What the List &amp; Label stand-in wrote for the printed document (FktDruck names it by kind and number).</summary>
    Private Shared Function Ausdruck(datei As String, druck As Action) As String
        Dim pfad = IO.Path.Combine(IO.Path.GetTempPath(), datei)
        IO.File.Delete(pfad)
        druck()
        Return IO.File.ReadAllText(pfad)
    End Function

    Private Shared Function Zeilen(sql As String, ParamArray werte() As Object) As String
        Return CStr(Wert("SELECT GROUP_CONCAT(x ORDER BY o SEPARATOR ' # ') FROM (" & sql & ") t", werte))
    End Function

    <Fact>
    Public Sub Rechnung_anlegen_aendern_und_drucken()
        Grunddaten("RG")
        Einstellung("DefDruck_RG_1SeiteDrucken", "True")
        Einstellung("DefDruck_RG_1SeiteIntern", "True")
        Einstellung("DefDruck_RG_1SeiteExtern", "True")
        Einstellung("DefDruck_RG_RTFKopfgrafikErsteSeite", "{\rtf1 Elro GmbH}")
        Einstellung("DefDruck_RG_KopfgrafikErsteSeite", "KopfgrafikErsteSeite.png")
        Dim text As String = Nothing
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C1", {{1, "3"}, {2, "2"}},
                        Sub(f) Assert.Equal("Meier GmbH", f._lblAdresse.Text.Trim().Split({vbLf}, StringSplitOptions.None)(0)))
                    Assert.Equal("27.5000|1.4200|1.4000|30.3200|97.000", Wert("SELECT CONCAT_WS('|', Umsatz, UmsatzsteuerNS, UmsatzsteuerES, GesamtUmsatz, " &
                                 "(SELECT LagerBestand FROM tblLager)) FROM tblBuchungen WHERE BuchungsNummer = 'RE-C1'"))
                    ' EDIT: the screws' quantity and an overall discount of 10 %
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(0).Cells("BD_Artikelbezeichnung1")
                            Position(b, f, f.cmstPositionen_miBearbeiten, menge:="5")
                            Eingabe(f._03nbSummenRabatt, "10")
                            Assert.Equal("32,65", f._04nbGesamtUmsatz.Text)
                            f.btnOK.PerformClick()
                        End Sub)
                    Auf(dc, "RE-C1", dc.cmstDaten_miBearbeiten)
                    text = Ausdruck("RechnungRE-C1.pdf", Sub() Auf(dc, "RE-C1", dc.cmstDaten_miDrucken))
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?")
        End Using
        Assert.Equal("1 A-100 5.000 12.5000 # 2 A-200 2.000 20.0000", Zeilen("SELECT BuchDetailIdent AS o, CONCAT_WS(' ', PositionsNummer, ArtikelNummer, Menge, PreisGesamt) AS x FROM tblBuchungsDetails"))
        Assert.Equal("10.0000|32.6500|95.000", Wert("SELECT CONCAT_WS('|', SummenRabatt, GesamtUmsatz, (SELECT LagerBestand FROM tblLager)) FROM tblBuchungen"))
        ' The print run: the document's number, address, lines and totals, the class's header text and graphic
        For Each teil In {"Variable Nummer = RE-C1", "Variable Adresse = Meier GmbH", "Variable KundenNr = K1", "Variable SummeNettobetrag = 32,50",
                          "Variable SummeMwStBetrag1 = 2,38", "Variable SummeMwStBetrag2 = 1,40", "Variable SummeGesamtBetrag = 32,65",
                          "Bezeichnung=Schraube M8; Einzelpreis=2,5000", "Gesamtpreis=12,5000", "Menge=5,000; Mengeneinheit=Stk",
                          "Bezeichnung=Fachbuch; Einzelpreis=10,0000", "Variable KopfRTFErsteSeite = {\rtf1 Elro GmbH}",
                          "Variable Datum = " & Today.ToString("dd.MM.yyyy")}
            Assert.Contains(teil, text)
        Next
        Dim grafik = text.Split({vbLf}, StringSplitOptions.None).Single(Function(z) z.StartsWith("Variable KopfgrafikErsteSeite = ")).Substring(32)
        Assert.True(IO.File.Exists(grafik), grafik)
    End Sub
End Class
