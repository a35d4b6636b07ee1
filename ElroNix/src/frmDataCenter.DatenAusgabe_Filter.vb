' Handles the data grid of the data center form: printing or previewing the current booking,
' enabling context-menu items according to access rights, keyboard and mouse shortcuts on the
' grid, and letter-tab quick filtering of the bound list. The quick filter builds a Like
' expression from the selected tab's text and the current cell's column. subFilternDoAction writes
' that expression into bsDaten.Filter, joined with the base filter strGrundfilterScript for some
' groups, and shows its text through subFilterAnzeige. Form-level state ties the methods together:
' strDatenGruppe selects the rights module and how filters combine,
' AktPosGemerkt/AktPosSpalte/AktPosZeile hold the cell to return to on the "Alle" tab, and
' bolBlitzSuche silences the empty-result message. Option Compare Text makes every string
' comparison and Select Case in this file ignore case.
Option Compare Text

Imports ElroNix.modZugriffsrechte

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region "Menue bei Rechtsklick, Kontextmenu"

    ''' <summary>
    ''' Any strAktion other than "Drucken" (compared without case) is passed to subDrucken as "1";
    ''' "Drucken" passes "2". The booking type comes from the binding source's current row and the
    ''' booking id from the grid's current row, so both must point at the same record.
    ''' </summary>
    Public Sub subDatenAusgabe(strAktion As String)
        Dim strMessage(), strTitel As String

        'Erstmal prüfen ob man das darf...
        Select Case strDatenGruppe
            ' Each group is checked against its own module with the "DV" right; a refusal shows
            ' the no-access message and leaves before anything is printed. Groups not listed here
            ' pass without a check.
            Case "Rechnung", "Rechnungen"
                If ZRAlle("VK_RG", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub
            Case "Gutschriften"
                If ZRAlle("VK_GS", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub
            Case "Angebote"
                If ZRAlle("VK_AG", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub
            Case "Lieferscheine"
                If ZRAlle("VK_LS", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub

            Case "AuftBest"
                If ZRAlle("VK_AGB", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub
            Case "Bestellungen"
                If ZRAlle("VK_BG", "DV", False) = False Then subZRMeldundNoAccessAlle("DV") : Exit Sub
        End Select

        Try
            Select Case strDatenGruppe
                ' Only these six group names reach subDrucken. Any other group, including
                ' "Rechnung", which is checked above, does nothing after its check.
                Case "Rechnungen", "Gutschriften", "Angebote", "Lieferscheine", "AuftBest", "Bestellungen"
                    If strAktion = "Drucken" Then
                        ' With an empty list bsDaten.Current is Nothing, so the late-bound index
                        ' throws and the Catch below reports the error instead of printing.
                        subDrucken(bsDaten.Current("BuchungsartIdent"), dgvDaten.CurrentRow.Cells("BuchungsIdent").Value, "2")
                    Else
                        subDrucken(bsDaten.Current("BuchungsartIdent"), dgvDaten.CurrentRow.Cells("BuchungsIdent").Value, "1")
                    End If
            End Select
        Catch ex As Exception
            strTitel = "Datenausgabe"

            ' The five slots hold the form name, method name, error number, error description and
            ' a readable text, in the order fctShowMessageError receives them. Every error handler
            ' in this file fills them the same way.
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subDatenAusgabe"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Ausgeben (Druck/Vorschau) des Dokumentes !!"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time cmstDataCenter opens. Items are first set from the list contents, then the
    ''' group's rights can only switch items off. An empty list therefore keeps edit, copy and
    ''' delete disabled whatever the rights are.
    ''' </summary>
    Private Sub subKontextMenuDaten_Aktiv(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstDataCenter.Opening
        Dim strMessage(), strMessageBez As String

        Try

            'Buttons je nach Inhalt aktivieren oder deaktivieren
            If bsDaten.Count = 0 Then
                cmstDaten_miBearbeiten.Enabled = False
                cmstDaten_miKopieren.Enabled = False
                cmstDaten_miLoeschen.Enabled = False
            Else
                cmstDaten_miBearbeiten.Enabled = True
                cmstDaten_miKopieren.Enabled = True
                cmstDaten_miLoeschen.Enabled = True
            End If
            ' Shared by every group: a right refused in the last group must not stay refused here
            cmstDaten_miNeu.Enabled = True : cmstDaten_miDrucken.Enabled = True : cmstDaten_miVorschau.Enabled = True

            'Die Rechte der einzelnen Module überprüfen.
            Select Case strDatenGruppe
                ' Each group maps to one rights module and checks NEW, EDIT, COPY and DEL against
                ' the matching menu item. The sales and purchase groups additionally tie print and
                ' preview to the module's "DV" right.
                Case "Artikel"
                    If ZRAlle("SD_ART", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("SD_ART", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("SD_ART", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("SD_ART", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("SD_ADR", "OV", False) = False Then cmstDaten_miArtikelAlleAdressen.Enabled = False
                    ' The link to all bookings is switched off only when all six "OV" rights are
                    ' missing; with And every one of the six calls runs. For example, a user with
                    ' only the "VK_LS" view right keeps the item as it was.
                    If ZRAlle("VK_RG", "OV", False) = False And ZRAlle("VK_GS", "OV", False) = False And ZRAlle("VK_AG", "OV", False) = False And ZRAlle("VK_LS", "OV", False) = False And ZRAlle("VK_AGB", "OV", False) = False And ZRAlle("EK_BG", "OV", False) = False Then cmstDaten_miArtikelAlleBuchungen.Enabled = False

                Case "Adressen"
                    If ZRAlle("SD_ADR", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("SD_ADR", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("SD_ADR", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("SD_ADR", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("SD_ART", "OV", False) = False Then cmstDaten_miAdressenAlleArtikel.Enabled = False
                    If ZRAlle("VK_RG", "OV", False) = False And ZRAlle("VK_GS", "OV", False) = False And ZRAlle("VK_AG", "OV", False) = False And ZRAlle("VK_LS", "OV", False) = False And ZRAlle("VK_AGB", "OV", False) = False And ZRAlle("EK_BG", "OV", False) = False Then cmstDaten_miAdressenAlleBuchungen.Enabled = False

                Case "Lieferanten"
                    If ZRAlle("SD_LIEF", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("SD_LIEF", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("SD_LIEF", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("SD_LIEF", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_RG", "OV", False) = False And ZRAlle("VK_GS", "OV", False) = False And ZRAlle("VK_AG", "OV", False) = False And ZRAlle("VK_LS", "OV", False) = False And ZRAlle("VK_AGB", "OV", False) = False And ZRAlle("EK_BG", "OV", False) = False Then cmstDaten_miLiefererAlleBuchungen.Enabled = False

                Case "Rechnungen"
                    If ZRAlle("VK_RG", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("VK_RG", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("VK_RG", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("VK_RG", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_RG", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

                Case "Gutschriften"
                    If ZRAlle("VK_GS", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("VK_GS", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("VK_GS", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("VK_GS", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_GS", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

                Case "Angebote"
                    If ZRAlle("VK_AG", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("VK_AG", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("VK_AG", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("VK_AG", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_AG", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

                Case "Lieferscheine"
                    If ZRAlle("VK_LS", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("VK_LS", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("VK_LS", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("VK_LS", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_LS", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

                Case "AuftBest"
                    If ZRAlle("VK_AGB", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("VK_AGB", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("VK_AGB", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("VK_AGB", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("VK_AGB", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

                Case "Bestellungen"
                    If ZRAlle("EK_BG", "NEW", False) = False Then cmstDaten_miNeu.Enabled = False
                    If ZRAlle("EK_BG", "EDIT", False) = False Then cmstDaten_miBearbeiten.Enabled = False
                    If ZRAlle("EK_BG", "COPY", False) = False Then cmstDaten_miKopieren.Enabled = False
                    If ZRAlle("EK_BG", "DEL", False) = False Then cmstDaten_miLoeschen.Enabled = False

                    If ZRAlle("EK_BG", "DV", False) = False Then cmstDaten_miDrucken.Enabled = False : cmstDaten_miVorschau.Enabled = False

            End Select

        Catch ex As Exception
            strMessageBez = "Kontextmenu-Daten Aktiv"

            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subKontextMenuDaten_Aktiv"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontextmenu-Daten Aktivierung"

            Call fctShowMessageError(strMessage, strMessageBez, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the current record for editing, Delete deletes it and Insert creates a new one,
    ''' all through subAufruf. Setting e.Handled keeps the grid from also processing the key itself.
    ''' </summary>
    Private Sub dgvDaten_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        'Diese Sub stellt sicher das man bei den Daten mit der Entertaste eine Erfassung öffnen kann
        Dim strMessage(), strTitel As String

        Try
            If e.KeyCode = Keys.Return Then
                'Enter gedrückt
                e.Handled = True
                Call subAufruf("EDIT")
            ElseIf e.KeyCode = Keys.Delete Then
                'Delete gedrückt
                e.Handled = True
                Call subAufruf("DEL")
            ElseIf e.KeyCode = Keys.Insert Then
                'Insert gedrückt
                e.Handled = True
                Call subAufruf("NEW")
            End If

        Catch ex As Exception
            strTitel = "Probleme mit der Tastatur"

            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "dgvDaten_KeyDown"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler aufgetreten beim Betätigen bestimmter Tasten"
            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a column header, which is also how the list is sorted, reports e.RowIndex -1 and is
    ''' ignored.
    ''' </summary>
    Private Sub dgvDaten_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim strMessage(), strTitel As String

        'Wegen dem Sortieren der Listen muss geprüft werden ob eine gegeben ist und ob sie KEINE Überschrift ist (e.RowIndex < 0)
        Try
            If e.RowIndex < 0 Then Exit Sub

            ' A double-click on an empty list shows the group's empty-list message instead of
            ' opening an editor.
            If bsDaten.Count = 0 Then
                'Leere Liste => Meldung ausgeben
                Call fctLeeresDGV(strDatenGruppe)
            Else
                'Methode Bearbeiten erfassen
                Call subAufruf("EDIT")
            End If
        Catch ex As Exception
            strTitel = "Probleme mit der Tastatur"

            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "dgvDaten_DoubleClick"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler aufgetreten beim betätigen bestimmter Tasten"
            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvDaten_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        ' Moving the binding source to the row under the mouse on a right-click makes the context
        ' menu and subDatenAusgabe act on that row. The header row (-1) is excluded.
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then bsDaten.Position = e.RowIndex

        'Alle Header färben
        For Each col As DataGridViewColumn In dgvDaten.Columns
            ' On every mouse-down with any button, all header colours are reset first, so that
            ' only one column is highlighted at a time. A click in the row header (ColumnIndex -1)
            ' leaves no column highlighted.
            col.HeaderCell.Style.BackColor = System.Drawing.Color.Empty
        Next

        'Jetzt nur die Spalte färben, auf der der Filterscript vorgenommen wird
        If e.ColumnIndex >= 0 Then dgvDaten.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.LightSteelBlue
    End Sub
#End Region

#Region "Quickfilter"
    Private Sub tcFilter_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tcFilter.Selected
        Call subQuickFilter()
    End Sub

    ''' <summary>
    ''' The selected tab's text decides the filter. "Alle" clears the quick filter and returns to
    ''' the remembered cell; any other tab filters the current cell's column by leading character.
    ''' Nothing happens while intSuchaktion is 1.
    ''' </summary>
    Public Sub subQuickFilter()
        Dim strMessageText(), strMessageBox As String
        Dim intActCol As Integer
        Dim strSpaltenname As String
        Dim strSpaltenbeschriftung As String

        Try
            If intSuchaktion = 1 Then Exit Sub

            ' strTabText is kept in a form field because the Like patterns below are built from
            ' it.
            strTabText = tcFilter.SelectedTab.Text

            'Alle anzeigen
            If tcFilter.SelectedTab.Text = "Alle" Then
                'QuickFilterScript löschen
                strQuickFilterScript = Nothing
                'Filter ausführen
                subFilternDoAction(True, "", "")
                'Springe zur gemerkten Aktuellen Zelle
                If AktPosGemerkt Then dgvDaten.CurrentCell = dgvDaten(AktPosSpalte, AktPosZeile)
                'die zwischengespeicherten Zellenkoordinaten löschen
                AktPosGemerkt = False
                ' -1 marks that no position is remembered.
                AktPosSpalte = -1
                AktPosZeile = -1
            Else
                ' The position is saved only on the first filtering tab. Switching from one letter
                ' tab to another therefore still returns to the cell that was current before any
                ' quick filter, once "Alle" is chosen.
                If AktPosGemerkt = False Then
                    AktPosSpalte = dgvDaten.CurrentCell.ColumnIndex
                    AktPosZeile = dgvDaten.CurrentCell.RowIndex
                    AktPosGemerkt = True
                End If

                'die aktuelle Spalte bekommen
                intActCol = dgvDaten.CurrentCell.ColumnIndex
                'Spaltenname und -Beschriftung bekommen
                strSpaltenname = dgvDaten.Columns(intActCol).Name
                ' The column name goes into the filter expression, while the header text goes into
                ' the label shown to the user.
                strSpaltenbeschriftung = dgvDaten.Columns(intActCol).HeaderText

                'Überprüfen ob es in der aktuellen Spalte alphanummerischen Werte sind
                If dgvDaten.Columns(intActCol).ValueType = Nothing OrElse dgvDaten.Columns(intActCol).ValueType.ToString <> "System.String" Then
                    MessageBox.Show("Der Quick-Filter funktioniert" & vbNewLine & _
                                    "nur bei alphanumerischen Spalten!" & vbNewLine & vbNewLine & _
                                    "Bitte benutzen Sie den Komfort-Filter oder" & vbNewLine & _
                                    "die Sortiermöglichkeiten.", "Falsches Spaltenformat", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    tcFilter.SelectedIndex = 0
                    Exit Sub
                End If

                'WHERE-Text für QuickFilter erstellen
                Select Case tcFilter.SelectedTab.Text
                    Case "0-9"
                        ' In a filter expression only Like treats % as a wildcard, so each
                        ' leading digit gets its own Like.
                        strQuickFilterScript = strSpaltenname & " Like '0%' OR " & strSpaltenname & " Like '1%' OR " & strSpaltenname & " Like '2%' OR " & strSpaltenname & " Like '3%' OR " & strSpaltenname & " Like '4%' OR " & strSpaltenname & " Like '5%' OR " & strSpaltenname & " Like '6%' OR " & strSpaltenname & " Like '7%' OR " & strSpaltenname & " Like '8%' OR " & strSpaltenname & " Like '9%'"
                        strQuickFilterAnzeige = strSpaltenbeschriftung & " beginnt mit den Zahlen von 0 - 9"
                    ' Because of Option Compare Text, a tab reading "ä" also lands here. For
                    ' column Name, the tab "Ä" yields "Name Like 'Ä%' OR Name Like 'AE%'", so
                    ' spellings written with AE are found as well.
                    Case "Ä"
                        'Für Umlaute Filterscript etwas anders vorbereiten
                        strQuickFilterScript = strSpaltenname & " Like '" & strTabText & "%' OR " & strSpaltenname & " Like 'AE%'"
                        strQuickFilterAnzeige = strSpaltenbeschriftung & " beginnt mit " & strTabText & " oder mit AE"
                    Case "Ö"
                        'Für Umlaute Filterscript etwas anders vorbereiten
                        strQuickFilterScript = strSpaltenname & " Like '" & strTabText & "%' OR " & strSpaltenname & " Like 'OE%'"
                        strQuickFilterAnzeige = strSpaltenbeschriftung & " beginnt mit " & strTabText & " oder mit OE"
                    Case "Ü"
                        'Für Umlaute Filterscript etwas anders vorbereiten
                        strQuickFilterScript = strSpaltenname & " Like '" & strTabText & "%' OR " & strSpaltenname & " Like 'UE%'"
                        strQuickFilterAnzeige = strSpaltenbeschriftung & " beginnt mit " & strTabText & " oder mit UE"
                    Case Else
                        ' Both upper and lower case are listed. For example, the tab "B" on column
                        ' Name gives "Name Like 'B%' OR Name Like 'b%'", labelled with the header
                        ' text followed by "beginnt mit B".
                        strQuickFilterScript = strSpaltenname & " Like '" & strTabText & "%' OR " & strSpaltenname & " Like '" & LCase(strTabText) & "%'"
                        strQuickFilterAnzeige = strSpaltenbeschriftung & " beginnt mit " & strTabText
                End Select

                Call subFilternDoAction(True, strQuickFilterScript, strQuickFilterAnzeige)
            End If
        Catch enull As NullReferenceException
            ' A missing current cell raises NullReferenceException when the position or column is
            ' read. That case gets this short message and a return to the first tab, instead of
            ' the general error dialog.
            MessageBox.Show("Filterergebnis ist leer!" & vbNewLine & vbNewLine & _
                            "Bitte Filterkriterien zurücksetzen!", _
                            "Filter leer")
            tcFilter.SelectedIndex = 0
        Catch ex As Exception
            strMessageBox = "QuickFilter"

            ReDim strMessageText(4)
            strMessageText(0) = Me.Name
            strMessageText(1) = "subQuickFilter"
            strMessageText(2) = Err.Number
            strMessageText(3) = Err.Description
            strMessageText(4) = "Fehler bei der Erstellung des QuickFilterScriptes"

            Call fctShowMessageError(strMessageText, strMessageBox, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The base filter is combined with the script only for "Artikel", "Adressen" and
    ''' "Lieferanten", and only when both are non-empty; for other groups the script replaces the
    ''' whole filter. For example, base "Aktiv = 1" and script "Name Like 'B%'" in "Artikel" give
    ''' "(Aktiv = 1) AND (Name Like 'B%')", while in "Rechnungen" they give only "Name Like 'B%'".
    ''' </summary>
    Public Sub subFilternDoAction(ByVal bolQuickFilter As Boolean, ByVal strFilterScript As String, ByVal strFilterAnzeige As String)
        Dim strMessage(), strTitel As String

        Try
            If strFilterScript.Trim.Length = 0 Then
                'Quickfilter zurücksetzen => Nur noch Grundfilter
                If strGrundfilterScript.Length > 0 And strFilterScript.Length > 0 And (strDatenGruppe = "Artikel" Or strDatenGruppe = "Adressen" Or strDatenGruppe = "Lieferanten") Then
                    bsDaten.Filter = strGrundfilterScript & " AND " & strFilterScript
                Else
                    ' An empty script leaves only the base filter in place, for every group, and
                    ' the label shows that no criteria are set.
                    bsDaten.Filter = strGrundfilterScript
                End If

                subFilterAnzeige("")
            Else
                'Quickfilter ausführen
                If strGrundfilterScript.Length > 0 And strFilterScript.Length > 0 And (strDatenGruppe = "Artikel" Or strDatenGruppe = "Adressen" Or strDatenGruppe = "Lieferanten") Then
                    bsDaten.Filter = "(" & strGrundfilterScript & ") AND (" & strFilterScript & ")"
                Else
                    bsDaten.Filter = strFilterScript
                End If

                subFilterAnzeige(strFilterAnzeige)

                'Wenn Filterergebnis leer ist, dann User mitteilen
                If bsDaten.Count = 0 AndAlso bolBlitzSuche = False Then
                    MessageBox.Show("Keine übereinstimmende Informationen gefunden!" & vbNewLine & vbNewLine & _
                                            "Filter wird zurückgesetzt!", _
                                                "Filter-Ergebnis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    tcFilter.SelectedIndex = 0
                    ' On reset, the base filter is restored only for the three groups that combine
                    ' with it; all other groups are left unfiltered.
                    If strDatenGruppe = "Artikel" Or strDatenGruppe = "Adressen" Or strDatenGruppe = "Lieferanten" Then
                        bsDaten.Filter = strGrundfilterScript
                    Else
                        bsDaten.Filter = ""
                    End If

                    subFilterAnzeige("")
                End If
            End If
        Catch ex As Exception
            ' Any error here, including a Nothing script or base filter, is reported and the
            ' first tab is selected again.
            strTitel = "Filter"

            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subFilternDoAction"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Ausführen des Filters"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            tcFilter.SelectedIndex = 0
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' An empty or Nothing text shows the no-criteria label, since in Visual Basic Nothing compares
    ''' equal to "".
    ''' </summary>
    Public Sub subFilterAnzeige(ByVal strFilterText As String)
        If strFilterText = "" Then
            Me._05lblFilter.Text = "Filter: Keine Filterkriterien gewählt"
        Else
            Me._05lblFilter.Text = "Filter: " & strFilterText
        End If
    End Sub
#End Region

#Region "Suche"
    ''' <summary>
    ''' bolBlitzSuche is cleared here because subFilternDoAction reads it to decide whether an empty
    ''' filter result is reported to the user.
    ''' </summary>
    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchen.Click
        'Suche in der DataCenter nach bestimmten Informationen
        bolBlitzSuche = False
        Call subSuchenKomfortleiste()
    End Sub
#End Region
End Class
