' End-to-end tests of user administration, access rights, settings, licence activation, backup and
' restore, and system information, driven through the program's own forms by a Bediener. Each test
' starts from NeueDatenbank, queues form handlers with b.Wenn before the click or Starten that
' opens the form, then acts as a user would. Afterwards it checks the first line of every message
' shown, in order, and reads the database through Wert. The helpers build shared user actions on
' top of Wenn: waiting for a ready form, typing with focus changes, adding a user or a rights row,
' and starting as another user. Als changes the shared modUser.projAnwenderIdent and always sets
' it back to 1, the Administrator row that later checks rely on.
Imports ElroNix

''' <summary>Users and rights, settings, licence activation, backup and restore, system information.</summary>
Public Class AnwenderTests

    ''' <summary>Runs tun on the form once bereit holds (Mono raises Shown only after the first steps were posted).</summary>
    Private Shared Sub Sobald(Of T As Form)(b As Bediener, bereit As Func(Of T, Boolean), tun As Action(Of T))
        ' When bereit is false, the handler does not wait; it calls Sobald again, which queues a
        ' fresh handler for T, so the check is retried on a later Wenn callback. If bereit never
        ' holds, tun never runs and the test's later asserts fail.
        b.Wenn(Of T)(Sub(f)
                         If bereit(f) Then tun(f) Else Sobald(b, bereit, tun)
                     End Sub)
    End Sub

    ''' <summary>Types into a box as the user does: focus in, text, focus out (the bindings and LostFocus write then).</summary>
    Private Shared Sub Tippe(box As Control, text As String, weiter As Control)
        ' weiter must be able to take focus, or box never loses it and its value is not written;
        ' Neu passes btnOK last so the surname is stored before OK is clicked.
        box.Focus()
        box.Text = text
        weiter.Focus()
    End Sub

    ''' <summary>
    ''' Insert starts a new record, each box hands focus to the next one, and OK saves. An empty
    ''' password or an existing login makes OK refuse, which the first test relies on.
    ''' </summary>
    Private Shared Sub Neu(f As frmAnwender, login As String, passwort As String, name As String)
        f.btnInsert.PerformClick()
        Tippe(f.txbLogInName, login, f.txbPasswort)
        Tippe(f.txbPasswort, passwort, f.txbNachname)
        Tippe(f.txbNachname, name, f.btnOK)
        f.btnOK.PerformClick()
    End Sub

    ''' <summary>The first line of each message shown, in order (any other message, an error too, fails the test).</summary>
    Private Shared Function Meldungen(b As Bediener) As IEnumerable(Of String)
        ' Splitting on CR or LF keeps the text before the first line break, so a message with a
        ' detail line after its heading compares as that heading alone; expected lists hold only
        ' these first lines.
        Return b.Meldungen.Select(Function(m) m.Split(CChar(vbCr), CChar(vbLf))(0))
    End Function

    ''' <summary>
    ''' The grid is focused before the current cell moves, so the row change runs as a user's click
    ''' would. First throws when no row's cell, read with CStr, equals wert, and that fails the
    ''' test.
    ''' </summary>
    Private Shared Sub Zeile(g As DataGridView, spalte As String, wert As String)
        g.Focus()
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(spalte).Value) = wert).Cells(spalte)
    End Sub

    <Fact>
    Public Sub Anwender_mit_Zugriffsrechten_anlegen_aendern_und_loeschen()
        NeueDatenbank()
        Using b As New Bediener
            ' Opens the user administration from the menu, then closes the main window; the
            ' closing prompt is always the last expected message.
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         ' The demo's one seat stays taken while the session runs
                                         Assert.True(CBool(Wert("SELECT LogInAktiv FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = 1")))
                                         dc.mstDataCenter_miAV.PerformClick()
                                         dc.Close()
                                     End Sub)
            b.Wenn(Of frmAnwender)(
                Sub(f)
                    ' The first save finds the users' table away: the error is shown and the new user is kept to save again
                    OhneTabelle("tblAnwenderDetails", Sub() Neu(f, "meier", "geheim", "Meier"))
                    Assert.True(f.txbLogInName.Enabled AndAlso f.txbPasswort.Enabled)
                    ' With the table back, this second OK saves meier.
                    f.btnOK.PerformClick()
                    ' The empty password makes OK refuse with "Das Feld Passwort muss gefüllt
                    ' sein"; the following lines type pw2 and save schulz.
                    Neu(f, "schulz", "", "Schulz")
                    Tippe(f.txbPasswort, "pw2", f.btnOK)
                    f.btnOK.PerformClick()
                    ' An edit still pending when Neu is pressed is saved first, though the new user is then discarded
                    f.tcAnwender.SelectedTab = f.tpBuero
                    Tippe(f.txbAbteilung, "Lager", f.btnOK)
                    f.tcAnwender.SelectedTab = f.tpAnmeldung
                    ' meier already exists, so this save fails with "Der Anmelde-Name ist schon
                    ' vorhanden!".
                    Neu(f, "meier", "x", "Doppelt")
                    ' The refused name can be corrected
                    Assert.True(f.txbLogInName.Enabled AndAlso f.txbPasswort.Enabled)
                    ' Cancel drops the refused user "Doppelt"; schulz is again the current user,
                    ' so the rights opened at btnZR are stored for schulz.
                    f.btnAbbrechen.PerformClick()
                    ' Queued before btnZR is clicked further down; the rights form is used only
                    ' once its data group is enabled.
                    Sobald(Of frmAnwenderZugriffsrechte)(b, Function(z) z.gbDaten.Enabled,
                        Sub(z)
                            ' Each pass queues the search dialog's handler before Insert, takes
                            ' over the area found by the term, sets Write and saves; Artikel gives
                            ' the row SD_ART, the one edited below.
                            For Each suche In {"Artikel", "Kunden"}
                                b.Wenn(Of frmAnwenderZRNamenSMMulti)(Sub(n)
                                                                         n.txbSuchbegriff.Text = suche
                                                                         n.btnUebernehmen.PerformClick()
                                                                     End Sub)
                                z.btnInsert.PerformClick()
                                z.chkWrite.Checked = True
                                z.btnOK.PerformClick()
                            Next
                            ' New is ticked on SD_ART and is saved when the current row moves to
                            ' SD_ADR.
                            Zeile(z.dgvDatenAnzeige, "ZRKennung", "SD_ART")
                            z.chkNew.Focus()
                            z.chkNew.Checked = True
                            Zeile(z.dgvDatenAnzeige, "ZRKennung", "SD_ADR")
                            ' SD_ADR is deleted, so it is absent from the final rights string.
                            z.btnDelete.PerformClick()
                            ' A right still pending when Insert is pressed is saved with the new row
                            Zeile(z.dgvDatenAnzeige, "ZRKennung", "SD_ART")
                            z.chkDelete.Focus()
                            z.chkDelete.Checked = True
                            z.btnInsert.Focus()
                            ' Delete on SD_ART is still unsaved here; the expected row
                            ' SD_ART:1:1:1:1 shows it was stored together with the new
                            ' "Alternativ" row.
                            Recht(b, z, "Alternativ", Sub() z.chkRead.Checked = True)
                            z.btnOK.PerformClick()
                        End Sub)
                    f.btnZR.PerformClick()
                    ' Vorname goes to schulz, which the check "Hans Lager" reads back.
                    Tippe(f.txbVorname, "Hans", f.btnOK)
                    Zeile(f.dgvDatenAnzeige, "LogInName", "meier")
                    ' Deleting meier only sets DelFlag, as the check after the session shows; the
                    ' row stays.
                    f.btnDelete.PerformClick()
                    f.btnOK.PerformClick()
                End Sub)
            Starten(b)
            ' The four messages in the order the steps above raise them; any extra or missing one
            ' fails.
            Assert.Equal({"Form/Modul:" & vbTab & "frmAnwender", "Das Feld Passwort muss gefüllt sein", "Der Anmelde-Name ist schon vorhanden!", "Die Anwendung schließen?"}, Meldungen(b))
        End Using
        Assert.True(CBool(Wert("SELECT DelFlag FROM tblAnwenderDetails WHERE LogInName = 'meier'")))
        Assert.Equal("Hans Lager", Wert("SELECT CONCAT_WS(' ', Vorname, Abteilung) FROM tblAnwenderDetails WHERE LogInName = 'schulz'"))
        ' The password as the login compares it, and a new password is asked for at the first login
        Assert.Equal(modDBZugriffe.fctDBMakePWWithMD5("pw2"), Wert("SELECT Passwort FROM tblAnwenderDetails WHERE LogInName = 'schulz'"))
        Assert.True(CBool(Wert("SELECT NewPWAfterReset FROM tblAnwenderDetails WHERE LogInName = 'schulz'")))
        ' Each row reads ZRKennung:ZRRead:ZRWrite:ZRNew:ZRDelete, ordered by ZRKennung, so ADR_AA
        ' (Read only, from "Alternativ") sorts before SD_ART (all four set by the steps above).
        Assert.Equal("ADR_AA:1:0:0:0,SD_ART:1:1:1:1", Wert("SELECT GROUP_CONCAT(CONCAT_WS(':', z.ZRKennung, z.ZRRead, z.ZRWrite, z.ZRNew, z.ZRDelete) ORDER BY z.ZRKennung) FROM tblAnwenderZugriffsrechte z " &
                                          "JOIN tblAnwenderDetails a ON a.AnwenderdetailsIdent = z.AnwenderdetailsIdent WHERE a.LogInName = 'schulz'"))
    End Sub

    ''' <summary>In the rights form: a new row for the area found by suche, with the rights that setzen changes.</summary>
    Private Shared Sub Recht(b As Bediener, z As frmAnwenderZugriffsrechte, suche As String, setzen As Action)
        ' The search dialog's handler is queued before Insert so it is in place when the dialog
        ' opens; setzen runs after the area is taken over and before OK saves the row.
        b.Wenn(Of frmAnwenderZRNamenSMMulti)(Sub(n)
                                                 n.txbSuchbegriff.Text = suche
                                                 n.btnUebernehmen.PerformClick()
                                             End Sub)
        z.btnInsert.PerformClick()
        setzen()
        z.btnOK.PerformClick()
    End Sub

    ''' <summary>
    ''' The program after the login of a user (frmAnmeldung.subStart: pools, main window) as a test's own step: the name and
    ''' password login needs an accepted licence key. Refusals are shown (the user's settings SysZRNoAccessAlle/-Ref).
    ''' </summary>
    Private Shared Function Als(login As String, tun As Action(Of frmDataCenter)) As List(Of String)
        ' Looks up the user's key by login through the parameter @p0 and gives both settings that
        ' user's key with value True in area 'A'; the rows remain in the database after the call.
        Dim ident = CInt(Wert("SELECT AnwenderdetailsIdent FROM tblAnwenderDetails WHERE LogInName = @p0", login))
        Ausfuehren("INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert) VALUES ('SysZRNoAccessAlle', @p0, 'Boolean', 'A', 'True'), " &
                   "('SysZRNoAccessRef', @p0, 'Boolean', 'A', 'True')", ident)
        Try
            ' The program reads the signed-in user from this shared field, so it is set before
            ' subStart and restored in Finally even when an assert inside tun throws.
            modUser.projAnwenderIdent = ident
            Using b As New Bediener, f As New frmAnmeldung
                b.Wenn(Of frmDataCenter)(Sub(dc)
                                             tun(dc)
                                             dc.Close()
                                         End Sub)
                ' Only subStart runs, so the name and password step of frmAnmeldung is skipped and
                ' the main window opens straight for ident.
                f.subStart()
                ' The list is built before the Bediener is disposed, so the caller gets the
                ' messages of this start alone.
                Return Meldungen(b).ToList()
            End Using
        Finally
            modUser.projAnwenderIdent = 1
        End Try
    End Function

    ''' <summary>A start that opens ElroNix ▸ Anwender-Verwaltung, runs tun on it and ends.</summary>
    Private Shared Sub Verwaltung(tun As Action(Of frmAnwender, Bediener))
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         dc.mstDataCenter_miAV.PerformClick()
                                         dc.Close()
                                     End Sub)
            b.Wenn(Of frmAnwender)(Sub(f) tun(f, b))
            Starten(b)
            ' Single requires that the closing prompt is the only message, so any error or refusal
            ' during tun fails the test.
            Assert.Equal("Die Anwendung schließen?", Meldungen(b).Single())
        End Using
    End Sub

    Private Shared Function Aktiv(dc As frmDataCenter, gruppe As String, item As String) As Boolean
        ' Reads whether the named item in the named OutBar group is enabled for the signed-in
        ' user.
        Return dc.OutBar.GroupItems(gruppe).MenuItems(item).Enabled
    End Function

    ''' <summary>The overview's context menu as it opens (right click): New, Edit, Copy, Delete enabled?</summary>
    Private Shared Function Kontextmenue(dc As frmDataCenter) As Boolean()
        ' Showing the menu at the corner and closing it at once runs its opening code, which sets
        ' the items' Enabled state; the array keeps the order New, Edit, Copy, Delete.
        dc.cmstDataCenter.Show(dc, Drawing.Point.Empty)
        dc.cmstDataCenter.Close()
        Return {dc.cmstDaten_miNeu.Enabled, dc.cmstDaten_miBearbeiten.Enabled, dc.cmstDaten_miKopieren.Enabled, dc.cmstDaten_miLoeschen.Enabled}
    End Function

    <Fact>
    Public Sub Rechte_eines_Anwenders_und_seines_Verweises_im_Hauptfenster()
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES ('K-1', 'Meier', 0)")
        Verwaltung(Sub(f, b)
                    Neu(f, "lager", "pw", "Lager")
                    Sobald(Of frmAnwenderZugriffsrechte)(b, Function(z) z.gbDaten.Enabled,
                        Sub(z)
                            ' Kunden gets Write on top of the row's default rights; for lager this
                            ' leaves only Edit in the address overview's context menu.
                            Recht(b, z, "Kunden", Sub() z.chkWrite.Checked = True)
                            ' Without Read, Artikel is disabled in the OutBar for lager.
                            Recht(b, z, "Artikel", Sub() z.chkRead.Checked = False)
                            ' Without Read on Orte, opening Orte later shows "Sie besitzen
                            ' keinerlei Rechte für die".
                            Recht(b, z, "Orte", Sub() z.chkRead.Checked = False)
                            ' A locked row is not in force: the area falls back on the user's rule (no reversal: all rights)
                            Recht(b, z, "Rechnungen", Sub()
                                                          z.chkRead.Checked = False
                                                          z.chkSperre.Checked = True
                                                      End Sub)
                            z.btnOK.PerformClick()
                        End Sub)
                    f.btnZR.PerformClick()
                    f.btnOK.PerformClick()
                End Sub)
        ' The users to refer to are read at the start: the next start makes a user with the rights of "lager"
        Verwaltung(Sub(f, b)
                       ' vertreter is the user who later takes the rights of "lager" through the
                       ' referral list.
                       Neu(f, "vertreter", "pw", "Vertreter")
                       ' One list bound anew (the referral list, then the salutations) keeps its binding and the grid its columns
                       Dim spalten = f.dgvDatenAnzeige.Columns.Count
                       ' subDatenBindung binds one list by name; the column count taken before
                       ' must be the same after both calls.
                       f.subDatenBindung("VERWEIS")
                       f.subDatenBindung("ANREDE")
                       Assert.Equal(spalten, f.dgvDatenAnzeige.Columns.Count)
                       f.cbAnwenderVerweis.Focus()
                       ' FindStringExact gives the index of the entry exactly "lager", or -1 when
                       ' there is none.
                       f.cbAnwenderVerweis.SelectedIndex = f.cbAnwenderVerweis.FindStringExact("lager")
                       f.btnOK.Focus()
                       f.btnOK.PerformClick()
                   End Sub)

        ' The four expected messages come from subAufruf("NEW"), the Orte menu item, the user
        ' administration menu item and the closing prompt, in that order.
        Dim m = Als("lager", Sub(dc)
                                 Assert.False(Aktiv(dc, "Stammdaten", "Artikel"))
                                 Assert.True(Aktiv(dc, "Stammdaten", "Adressen") AndAlso Aktiv(dc, "Verkauf", "Rechnungen"))
                                 Assert.Equal("Adressen", dc.strDatenGruppe)
                                 ' Only Edit is enabled, matching lager's Kunden row with Read and
                                 ' Write but no New or Delete.
                                 Assert.Equal({False, True, False, False}, Kontextmenue(dc))
                                 dc.subAufruf("NEW")
                                 ' No rights row for suppliers: all rights
                                 Klick(dc, "Stammdaten", "Lieferanten")
                                 Assert.Equal({True, False, False, False}, Kontextmenue(dc))
                                 dc.mstDC_RefTab_miOrte.PerformClick()
                                 dc.mstDataCenter_miAV.PerformClick()
                             End Sub)
        Assert.Equal({"Für die gewünschte Aktion", "Sie besitzen keinerlei Rechte für die", "Für die gewünschte Aktion", "Die Anwendung schließen?"}, m)
        ' vertreter has no rights rows of its own; it shows the same disabled Artikel item and the
        ' same menu as lager, and only inspects, so only the closing prompt appears.
        m = Als("vertreter", Sub(dc)
                                 Assert.False(Aktiv(dc, "Stammdaten", "Artikel"))
                                 Assert.Equal({False, True, False, False}, Kontextmenue(dc))
                             End Sub)
        Assert.Equal({"Die Anwendung schließen?"}, m)
    End Sub

    <Fact>
    Public Sub Anwender_und_Zugriffsrechte_zeigen_beim_Oeffnen_ihre_Einzelheiten()
        NeueDatenbank()
        ' d collects four splitter distances, user form then rights form on each open; the final
        ' assert compares the first pair with the second.
        Dim d As New List(Of Integer) ' the second open shows the distances the first close stored
        For i = 1 To 2
            Verwaltung(Sub(f, b)
                           ' The message holds splitter distance and height, so a failure shows
                           ' how far the splitter hid the detail fields.
                           Assert.True(Lesbar(f.txbNachname) AndAlso Lesbar(f.txbPasswort), f.scDGV__Daten.SplitterDistance & " von " & f.scDGV__Daten.Height)
                           ' The first open creates meier, the second only selects it, so both
                           ' opens show the same record.
                           If d.Count = 0 Then Neu(f, "meier", "pw", "Meier") Else Zeile(f.dgvDatenAnzeige, "LogInName", "meier")
                           d.Add(f.scDGV__Daten.SplitterDistance)
                           Sobald(Of frmAnwenderZugriffsrechte)(b, Function(z) z.gbDaten.Enabled,
                               Sub(z)
                                   Assert.True(Lesbar(z.chkWrite) AndAlso Lesbar(z.dtpGueltigBis), z.scDGV_Daten.SplitterDistance & " von " & z.scDGV_Daten.Height)
                                   d.Add(z.scDGV_Daten.SplitterDistance)
                                   z.btnOK.PerformClick()
                               End Sub)
                           f.btnZR.PerformClick()
                           f.btnOK.PerformClick()
                       End Sub)
        Next
        Assert.Equal(d.Take(2), d.Skip(2))
    End Sub

    ''' <summary>The reference rows the settings' choice lists fall back on (two VAT rates, a unit, a goods group), and a user.</summary>
    Private Shared Sub Referenzen()
        ' Two VAT rates with different SatzArt, one goods group, one unit and the user "alt" that
        ' the settings test later tries to delete.
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt) VALUES (1, 19, 'V'), (2, 7, 'E')")
        Ausfuehren("INSERT INTO tblWarenGruppen (WarenGruppe) VALUES ('Holz')")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe) VALUES (1, 'kg', 'Kilogramm', 'Gewicht')")
        Ausfuehren("INSERT INTO tblAnwenderDetails (LogInName, Nachname) VALUES ('alt', 'Alt')")
    End Sub

    ''' <summary>Opens Einstellungen ▸ mi and runs tun once the form shows the tab of that name.</summary>
    Private Shared Sub Einstellungen(b As Bediener, mi As ToolStripMenuItem, tun As Action(Of frmEinstellungen))
        ' The handler is queued before the click and runs only once the selected tab's caption
        ' equals the menu item's text.
        Sobald(Of frmEinstellungen)(b, Function(f) f.tcDatenAlle.SelectedTab.Text = mi.Text, tun)
        mi.PerformClick()
    End Sub

    <Fact>
    Public Sub Einstellungen_werden_gesichert_und_beim_naechsten_Start_gelesen()
        NeueDatenbank()
        Referenzen()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Einstellungen(b, dc.mstDataCenter_miAllgemeines,
                        Sub(f)
                            ' Turns on invoice numbering with format "RE-0000" and start value
                            ' 100, and turns on the delete confirmation checked later.
                            f.chbAktivRechnungen.Checked = True
                            f.txbFormatRechnungen.Text = "RE-0000"
                            f.txbStartwertRechnungen.Text = "100"
                            f.chbCrossDeleteMonitoring.Checked = True
                            f.btnUebernehmen.PerformClick()
                        End Sub)
                    ' The header and footer texts through the editor (a double click on the box)
                    Einstellungen(b, dc.mstDataCenter_miDrucken,
                        Sub(f)
                            ' Queued before the double click opens the editor; it types once the
                            ' editor's text box has focus, and its OK hands the text back to the
                            ' settings form.
                            Sobald(Of frmRTBSng)(b, Function(r) r.rtbGD.Focused, Sub(r)
                                                                                      r.rtbGD.Text = "Bankverbindung: Sparkasse"
                                                                                      r.btnOK.PerformClick()
                                                                                  End Sub)
                            ' The document group must be Rechnung before the double click, so the
                            ' text lands in the invoice's information block.
                            f.ALL_cbDokumentenGruppe.SelectedItem = "Rechnung"
                            ' OnDoubleClick is protected on Control, so reflection calls it to
                            ' raise DoubleClick on the box as a user's double click would.
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ALL_rtbInformationsblock, {EventArgs.Empty})
                            f.btnUebernehmen.PerformClick()
                        End Sub)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The number format is stored as a row in area 'S' of tblSettings.
        Assert.Equal("RE-0000", Wert("SELECT Wert FROM tblSettings WHERE Name = 'StrgNumKreisRechnungenFormat' AND Bereich = 'S'"))
        ' The invoice print reads the information block so
        Assert.Contains("Bankverbindung: Sparkasse", modDBZugriffe.fctDBRTFText("RG", 4, 0))

        ' A second start reads the settings back from the database, not from the forms of the
        ' first start.
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Einstellungen(b, dc.mstDataCenter_miAllgemeines,
                        Sub(f)
                            Assert.True(f.chbAktivRechnungen.Checked)
                            Assert.Equal("100", f.txbStartwertRechnungen.Text)
                            Assert.Equal("RE-0000", f.txbFormatRechnungen.Text)
                            f.ALL_cbDokumentenGruppe.SelectedItem = "Rechnung"
                            Assert.Contains("Bankverbindung: Sparkasse", f.ALL_rtbInformationsblock.Text)
                            f.btnAbbrechen.PerformClick()
                        End Sub)
                    ' The delete confirmation now asks first (SysCrossDeleteMonitoring); No keeps the user
                    b.Wenn(Of frmAnwender)(Sub(f)
                                               Zeile(f.dgvDatenAnzeige, "LogInName", "alt")
                                               ' The answer is set before Delete is clicked so that
                                               ' the confirmation gets No and the user "alt" stays,
                                               ' which the DelFlag check below confirms.
                                               b.Antworte(DialogResult.No)
                                               f.btnDelete.PerformClick()
                                               f.btnOK.PerformClick()
                                           End Sub)
                    dc.mstDataCenter_miAV.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            ' After the user administration the log-off still frees the seat (no concurrency error)
            Assert.Equal({"Keine Grafik ausgewählt", "Löschung führt zu Funktionsreduzierung!", "Die Anwendung schließen?"}, Meldungen(b))
        End Using
        Assert.False(CBool(Wert("SELECT DelFlag FROM tblAnwenderDetails WHERE LogInName = 'alt'")))
        ' LogInAktiv of user 1 is back to false once the session ends, the seat being freed at
        ' log-off.
        Assert.False(CBool(Wert("SELECT LogInAktiv FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = 1")))
    End Sub

    <Fact>
    Public Sub Dokumentengestaltung_zeigt_beim_ersten_Oeffnen_ihre_Felder()
        NeueDatenbank()
        Hauptfenster(Sub(dc, b)
                         Einstellungen(b, dc.mstDataCenter_miDrucken,
                             Sub(f)
                                 ' A field counts as shown only if it is readable and both its
                                 ' width and its height exceed 50 pixels.
                                 Dim gross = Function(c As Control) Lesbar(c) AndAlso Math.Min(c.Width, c.Height) > 50
                                 Dim felder = {f.ALL_rtbInformationsblock, f.ALL_rtbKopfgrafikErsteSeite, f.ALL_rtbKopfgrafikFolgeseiten}
                                 Assert.True(Lesbar(f.rbSysPosSpalteJa))
                                 f.tcGruppen.SelectedTab = f.tpAlleDokumente
                                 f.ALL_tcAlle.SelectedTab = f.tpDEInterneGrafik
                                 ' DoEvents lets the newly selected tab page lay out before the
                                 ' sizes are read.
                                 Application.DoEvents()
                                 Assert.True(felder.All(gross), String.Join(" ", felder.Select(Function(c) c.Size.ToString())))
                                 f.ALL_tcAlle.SelectedTab = f.tpDEExterneGrafik
                                 Application.DoEvents()
                                 Assert.True(Lesbar(f.ALL_cbGrafik))
                                 ' The distances are set and then the form is cancelled; the next
                                 ' opening still shows them, so they are stored at close, not by
                                 ' Übernehmen.
                                 f.scAll_Steuerung__Grafiken.SplitterDistance = 250
                                 f.scAll_StrgGrafiken__Drucken.SplitterDistance = 200
                                 f.btnAbbrechen.PerformClick()
                             End Sub)
                         ' The next opening shows the splitters as they were left
                         Einstellungen(b, dc.mstDataCenter_miDrucken,
                             Sub(f)
                                 Assert.Equal({250, 200}, {f.scAll_Steuerung__Grafiken.SplitterDistance, f.scAll_StrgGrafiken__Drucken.SplitterDistance})
                                 f.btnAbbrechen.PerformClick()
                             End Sub)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Lizenz_Aktivierung_lehnt_jeden_Schluessel_ab()
        NeueDatenbank()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         ' Queued before the menu click that opens the licence
                                         ' form.
                                         b.Wenn(Of frmLizenzAktivierung)(Sub(f)
                                                                             f.btnAktiveLizenzen.PerformClick()
                                                                             f.txbOne.Text = "ABCD"
                                                                             f.txbTwo.Text = "EFGH"
                                                                             f.txbThree.Text = "JK12"
                                                                             ' All three boxes are empty after typing, so the
                                                                             ' form clears the key parts.
                                                                             Assert.Equal("", f.txbOne.Text & f.txbTwo.Text & f.txbThree.Text)
                                                                             ' OK with the cleared code shows "Der 12-stellige
                                                                             ' Code ist weder gültig", the second expected
                                                                             ' message.
                                                                             f.btnOK.PerformClick()
                                                                         End Sub)
                                         dc.mstDataCenter_miLizenzAktivierung.PerformClick()
                                         dc.Close()
                                     End Sub)
            Starten(b)
            Assert.Equal({"Es handelt sich um eine Demoversion", "Der 12-stellige Code ist weder gültig", "Die Anwendung schließen?"}, Meldungen(b))
        End Using
        ' No key is written when activation fails.
        Assert.Equal("", Wert("SELECT KeyInformation FROM tblAnwenderLizenzen"))
    End Sub

    <Fact>
    Public Sub Sicherung_und_Wiederherstellung_bringen_die_Daten_zurueck()
        NeueDatenbank()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "ElroNix_Test.bak")
        ' Removing an old file first means the Exists check at the end proves this run wrote the
        ' backup.
        IO.File.Delete(datei)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    b.Wenn(Of frmBackupRestore)(Sub(f)
                                                    ' A path in a directory that does not exist is
                                                    ' refused with "Das vorgegebene Verzeichnis ist
                                                    ' nicht vorhanden!" and the dialog stays open for
                                                    ' the second attempt.
                                                    f.txbDateiname.Text = "/gibt/es/nicht/x.bak"
                                                    f.btnOK.PerformClick()
                                                    f.txbDateiname.Text = datei
                                                    f.btnOK.PerformClick()
                                                End Sub)
                    dc.mstDataCenter_miBackup.PerformClick()
                    ' Changed after the backup, so only a working restore brings back
                    ' "Administrator" for user 1.
                    Ausfuehren("UPDATE tblAnwenderDetails SET Nachname = 'Geändert'")
                    b.Wenn(Of frmBackupRestore)(Sub(f)
                                                    ' The restore dialog offers the file name the backup
                                                    ' used.
                                                    Assert.Equal(datei, f.txbDateiname.Text)
                                                    f.btnOK.PerformClick()
                                                End Sub)
                    dc.mstDataCenter_miRestore.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal({"Das vorgegebene Verzeichnis ist nicht vorhanden!", "Datenbank ElroNix wurde gesichert!", "Die Daten für die DB ElroNix",
                          "Die Anwendung schließen?"}, Meldungen(b))
        End Using
        Assert.True(IO.File.Exists(datei))
        Assert.Equal("Administrator", Wert("SELECT Nachname FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = 1"))
    End Sub

    <Fact>
    Public Sub Wiederherstellung_aus_einer_fremden_Datei_meldet_den_Fehler()
        NeueDatenbank()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "ElroNix_Notiz.txt")
        ' A plain text file, not a backup, so the restore must fail.
        IO.File.WriteAllText(datei, "Einkaufsliste")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    b.Wenn(Of frmBackupRestore)(Sub(f)
                                                    f.txbDateiname.Text = datei
                                                    f.btnOK.PerformClick()
                                                    ' A failed restore must not close the dialog with
                                                    ' Yes; Cancel then closes it.
                                                    Assert.NotEqual(DialogResult.Yes, f.DialogResult)
                                                    f.btnAbbrechen.PerformClick()
                                                End Sub)
                    dc.mstDataCenter_miRestore.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            ' Only the text before the first tab is compared, so the error message matches
            ' "Form/Modul:" whatever form or module follows.
            Assert.Equal({"Form/Modul:", "Die Anwendung schließen?"}, Meldungen(b).Select(Function(m) m.Split(CChar(vbTab))(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Systeminformation_Werkzeuge_und_Handbuch()
        NeueDatenbank()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' Waits until the program grid has more than one row, so the version and user
                    ' rows are filled before they are read.
                    Sobald(Of frmSystemInfo)(b, Function(f) f.dgvElroNix.Rows.Count > 1,
                        Sub(f)
                            Assert.Equal("2.0.2.0", f.dgvElroNix.Rows(0).Cells(1).Value)
                            ' The row named "Benutzer-Name" in the operating-system grid must show
                            ' the current Windows user name.
                            Assert.Equal(Environment.UserName, f.dgvOS.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Benutzer-Name").Cells(1).Value)
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.mstDataCenter_miSysteminfo.PerformClick()
                    ' The Windows programs and a PDF reader are not there: each says so
                    dc.mstDC_Werkzeuge_miTaschenrechner.PerformClick()
                    dc.mstDC_Werkzeuge_miNotePad.PerformClick()
                    dc.mstDC_Werkzeuge_miWordPad.PerformClick()
                    dc.mstDataCenter_miHandbuch.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            ' One message per tool and one for the manual, in click order, then the closing
            ' prompt.
            Assert.Equal({"Taschenrechner kann nicht geöffnet werden!", "NotePad kann nicht geöffnet werden!", "WordPad kann nicht geöffnet werden!",
                          "Das Handbuch ElroNix.pdf kann nicht geöffnet werden,", "Die Anwendung schließen?"}, Meldungen(b))
        End Using
    End Sub
End Class
