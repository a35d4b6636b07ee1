' Runs the data center form's menu items, search box, copy dialogs, backup and restore, help menu
' and a timed multi-user data refresh. Most menu handlers first check a rights array or a rights
' call, then open a modal dialog in a Using block and react to its DialogResult after it returns.
' The refresh part keeps a Hashtable of next-refresh times per data group. On each timer tick, due
' groups are reloaded and their new times go into a second pending table, which is merged back
' only after the loop ends, because changing a Hashtable while enumerating it throws. Option
' Compare Text makes every string comparison here case-insensitive, including the Select Case on
' group names.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO

Imports FktDruck
Imports ElroNix.FktModul
Imports ElroNix.modDialoge
Imports ElroNix.modSettings
Imports ElroNix.modDB

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'Controls bzw. Variablen für Datencenter

#Region "Menu"
    'Menu in Referenztabellen
    Private Sub mstDC_RefTab_miMe_Click(sender As System.Object, e As System.EventArgs) Handles mstDC_RefTab_miMengeneinheiten.Click
        ' Any exception while opening the dialog, including one from ZRRef, ends in the same
        ' generic message box.
        Try
            Using frmNew As frmMe = New frmMe
                Dim arrZR As Boolean() = ZRRef("ME")

                ' Access is refused when the Suchen element of the rights array is False. Exit Sub inside
                ' Using still disposes the form.
                If arrZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                ' The rights array and the Aussensteuerung flag must be set before ShowDialog,
                ' because ShowDialog blocks until the dialog closes.
                frmNew.ZR = arrZR
                frmNew.Aussensteuerung = True
                frmNew.ShowDialog()

                ' DialogResult is read inside the Using block, before disposal; Yes means the
                ' units changed, so the article cross-references are rebuilt.
                If frmNew.DialogResult = DialogResult.Yes Then
                    subCrossRefArtikel()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Mengen-Einheiten")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the units dialog, using the "WAG" rights key; a Yes result rebuilds the
    ''' article cross-references.
    ''' </summary>
    Private Sub mstDC_RefTab_miWarenGruppen_Click(sender As System.Object, e As System.EventArgs) Handles mstDC_RefTab_miWarengruppen.Click
        Try
            Using frmNew As frmWarenGruppen = New frmWarenGruppen
                Dim arrZR As Boolean() = ZRRef("WAG")

                If arrZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frmNew.ZR = arrZR
                frmNew.Aussensteuerung = True
                frmNew.ShowDialog()

                If frmNew.DialogResult = DialogResult.Yes Then
                    subCrossRefArtikel()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Waren-Gruppen")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with the "ZSVM" rights key, but a Yes result rebuilds the address
    ''' cross-references instead of the article ones.
    ''' </summary>
    Private Sub mstDC_RefTab_miZustellungsvermerke_Click(sender As System.Object, e As System.EventArgs) Handles mstDC_RefTab_miZustellungsvermerke.Click
        Try
            Using frmNew As frmZustellungsvermerke = New frmZustellungsvermerke
                Dim arrZR As Boolean() = ZRRef("ZSVM")

                If arrZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frmNew.ZR = arrZR
                frmNew.Aussensteuerung = True
                frmNew.ShowDialog()

                If frmNew.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Zustellungsvermerke")
        End Try
    End Sub

    ''' <summary>
    ''' Has no rights check and no Try; the FENBETO settings are reread after the dialog is
    ''' disposed, however the dialog was closed.
    ''' </summary>
    Private Sub mstDC_RefTab_miFENBETO_Click(sender As System.Object, e As System.EventArgs) Handles mstDC_RefTab_miFENBETO.Click
        Using Form As New frmEinstellungen
            Form.TabNameLevel1 = "FENBETO"
            Form.ShowDialog()
        End Using
        subFENBETONeuLesen()
    End Sub

    ''' <summary>
    ''' Toggles the main menu strip's visibility and keeps the menu item's check mark in step with
    ''' it.
    ''' </summary>
    Private Sub cmstDaten_miMenuleiste_Click(sender As System.Object, e As System.EventArgs) Handles cmstDaten_miMenuleiste.Click
        Try
            If mstDataCenter_miMenuleiste.Checked = True Then
                mstDataCenter.Visible = False
                mstDataCenter_miMenuleiste.Checked = False
            Else
                mstDataCenter.Visible = True
                mstDataCenter_miMenuleiste.Checked = True
            End If

            ' Once the menu bar is showing, the context-menu entry and its separator are hidden;
            ' nothing in this method makes them visible again.
            If mstDataCenter_miMenuleiste.Checked = True Then
                cmstDaten_miMenuleiste.Visible = False
                cmstDaten_Sep2.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "MessageLoop"
    ''' <summary>
    ''' Asks for confirmation; answering No only sets e.Cancel, and the settings below are written
    ''' either way.
    ''' </summary>
    Private Sub frmDataCenter_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'ggf Abbruch
            Dim dr As DialogResult = MessageBox.Show("Die Anwendung schließen?", "ElroNix", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If dr = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If

            Call subSchreibenSettings()

            'Detail- Settings schreiben, immer als Upd
            Call subWriteString("frmDataCenter_LetzteGruppe", Me.strDatenGruppe, "A"c, Nothing)
            Call subDisposeControls(False)
            ' DataAdapter.Update accepts the changes of the rows it writes, so the second
            ' HasChanges test is True only if changes are still pending, for example in
            ' SystemSets.
            If dsSettingPool.HasChanges = True Then
                daSettingPool.Update(dsSettingPool, "AnwenderSets")
            End If
            If dsSettingPool.HasChanges = True Then
                daSettingPool.Update(dsSettingPool, "SystemSets")
            End If

        Catch ex As Exception
            ' The array passes the form name, the handler name, the VB error number and its
            ' description, plus a context text, to the shared error dialog.
            Call fctShowMessageError(New String() {Me.Name, "Form_Closing", CStr(Err.Number), Err.Description, "Update auf Settings fehlerhaft"},
                                      "Selektions-Problem", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmDataCenter_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub mstDataCenter_miBeenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miBeenden.Click
        Me.Close()
    End Sub

#End Region

#Region "Events des Toolstrips"
    ''' <summary>
    ''' Pressing Return always runs a full search, with the live-search flag cleared.
    ''' </summary>
    Private Sub txbSuchbegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txbSuchbegriff.KeyDown
        If e.KeyCode = Keys.Return Then
            bolBlitzSuche = False
            Call subSuchenKomfortleiste()
        End If
    End Sub

    ''' <summary>
    ''' Live search runs only while both the column combo and the option combo are at index 0 and
    ''' the form has finished starting. For example, typing with column index 2 selected does
    ''' nothing until Return is pressed. Clearing the box with both combos at 0 resets the filter
    ''' and its display. Exceptions are swallowed.
    ''' </summary>
    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As System.EventArgs) Handles txbSuchbegriff.TextChanged

        Try
            'Suchfilter verwenden
            If txbSuchbegriff.Text.Trim.Length > 0 Then
                If (cbSpaltenname.SelectedIndex <> 0 Or cbOption.SelectedIndex <> 0) And txbSuchbegriff.Text.Length > 0 Then Exit Sub

                'muessen vor der Anzeige abgewartet werden
                If bolStart Then
                    bolBlitzSuche = True
                    Call subSuchenKomfortleiste()
                End If
            Else
                If cbSpaltenname.SelectedIndex = 0 And cbOption.SelectedIndex = 0 Then
                    Call subFilterReset()
                    Call subFilterAnzeige("")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "CopyEntities from DV"
    ''' <summary>
    ''' The copy dialog gets the source article, and its direct-open fields are reset first. If the
    ''' dialog answers Yes and sets DirektAufruf, the new copy opens for editing under the ident the
    ''' dialog returned, with a single space as the article number.
    ''' </summary>
    Private Sub subCopyArtikel(ArtikelIdent As Integer, ArtikelNummer As String)

        Try
            Using frmNew As frmArtikelDuplizieren = New frmArtikelDuplizieren
                frmNew.ArtikelIdent = ArtikelIdent
                frmNew.ArtikelNummer = ArtikelNummer
                frmNew.DirektAufruf = False
                frmNew.DirektaufrufArtikelIdent = 0

                frmNew.ShowDialog()

                If frmNew.DialogResult = DialogResult.Yes Then
                    'Artikel wurde kopiert
                    If frmNew.DirektAufruf Then
                        Using FormArtikel As frmArtikelSng = New frmArtikelSng
                            FormArtikel.ArtikelIdent = frmNew.DirektaufrufArtikelIdent
                            FormArtikel.ArtikelNummer = " "
                            FormArtikel.Aktion = "EDIT"
                            FormArtikel.OnlyRead = False
                            FormArtikel.TP = Nothing
                            FormArtikel.ShowDialog()
                        End Using
                    End If
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show("Probleme beim Kopieren des Artikels")
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the article copy, for addresses; any exception is silently ignored.
    ''' </summary>
    Private Sub subCopyAdressen(AdressenIdent As Integer, AdressenNummer As String)

        Try
            Dim frmNew As frmAdressenDuplizieren = New frmAdressenDuplizieren
            frmNew.AdressenIdent = AdressenIdent
            frmNew.AdressenNummer = AdressenNummer
            frmNew.DirektAufruf = False
            frmNew.DirektaufrufAdressenIdent = 0

            frmNew.ShowDialog()

            If frmNew.DialogResult = DialogResult.Yes Then
                'Adresse wurde kopiert
                If frmNew.DirektAufruf Then
                    Dim FormAdressen As frmAdressenSng = New frmAdressenSng
                    FormAdressen.AdressenIdent = frmNew.DirektaufrufAdressenIdent
                    FormAdressen.AdressenNummer = " "
                    FormAdressen.Aktion = "EDIT"
                    FormAdressen.OnlyRead = False
                    FormAdressen.TP = Nothing
                    FormAdressen.ShowDialog()
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same flow for suppliers; the supplier edit form takes the new ident through its
    ''' AdressenIdent and AdressenNummer properties.
    ''' </summary>
    Private Sub subCopyLieferanten(LieferantenIdent As Integer, LieferantenNummer As String)

        Try
            Dim frmNew As frmLieferantenDuplizieren = New frmLieferantenDuplizieren
            frmNew.LieferantenIdent = LieferantenIdent
            frmNew.LieferantenNummer = LieferantenNummer
            frmNew.DirektAufruf = False
            frmNew.DirektaufrufLieferantenIdent = 0

            frmNew.ShowDialog()

            If frmNew.DialogResult = DialogResult.Yes Then
                'Lieferant wurde kopiert
                If frmNew.DirektAufruf Then
                    Dim FormLieferanten As frmLieferantenSng = New frmLieferantenSng
                    FormLieferanten.AdressenIdent = frmNew.DirektaufrufLieferantenIdent
                    FormLieferanten.AdressenNummer = " "
                    FormLieferanten.Aktion = "EDIT"
                    FormLieferanten.OnlyRead = False
                    FormLieferanten.TP = Nothing
                    FormLieferanten.ShowDialog()
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the booking copy dialog with the source booking and its booking type. If the dialog
    ''' returns Yes with DirektAufruf set, it also reports which overview group the copy belongs to.
    ''' The copy's ident is stored as that group's last ident, and the group's overview is then
    ''' shown.
    ''' </summary>
    Private Sub subCopyBuchungen(BuchungsIdent As Integer, BuchungsNummer As String, BuchungsartIdent As Integer)
        Dim Form As frmBuchungenDuplizieren
        Dim Gruppe As String

        Try
            Form = New frmBuchungenDuplizieren
            Form.BuchungsIdent = BuchungsIdent
            Form.BuchungsNummer = BuchungsNummer
            Form.BuchungsartIdent = BuchungsartIdent
            Form.DirektAufruf = False
            Form.DirektaufrufBuchungsIdent = 0
            Form.DirektaufrufGruppe = ""

            Form.ShowDialog()

            If Form.DialogResult = DialogResult.Yes Then
                'Buchung wurde kopiert
                If Form.DirektAufruf Then
                    'In Variable, weil arrGruppen gebraucht wird
                    Gruppe = Form.DirektaufrufGruppe

                    ' Matching ignores case because of Option Compare Text, so "rechnungen"
                    ' selects the first case; an unlisted group writes no setting but still
                    ' reaches the overview calls.
                    Select Case Gruppe
                        Case "Rechnungen"
                            Call subWriteInt32("frmDataCenter_Rechnungen_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)
                        Case "Gutschriften"
                            Call subWriteInt32("frmDataCenter_Gutschriften_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)
                        Case "Angebote"
                            Call subWriteInt32("frmDataCenter_Angebote_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)
                        Case "AuftBest"
                            Call subWriteInt32("frmDataCenter_AuftBest_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)
                        Case "Lieferscheine"
                            Call subWriteInt32("frmDataCenter_Lieferscheine_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)
                        Case "Bestellungen"
                            Call subWriteInt32("frmDataCenter_Bestellungen_LetzteIdent", Form.DirektaufrufBuchungsIdent, "A"c, Nothing)


                    End Select

                    ' The last-ident setting is written before the overview is shown, so the
                    ' overview can use it.
                    Call subOverview_LastView(Form.DirektaufrufGruppe)
                    Call subOverview_Show(Form.DirektaufrufGruppe, False)

                End If

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Only users with ADMIN rights on SYS_BURS get through; Backup = False opens the shared
    ''' backup/restore dialog in restore mode.
    ''' </summary>
    Private Sub mstDataCenter_miRestore_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miRestore.Click

        Try
            If ZRAlle("SYS_BURS", "ADMIN", True) = False Then
                subZRMeldundNoAccessAlle("ADMIN")
                Exit Sub
            End If

            Using frmNew As frmBackupRestore = New frmBackupRestore
                frmNew.Backup = False
                frmNew.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rights check as restore; Backup = True selects backup mode in the same dialog.
    ''' </summary>
    Private Sub mstDataCenter_miBackup_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miBackup.Click

        Try
            If ZRAlle("SYS_BURS", "ADMIN", True) = False Then
                subZRMeldundNoAccessAlle("ADMIN")
                Exit Sub
            End If

            Using frmNew As frmBackupRestore = New frmBackupRestore
                frmNew.Backup = True
                frmNew.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Requires ADMIN rights on SYS_USRZR. Lizenz takes KeyInformation from the first row of
    ''' AnwenderLizenzen, or "" if the table is empty or the value is DBNull, before the user dialog
    ''' opens.
    ''' </summary>
    Private Sub mstDataCenter_miAV_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miAV.Click
        Dim Lizenz As String
        Dim dv As DataView

        Try
            If ZRAlle("SYS_USRZR", "ADMIN", True) = False Then
                subZRMeldundNoAccessAlle("ADMIN")
                Exit Sub
            End If

            'letzte Lizenz ermitteln
            Lizenz = ""
            dv = New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))

            If dv.Count > 0 Then
                Lizenz = CStr(If(IsDBNull(dv(0).Item("KeyInformation")), "", dv(0).Item("KeyInformation")))
            End If

            Using FormAsng As New frmAnwender
                FormAsng.Aussensteuerung = True
                FormAsng.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears every header colour, highlights the clicked column and moves the current cell to that
    ''' column in the same row.
    ''' </summary>
    Public Sub subDGVChangeFilterColumn(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Dim Spalte As DataGridViewColumn
        Dim init As Color

        Try
            For Each Spalte In dgvDaten.Columns
                ' init is never assigned, so it holds Color.Empty, and an empty BackColor lets the
                ' header fall back to its inherited style.
                Spalte.HeaderCell.Style.BackColor = init
            Next

            dgvDaten.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.LightSteelBlue

            ' If there is no current cell, reading RowIndex throws and the Catch block ignores it,
            ' leaving only the highlight applied.
            dgvDaten.CurrentCell = dgvDaten(e.ColumnIndex, dgvDaten.CurrentCell.RowIndex)
        Catch ex As Exception
        End Try

    End Sub
#End Region
#Region "Hilfe-Funktionen"

    ''' <summary>
    ''' A PDFAlloc result above zero is taken to mean a PDF reader is available. The manual is then
    ''' looked for in the folder of the running assembly and opened through the shell's file
    ''' association.
    ''' </summary>
    Private Sub mstDataCenter_miHandbuch_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miHandbuch.Click
        Try
            Dim PDFReader As Integer = PDFAlloc()
            Dim Pfad As String
            Dim Datei As String

            If PDFReader > 0 Then
                Pfad = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                Datei = Pfad + "\FakturaFENBETO.pdf"
                If System.IO.File.Exists(Datei) Then
                    Process.Start(New ProcessStartInfo(Datei))
                Else
                    MessageBox.Show("Das Handbuch mit dem Namen ElroNix.pdf" + vbCrLf +
                                    "konnte nicht gefunden werden!" + vbCrLf + vbCrLf +
                                    "Bitte setzen Sie sich mit dem System-Administrator" + vbCrLf +
                                    "in Verbindung", "Datei nicht vorhanden",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("Das Handbuch ElroNix.pdf kann nicht geöffnet werden," + vbCrLf +
                                "weil kein passender Reader vorhanden oder nicht verknüpft ist!" + vbCrLf + vbCrLf +
                                "Bitte zunächst einen Reader installieren" + vbCrLf +
                                "Wir empfehlen den kostenlosen Acrobat Reader von Adobe", "PDF-Reader fehlt",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mstDataCenter_miSysteminfo_Click(sender As System.Object, e As System.EventArgs) Handles mstDataCenter_miSysteminfo.Click
        Try
            ' Using the form's type name as a value gives VB's default instance, so repeated
            ' clicks reuse one instance rather than creating a new form.
            Dim Form As frmSystemInfo = frmSystemInfo
            Form.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mstDataCenter_miLizenzAktivierung_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miLizenzAktivierung.Click
        Try
            ' Also uses the default form instance, here for the licence activation dialog.
            Dim Form As frmLizenzAktivierung = frmLizenzAktivierung
            Form.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Multiuser"
    ''' <summary>
    ''' Gives each data group its own first refresh time, so the groups do not all reload on the
    ''' same tick.
    ''' </summary>
    Private Sub subInitMU()
        Dim Zufall As New Random
        Dim Min As Integer
        Dim Max As Integer

        ' Random.Next excludes its upper bound, so each delay is 60 to 599 seconds; a draw of 125
        ' makes a group due 2 minutes 5 seconds from now.
        Min = 60
        Max = 10 * 60

        'Für jede Gruppe ein unabhängigen Refresh-Zeitpunkt bestimmen
        htGruppenRefresh("ADRESSEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("ARTIKEL") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("ALTERNATIVADRESSEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("ANSPRECHPARTNER") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("NOTIZEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("LIEFERANTEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("RECHNUNGEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("GUTSCHRIFTEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("ANGEBOTE") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("AUFTBEST") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("LIEFERSCHEINE") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("BESTELLUNGEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("OFFENEPOSTEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("LAGER") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
        htGruppenRefresh("MAHNUNGEN") = DateTime.Now.AddSeconds(Zufall.Next(Min, Max))
    End Sub

    ''' <summary>
    ''' Reloads every group whose stored time has passed; a failure inside subRefresh is handled
    ''' there, so an error here ends the remaining checks for this tick.
    ''' </summary>
    Private Sub subRefreshTime()
        Dim EventTime As DictionaryEntry

        Try
            For Each EventTime In htGruppenRefresh
                ' Read back by key because DictionaryEntry.Value is an Object, which is compared
                ' with the current time by late binding.
                If htGruppenRefresh(EventTime.Key) <= DateTime.Now Then
                    subRefresh(EventTime.Key.ToString)
                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the pending times into the main table and empties the pending one; it must run only
    ''' after any enumeration of htGruppenRefresh has finished.
    ''' </summary>
    Private Sub subRefreshUPT_HT()
        Dim Eintrag As DictionaryEntry

        For Each Eintrag In htGruppenRefreshUPD
            htGruppenRefresh(Eintrag.Key) = Eintrag.Value
        Next
        htGruppenRefreshUPD.Clear()
    End Sub

    ''' <summary>
    ''' Reloads one group into the data pool and schedules its next refresh RefreshZyklus seconds
    ''' later. The new time goes into the pending table, because this method is called while
    ''' htGruppenRefresh is being enumerated.
    ''' </summary>
    Private Sub subRefresh(Gruppe As String)

        Try
            'Neue Daten in dsDatenPool holen, 
            Call subDatenPool(Gruppe.ToUpper, True, False)
            'Aktualisieren der Liste der Aktualisierungen
            htGruppenRefreshUPD(Gruppe.ToUpper) = DateTime.Now.AddSeconds(RefreshZyklus)

        Catch ex As Exception
            ' Rescheduling also on failure keeps a failing group from being retried on every tick.
            htGruppenRefreshUPD(Gruppe.ToUpper) = DateTime.Now.AddSeconds(RefreshZyklus)
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The order matters: due groups are refreshed first, then their new times are merged.
    ''' </summary>
    Private Sub RefreshTimer_Tick(sender As Object, e As System.EventArgs) Handles timRefreshTimer.Tick
        Call subRefreshTime()
        Call subRefreshUPT_HT()
    End Sub

    ''' <summary>
    ''' Refreshes the current group at once; because subRefresh upper-cases the name, the pending
    ''' entry uses the same key as those set in subInitMU.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As System.EventArgs) Handles btnRefresh.Click
        Call subRefresh(strDatenGruppe)
        Call subRefreshUPT_HT()
    End Sub
End Class
