' Keeps the data center's record grid and its status labels in step with the current data group,
' and saves the user's place in that grid to the settings store. The grid (dgvDaten), its binding
' source (bsDaten), the group name (strDatenGruppe) and the characteristic-bar number
' (intFENBETOIdent) are shared by every method here. subDisposeControls reads the current row and
' column before it removes and disposes the grid, then clears dgvDaten. subRecordwechsel refreshes
' the position label and the large-font label one after the other. Option Compare Text makes the
' Select Case string matches below case-insensitive, so "Adressen" and "ADRESSEN" pick the same
' branch.
Option Compare Text

Imports System.Data.DataTable
Imports System.Data.OleDb

Imports sev.OutBar

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the layout of the characteristic-bar grid only once. After the first successful write,
    ''' bolStoppFENBETO stays True, and later calls return at once unless the flag is reset elsewhere.
    ''' </summary>
    Public Sub subSpaltendatenFENBETO()
        Try
            If bolStoppFENBETO = True Then
                Exit Sub
            End If
            ' With no grid, nothing is written and bolStoppFENBETO stays False, so a later call can
            ' still save.
            If Me.dgvDaten IsNot Nothing Then
                ' Builds one entry per column as "Name:DisplayIndex:Width", joined by semicolons.
                ' For example, a column "Ident" shown first at width 60 and a column "Text" shown
                ' second at width 200 give "Ident:0:60;Text:1:200".
                Dim SB As New Text.StringBuilder(2000)
                Dim ZaehlerSpalte As Integer = 0
                For Each dgvSpalte As DataGridViewColumn In Me.dgvDaten.Columns
                    ZaehlerSpalte += 1
                    ' Only the first column skips the separator, so the text never starts or ends
                    ' with a semicolon. A grid with no columns saves an empty string.
                    If ZaehlerSpalte <> 1 Then
                        SB.Append(";")
                    End If
                    SB.Append(dgvSpalte.Name.ToString & ":" & dgvSpalte.DisplayIndex.ToString & ":" & dgvSpalte.Width.ToString)
                Next

                ' The key includes intFENBETOIdent, so each characteristic bar keeps its own layout.
                Dim SettingsName As String = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_DGV_SI"
                modSettings.subWriteString(SettingsName, SB.ToString, "A"c, Nothing)
                ' The flag is set only after the write returns. If the write throws, control jumps
                ' to the Catch block with the flag still False, so a later call tries again.
                bolStoppFENBETO = True
            End If
        Catch ex As Exception
            Dim strText As String = "Speichern Spalteninfo (FENBETO)"
            ' Err is filled from the caught exception inside the Catch block. Err.Number is turned
            ' into text implicitly so it fits the string array.
            Dim strDetail() As String = {Me.Name, "subSpaltendatenFENBETO", Err.Number, Err.Description, "Fehler beim Speichern der SpaltenInfo (FENBETO)in die Settings"}
            Call modDialoge.fctShowMessageError(strDetail, strText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current record and column for the active group, then, unless DeleteControl is
    ''' False, removes and disposes every control in panDaten. Passing False only saves the position
    ''' and keeps the grid. Any exception in the saving part jumps straight to the Catch block, so
    ''' the disposal loop is skipped and dgvDaten keeps its reference.
    ''' </summary>
    Public Sub subDisposeControls(Optional ByVal DeleteControl As Boolean = True)
        Try
            ' The filter tab is reset to its first page on every call, before the grid check, so
            ' this happens even when no grid exists.
            Me.tcFilter.SelectedIndex = 0
            If Not Me.dgvDaten Is Nothing Then
                ' CurrentRow and CurrentCell are read below, so the position is only remembered
                ' when the binding source holds at least one record.
                ' Mono sets no current row when a form adds the first row of an overview.
                If Me.bsDaten.Count > 0 AndAlso Me.dgvDaten.CurrentRow IsNot Nothing Then
                    Select Case Me.strDatenGruppe.ToUpper
                        Case "ARTIKEL"
                            ' CInt throws if the ident cell holds DBNull or text that is not a
                            ' number, which aborts the whole method as described above.
                            modSettings.subWriteInt32("frmDataCenter_Artikel_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("ArtikelIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Artikel_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "ADRESSEN"
                            modSettings.subWriteInt32("frmDataCenter_Adressen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("AdressenIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Adressen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "LIEFERANTEN"
                            modSettings.subWriteInt32("frmDataCenter_Lieferanten_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("LieferantenIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Lieferanten_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "ANGEBOTE"
                            ' Offers, invoices, credit notes, order confirmations, delivery notes,
                            ' orders, open items and reminders all read the shared BuchungsIdent
                            ' column but save under their own group keys.
                            modSettings.subWriteInt32("frmDataCenter_Angebote_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Angebote_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "RECHNUNGEN"
                            modSettings.subWriteInt32("frmDataCenter_Rechnungen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Rechnungen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "GUTSCHRIFTEN"
                            modSettings.subWriteInt32("frmDataCenter_Gutschriften_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Gutschriften_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "AUFTBEST"
                            modSettings.subWriteInt32("frmDataCenter_AuftBest_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_AuftBest_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "LIEFERSCHEINE"
                            modSettings.subWriteInt32("frmDataCenter_Lieferscheine_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Lieferscheine_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "BESTELLUNGEN"
                            modSettings.subWriteInt32("frmDataCenter_Bestellungen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Bestellungen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        ' The characteristic-bar keys include intFENBETOIdent, and its ident is taken
                        ' from the first cell by position rather than by name. The ident must
                        ' therefore stay in column 0.
                        Case "FENBETO"
                            Dim strSettingsNameIdent = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_LetzteIdent"
                            Dim strSettingsNameColumn As String = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_AktiveSpalte"

                            modSettings.subWriteInt32(strSettingsNameIdent, CInt(Me.dgvDaten.CurrentRow.Cells(0).Value), "A"c, Nothing)
                            modSettings.subWriteInt32(strSettingsNameColumn, Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "NOTIZEN"
                            modSettings.subWriteInt32("frmDataCenter_Notizen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("NotizenIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Notizen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "ANSPRECHPARTNER"
                            modSettings.subWriteInt32("frmDataCenter_Ansprechpartner_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("AnsprechpartnerIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Ansprechpartner_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "ALTERNATIVADRESSEN"
                            modSettings.subWriteInt32("frmDataCenter_AlternativAdressen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("AlternativAdressenIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_AlternativAdressen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "LAGER"
                            modSettings.subWriteInt32("frmDataCenter_Lager_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("LagerIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Lager_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "OFFENEPOSTEN"
                            modSettings.subWriteInt32("frmDataCenter_OffenePosten_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_OffenePosten_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                        Case "MAHNUNGEN"
                            modSettings.subWriteInt32("frmDataCenter_Mahnungen_LetzteIdent", CInt(Me.dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), "A"c, Nothing)
                            modSettings.subWriteInt32("frmDataCenter_Mahnungen_AktiveSpalte", Me.dgvDaten.CurrentCell.ColumnIndex, "A"c, Nothing)
                    End Select
                    ' The last group is saved only when a current row existed, so switching away
                    ' from an empty group keeps the earlier value.
                    modSettings.subWriteString("frmDataCenter_LetzteGruppe", Me.strDatenGruppe, "A"c, Nothing)
                End If
            End If

            If DeleteControl = True Then
                ' Controls are removed from the highest index down because each Remove shifts the
                ' later ones down by one. With three controls, the indices 2, 1 and 0 are removed
                ' in turn. A forward loop would skip every second control.
                For i As Integer = Me.panDaten.Controls.Count - 1 To 0 Step -1
                    Dim CTRL As Control = Me.panDaten.Controls(i)
                    Me.panDaten.Controls.Remove(CTRL)
                    ' Dispose comes after Remove, so the panel never keeps a reference to a
                    ' disposed control.
                    CTRL.Dispose()
                Next
                ' Clearing the reference makes later calls here and in subSpaltendatenFENBETO skip all
                ' grid work until a new grid is assigned.
                Me.dgvDaten = Nothing
            End If
        Catch ex As Exception
            Dim strText As String = "Löschen des DataGridView"
            Dim strDetail() As String = {Me.Name, "subDisposeControls", Err.Number, Err.Description, "Fehler beim Löschen des DataGridViews"}
            Call modDialoge.fctShowMessageError(strDetail, strText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes "&lt;display name&gt;: Position n von m" into _05lblPositionen. A
    ''' NullReferenceException, for example when the binding source or label is not there yet, is
    ''' ignored silently and leaves the label as it was.
    ''' </summary>
    Public Sub subPosAnzahlAnzeige()
        Try
            Dim index As Integer
            Dim strDataGridName As String = Nothing
            ' Only the groups whose shown name differs from strDatenGruppe are mapped. Every other
            ' group is shown under its own name, such as "Artikel".
            Select Case strDatenGruppe
                Case "AlternativAdressen"
                    strDataGridName = "Alternative Adressen"
                Case "Adressen"
                    strDataGridName = "Kunden"
                Case "OffenePosten"
                    strDataGridName = "Offene Posten"
                Case "FENBETO"
                    strDataGridName = "Sachmerkmal-Leisten (FENBETO)"
                Case "AuftBest"
                    strDataGridName = "Auftragsbestätigungen"
                Case Else
                    strDataGridName = strDatenGruppe
            End Select

            ' The BindingSource position starts at 0, so 1 is added. Position 4 of 10 records
            ' shows "Position 5 von 10". An empty source has position -1, which shows "Position 0
            ' von 0".
            index = Me.bsDaten.Position + 1
            Me._05lblPositionen.Text = strDataGridName & ": Position " & index.ToString & " von " & Me.bsDaten.Count.ToString
        Catch ex As NullReferenceException
        Catch ex As Exception
            Dim strText As String = "Ausgeben Positionen"
            Dim strDetail() As String = {Me.Name, "subPosAnzahlAnzeige", Err.Number, Err.Description, "Fehler beim Ausgeben der Positionen"}
            Call modDialoge.fctShowMessageError(strDetail, strText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a short summary of the current row in lblBigfont, made from the columns each group
    ''' uses. A group with no Case, for example an unlisted name, leaves the label text unchanged.
    ''' </summary>
    Public Sub subBigFontAnzeige()
        Try
            ' With no records there is no current row to read, so the label is cleared and the
            ' method returns before any cell is touched.
            If Me.bsDaten.Count = 0 Then
                lblBigfont.Text = ""
                Exit Sub
            End If

            Select Case strDatenGruppe.ToUpper
                Case "ARTIKEL"
                    ' A DBNull cell value turns into an empty string through ToString. A cell
                    ' whose Value is Nothing, a missing CurrentRow or a missing grid raises a
                    ' NullReferenceException, which the first Catch ignores, so the label keeps
                    ' its previous text.
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Artikelbezeichnung1").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Artikelbezeichnung2").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString
                Case "ADRESSEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString
                Case "LIEFERANTEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString
                Case "RECHNUNGEN"
                    ' Invoices put the booking number first with " - ". Credit notes, offers,
                    ' order confirmations, orders and delivery notes put it last after " // ".
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString & " - " & Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString
                Case "GUTSCHRIFTEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Buchungsnummer").Value.ToString
                Case "ANGEBOTE"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Buchungsnummer").Value.ToString
                Case "AUFTBEST"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Buchungsnummer").Value.ToString
                Case "BESTELLUNGEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Buchungsnummer").Value.ToString
                Case "LIEFERSCHEINE"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Buchungsnummer").Value.ToString
                Case "FENBETO"
                    ' The characteristic-bar grid is read by column position, so columns 1 and 2
                    ' must hold the two values to show, just as column 0 must hold the ident for
                    ' subDisposeControls.
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells(1).Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells(2).Value.ToString
                Case "ALTERNATIVADRESSEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Adresse2").Value.ToString & ", " & Me.dgvDaten.CurrentRow.Cells("Ort").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                Case "ANSPRECHPARTNER"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Nachname").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Vorname").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                Case "NOTIZEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("KurzNotiz").Value.ToString
                Case "LAGER"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Artikelbezeichnung1").Value.ToString & " " & Me.dgvDaten.CurrentRow.Cells("Artikelbezeichnung2").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("ArtikelNummer").Value.ToString
                Case "WIEDERVORLAGEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("Kurzbeschreibung").Value.ToString
                Case "OFFENEPOSTEN"
                    ' Open items and reminders use the same layout: booking number, address, then
                    ' the address number.
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString & " - " & Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString
                Case "MAHNUNGEN"
                    Me.lblBigfont.Text = Me.dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString & " - " & Me.dgvDaten.CurrentRow.Cells("Adresse").Value.ToString & " // " & Me.dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString
            End Select
        Catch ex As NullReferenceException
        Catch ex As Exception
            Dim strText As String = "Ausgeben Gross-Schrift"
            Dim strDetail() As String = {Me.Name, "subBigFontAnzeige", Err.Number, Err.Description, "Fehler beim Ausgeben der Gross-Schrift"}
            Call modDialoge.fctShowMessageError(strDetail, strText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes both labels for the record that is now current. The position label is updated
    ''' first, then the large-font label. Both methods already handle their own errors, and this
    ''' method also ignores every exception, so a failed refresh never reaches the caller.
    ''' </summary>
    Private Sub subRecordwechsel()
        Try
            Call Me.subPosAnzahlAnzeige()
            Call Me.subBigFontAnzeige()
        Catch enull As System.NullReferenceException
        Catch ex As Exception
        End Try
    End Sub
End Class
