' Builds the grids shown in the form's data panel: a fixed article grid bound to the "Artikel"
' table of dsDatenPool, and a per-FENBETO grid bound to the "FENBETOData" table of dsFENBETOData.
' Both builders follow the same order: dispose the old controls, create a new DataGridView, add
' its columns, put it into panDaten, bind it through a new BindingSource, restore layout and
' position, attach the event handlers, and finally call subRecordwechsel. The shared fields
' strDatenGruppe and intFENBETOIdent decide whether a call keeps the grid already shown. The
' FENBETO grid also refills the search combo boxes from its visible columns. Option Compare Text
' makes every "=" string comparison here case-insensitive, including the group check and the
' column-name matching.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub subOverviewFENBETO_SetSearchColumn()
        '------------------------------------------------------------------------------------------------------------------------
        ' setzen Suchfelder
        '------------------------------------------------------------------------------------------------------------------------
        ' Parameter
        '------------------------------------------------------------------------------------------------------------------------
        ' Rückgabewert
        '------------------------------------------------------------------------------------------------------------------------
        Dim dgTempColumn As DataGridViewColumn
        ' Index of the first space within a header's first four characters, or -1 when there is
        ' none.
        Dim intPosLeerX As Integer
        Dim strFehlermeldung() As String
        '
        Try
            '
            htSpaltennamen.Clear()
            ' Both the combo box and htSpaltennamen are emptied first, so a new grid never keeps
            ' search entries from the previous grid.
            cbSpaltenname.Items.Clear()
            cbSpaltenname.Sorted = True
            ' BeginUpdate and EndUpdate bracket the adds, so the box is not repainted for each
            ' item.
            cbSpaltenname.BeginUpdate()
            '
            cbSpaltenname.Items.Add(" -- Bitte auswählen -- ")
            '
            For Each dgTempColumn In dgvDaten.Columns
                ' Only visible columns become search fields, so hidden key columns and the hidden
                ' "Zusatz_" columns are never offered.
                If dgTempColumn.Visible = True Then
                    ' A header shorter than four characters is checked as a whole. A header
                    ' with no space in its first four characters gets the "► " prefix. For
                    ' example, "Artikel Nr." checks "Arti" and becomes "► Artikel Nr.".
                    intPosLeerX = dgTempColumn.HeaderText.Substring(0, Math.Min(4, dgTempColumn.HeaderText.Length)).IndexOf(" ")
                    If intPosLeerX = -1 Then
                        cbSpaltenname.Items.Add("► " & dgTempColumn.HeaderText)
                        ' The key is exactly the text shown in the combo box and the value is the
                        ' grid column Name. The selected text can therefore be mapped back to its
                        ' column, but only if both Add calls use the same text.
                        htSpaltennamen.Add("► " & dgTempColumn.HeaderText, dgTempColumn.Name)
                    Else
                        cbSpaltenname.Items.Add(dgTempColumn.HeaderText)
                        htSpaltennamen.Add(dgTempColumn.HeaderText, dgTempColumn.Name)
                    End If
                End If
            Next
            '
            cbSpaltenname.EndUpdate()
            ' Because the list is sorted, index 0 is whichever entry sorts first.
            cbSpaltenname.SelectedIndex = 0
            '
            With cbOption
                ' The match options follow the same pattern as the column list: cleared, sorted,
                ' filled inside BeginUpdate/EndUpdate, then the first entry selected.
                .Items.Clear()
                .Sorted = True
                .BeginUpdate()
                .Items.Add(" -- Bitte auswählen -- ")
                .Items.Add("ist identisch mit")
                .Items.Add("enthält")
                .Items.Add("endet mit")
                .Items.Add("beginnt mit")
                .EndUpdate()
                .SelectedIndex = 0
            End With
            '
        Catch ex As Exception
            Dim strProzedur As String = "Filter Felder erzeugen"
            ' The array has five slots, 0 to 4: form name, procedure name, error number, error
            ' description and user text. fctShowMessageError receives it together with the title
            ' in strProzedur.
            ReDim strFehlermeldung(4)
            '
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subOverview_SetSearchColumn"
            ' Inside a Catch, Visual Basic fills Err from the caught exception, so Err.Number and
            ' Err.Description describe ex.
            strFehlermeldung(2) = CStr(Err.Number)
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Setzen der Filterfelder"
            '
            Call fctShowMessageError(strFehlermeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            '
        End Try
    End Sub
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub subOverviewArtikel()
        '------------------------------------------------------------------------------------------------------------------------
        ' zeigt die Artikel in einem DGV an
        '------------------------------------------------------------------------------------------------------------------------
        ' Parameter
        '------------------------------------------------------------------------------------------------------------------------
        ' Rückgabewert
        '------------------------------------------------------------------------------------------------------------------------
        Dim dgvtbxSpalte1 As DataGridViewTextBoxColumn
        Dim dgvtbxSpalte2 As DataGridViewTextBoxColumn
        Dim dgvtbxArtikelIdent As DataGridViewTextBoxColumn
        Dim dgvtbxArtikelNr As DataGridViewTextBoxColumn
        Dim dgvtbxSerienbezeichnung As DataGridViewTextBoxColumn
        Dim dgvtbxSoundexID As DataGridViewTextBoxColumn
        Dim dgvtbxDelFlag As DataGridViewTextBoxColumn
        Dim dgvtbxMatchcode As DataGridViewTextBoxColumn
        ' Row index to select at the end; it stays 0 unless the remembered article is found.
        Dim intRefresh As Integer
        Dim intSpalte As Integer
        ' Holds the saved layout entries and their parts, read from the
        ' "frmDataCenter_Artikel_DGV_SI" setting.
        Dim strSpalteBreite() As String
        Dim strSpalte As String
        Dim strSpalteTeile() As String
        '
        Try
            '
            If strDatenGruppe = "Artikel" Then
                ' Option Compare Text makes this check case-insensitive. A shown article grid is
                ' kept together with its position. subOverviewFENBETO_Show sets strDatenGruppe to
                ' "FENBETO", so returning from there rebuilds the grid.
                Exit Sub
            End If
            ' Runs only when another group, or none, was shown, so the previous grid and its
            ' handlers are disposed before dgvDaten is replaced.
            subDisposeControls(True)
            ' This is set before the grid is built. The Catch clears it again, so after an
            ' exception in this Try the next call rebuilds the grid.
            strDatenGruppe = "Artikel"
            ' Each call builds a fresh grid that is read-only, allows one selected row at a time,
            ' and fills panDaten.
            dgvDaten = New DataGridView
            With dgvDaten
                .AllowDrop = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = False
                .ContextMenuStrip = cmstDataCenter
                .Location = New Point(0, 0)
                .MultiSelect = False
                .Name = "dgvDaten"
                .ReadOnly = True
                .Dock = DockStyle.Fill
                .RowHeadersVisible = False
            End With
            '
            dgvtbxArtikelIdent = New DataGridViewTextBoxColumn
            ' ArtikelIdent is hidden but stays at column index 0, because bsDaten.Find below looks
            ' rows up by this key.
            With dgvtbxArtikelIdent
                .DataPropertyName = "ArtikelIdent"
                .HeaderText = "ArtikelIdent"
                .Name = "ArtikelIdent"
                .ReadOnly = True
                .Visible = False
            End With
            dgvtbxArtikelNr = New DataGridViewTextBoxColumn
            With dgvtbxArtikelNr
                .DataPropertyName = "Artikelnummer"
                .HeaderText = "Artikel Nr."
                .MinimumWidth = 50
                .Name = "Artikelnummer"
                .ReadOnly = True
                .Width = 213
            End With
            dgvtbxSpalte1 = New DataGridViewTextBoxColumn
            With dgvtbxSpalte1
                .DataPropertyName = "Artikelbezeichnung1"
                .HeaderText = "Artikelbezeichnung 1"
                .MinimumWidth = 100
                .Name = "Artikelbezeichnung1"
                .ReadOnly = True
                .Width = 213
            End With
            dgvtbxSpalte2 = New DataGridViewTextBoxColumn
            With dgvtbxSpalte2
                .DataPropertyName = "Artikelbezeichnung2"
                .HeaderText = "Artikelbezeichnung 2"
                .MinimumWidth = 100
                .Name = "Artikelbezeichnung2"
                .ReadOnly = True
                .Width = 212
            End With
            ' Matchcode sets no Width or MinimumWidth, so it starts at the grid's default column
            ' width.
            dgvtbxMatchcode = New DataGridViewTextBoxColumn
            With dgvtbxMatchcode
                .DataPropertyName = "Matchcode"
                .HeaderText = "Match-Code"
                .Name = "Matchcode"
                .ReadOnly = True
            End With
            dgvtbxSerienbezeichnung = New DataGridViewTextBoxColumn
            With dgvtbxSerienbezeichnung
                .DataPropertyName = "Serienbezeichnung"
                .HeaderText = "Serienbezeichnung"
                .MinimumWidth = 30
                .Name = "Serienbezeichnung"
                .ReadOnly = True
                .Width = 213
            End With
            dgvtbxSoundexID = New DataGridViewTextBoxColumn
            With dgvtbxSoundexID
                .DataPropertyName = "SoundexID"
                .HeaderText = "SoundexID"
                .Name = "SoundexID"
                .ReadOnly = True
                .Visible = False
            End With
            dgvtbxDelFlag = New DataGridViewTextBoxColumn
            With dgvtbxDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .ReadOnly = True
                .Visible = False
            End With
            ' The AddRange order sets the initial index and display order: ArtikelIdent is 0,
            ' Artikelnummer 1, and so on up to DelFlag at 7. The hidden columns stay in the
            ' collection so their values are still bound.
            dgvDaten.Columns.AddRange(New DataGridViewColumn() {dgvtbxArtikelIdent, dgvtbxArtikelNr, dgvtbxSpalte1, dgvtbxSpalte2, dgvtbxMatchcode, dgvtbxSerienbezeichnung, dgvtbxSoundexID, dgvtbxDelFlag})
            '
            Call subOverview_SetUnknownColumns(dsDatenPool, "Artikel")
            '
            panDaten.Controls.Add(dgvDaten)
            ' The style is applied after the grid is inside panDaten, so the call reaches the new
            ' grid as well.
            Call subControlStyle(panDaten, True, False)
            '
            bsDaten = New BindingSource
            ' The DataMember matches the table name passed to subOverview_SetUnknownColumns, so
            ' every field of the table already has a grid column with that DataPropertyName when
            ' binding happens.
            With bsDaten
                .DataSource = dsDatenPool
                .DataMember = "Artikel"
            End With
            '
            dgvDaten.DataSource = bsDaten
            subSpaltentypen(dgvDaten)
            dgvDaten.Focus()
            '
            If fctReadString("frmDataCenter_Artikel_DGV_SI", "A"c, Nothing).Length > 0 Then
                ' The setting is a list of "Name:DisplayIndex:Width" entries separated by ";". For
                ' example, "Artikelnummer:2:150;Matchcode:1:80" moves Artikelnummer to display
                ' position 2 with width 150, and Matchcode to position 1 with width 80.
                strSpalteBreite = fctReadString("frmDataCenter_Artikel_DGV_SI", "A"c, Nothing).Split(";")
                For Each strSpalte In strSpalteBreite
                    strSpalteTeile = strSpalte.Split(":")
                    ' Columns are found by Name, so a saved name that no longer exists in the grid
                    ' gives Nothing here, and the With block then fails into the Catch.
                    With dgvDaten.Columns(strSpalteTeile(0))
                        ' The text parts are converted to Integer implicitly for DisplayIndex and
                        ' Width.
                        .DisplayIndex = strSpalteTeile(1)
                        ' A saved width is applied only to columns that are not auto-sized,
                        ' because the grid computes the width of auto-sized columns itself.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet Or .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = strSpalteTeile(2)
                        End If
                    End With
                Next
            End If
            '
            AddHandler dgvDaten.SelectionChanged, AddressOf subRecordwechsel
            AddHandler dgvDaten.ColumnWidthChanged, AddressOf subSpaltendaten
            AddHandler dgvDaten.ColumnDisplayIndexChanged, AddressOf subSpaltendaten
            AddHandler dgvDaten.CellDoubleClick, AddressOf dgvDaten_CellDoubleClick
            AddHandler dgvDaten.KeyDown, AddressOf dgvDaten_KeyDown
            AddHandler dgvDaten.CellMouseDown, AddressOf dgvDaten_CellMouseDown
            '
            intRefresh = 0
            '
            If fctReadInt32("frmDataCenter_Artikel_LetzteIdent", "A"c, Nothing) > 0 And fctReadInt32("frmDataCenter_SpringenLetzteIdent", "A"c, Nothing) Then
                ' Find returns the row index of the first row whose ArtikelIdent equals the
                ' remembered ident, or -1 when there is none.
                intRefresh = bsDaten.Find("ArtikelIdent", fctReadInt32("frmDataCenter_Artikel_LetzteIdent", "A"c, Nothing))
                ' A miss (-1) and a hit on row 0 both end at 0, so either way the first row is
                ' selected.
                If intRefresh > 0 Then
                    bsDaten.Position = intRefresh
                Else
                    intRefresh = 0
                End If
            End If
            '
            dgvDaten.Columns(fctReadInt32("frmDataCenter_Artikel_AktiveSpalte", "A"c, Nothing)).HeaderCell.Style.BackColor = Color.LightSteelBlue
            ' CurrentCell cannot be set on a hidden column such as ArtikelIdent at index 0, so the
            ' first visible column is used then, and an empty table gets no current cell. Setting
            ' it also raises the SelectionChanged handler attached above.
            intSpalte = fctReadInt32("frmDataCenter_Artikel_AktiveSpalte", "A"c, Nothing)
            If Not dgvDaten.Columns(intSpalte).Visible Then
                intSpalte = dgvDaten.Columns.GetFirstColumn(DataGridViewElementStates.Visible).Index
            End If
            If dgvDaten.Rows.Count > 0 Then
                ' Selects the cell in row intRefresh and column intSpalte, which moves bsDaten to
                ' that row as well.
                dgvDaten.CurrentCell = dgvDaten(intSpalte, intRefresh)
            End If
            ' Called explicitly so the dependent display also updates when the table is empty and
            ' no SelectionChanged event was raised.
            Call subRecordwechsel()
            '
        Catch ex As Exception
            Dim strProzedur As String = "Erzeugen Übersicht Artikel"
            Dim strFehlermeldung(4) As String
            '
            strDatenGruppe = ""
            ' The full exception text is shown first, and the formatted error dialog follows as a
            ' second message.
            MessageBox.Show(ex.ToString)
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subOverviewArtikel"
            strFehlermeldung(2) = CStr(Err.Number)
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Anzeigen der Artikeldaten"
            Call fctShowMessageError(strFehlermeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            '
        End Try
    End Sub
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub subOverview_SetUnknownColumns(dsDataset As DataSet, strTabelle As String)
        '------------------------------------------------------------------------------------------------------------------------
        'die unbekannten Spalten setzen
        '------------------------------------------------------------------------------------------------------------------------
        ' Parameter
        '------------------------------------------------------------------------------------------------------------------------
        ' Rückgabewert
        '------------------------------------------------------------------------------------------------------------------------
        Dim dgcTemp As DataGridViewTextBoxColumn
        ' Used per table column: dtcTabellenspalte walks the table's columns, and dgvColumn walks
        ' the grid's columns.
        Dim dtcTabellenspalte As DataColumn
        Dim dgvColumn As DataGridViewColumn
        Dim strSpalte As String
        Dim bolFound As Boolean
        '
        'Nullsetzen bolFound
        'Prüfen für jede Tabellenspalte, ob im Datagrid vorhanden
        '  -Ja->Setzen bolFound
        '  -Nein->Spalte hinzufügen invisible
        '----------------------------------------------------------------
        '
        Try
            '
            strSpalte = Nothing
            '
            For Each dtcTabellenspalte In dsDataset.Tables.Item(strTabelle).Columns

                ' When the DataSet has no table of that name, Tables.Item returns Nothing, and the
                ' For Each above fails into the Catch before reaching this line.
                strSpalte = dtcTabellenspalte.ColumnName
                '
                '-prüfen für jede Tabellenspalte, ob im Datagrid vorhanden
                '----------------------------------------------------------------
                '
                bolFound = False

                ' The match is made against the grid column Name, not against DataPropertyName,
                ' and under Option Compare Text it ignores case. The article grid gives each
                ' column the same Name and DataPropertyName.
                For Each dgvColumn In dgvDaten.Columns
                    '
                    '-Ja->Setzen bolFound
                    '----------------------------------------------------------------
                    '
                    If dgvColumn.Name = strSpalte Then
                        bolFound = True
                        ' Leaves the inner loop at the first match; the label below is reached in
                        ' both cases.
                        GoTo boxNext
                    End If

                Next
                '
                '-Nein->Spalte hinzufügen invisible
                '----------------------------------------------------------------
boxNext:
                '
                If bolFound = False Then
                    '
                    dgcTemp = New DataGridViewTextBoxColumn
                    '
                    With dgcTemp
                        ' Example: a table column "Preis" with no grid column named "Preis" gets a
                        ' hidden column "Zusatz_Preis" bound to "Preis".
                        .DataPropertyName = strSpalte
                        .HeaderText = strSpalte
                        ' The added column keeps the table column as DataPropertyName, so its
                        ' value is bound. It stays hidden, so subOverviewFENBETO_SetSearchColumn never
                        ' offers it.
                        .Name = "Zusatz_" & strSpalte
                        .ReadOnly = True
                        ' Columns added here are appended after all existing columns, so the
                        ' indexes of the predefined columns do not change.
                        .Visible = False
                    End With
                    '
                    dgvDaten.Columns.Add(dgcTemp)
                End If
            Next
            '
        Catch ex As Exception
            Dim strProzedur As String = "Unbekannte Spalten setzen"
            Dim strFehlermeldung(4) As String
            '
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subSetUnknownColumns"
            strFehlermeldung(2) = CStr(Err.Number)
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Setzen der unbekannten Spalten"
            Call fctShowMessageError(strFehlermeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            '
        End Try
    End Sub
    '
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub subOverviewFENBETO_Show(intFENBETO As Integer, intQuelle As Integer)
        '------------------------------------------------------------------------------------------------------------------------
        ' Ausgabe der Dokumente als Liste der FENBETO
        ' Kontrolle, ob die Tabellenstruktur der FENBETO im DGV anzuzeigen ist (intFENBETOIdent)
        '------------------------------------------------------------------------------------------------------------------------
        ' 20111124	Erweiterung Filter
        ' 20111205	BUG Filter Suchoptionen
        '------------------------------------------------------------------------------------------------------------------------
        ' Parameter
        '   intFENBETO      - intFENBETOIdent der FENBETO
        '------------------------------------------------------------------------------------------------------------------------
        ' Rückgabewert
        '------------------------------------------------------------------------------------------------------------------------
        Dim strFehlermeldung() As String
        '
        Try
            '
            strDatenGruppe = "FENBETO"
            ' strDatenGruppe is set before this check, so the early exit in subOverviewArtikel is
            ' reset even when this grid is kept. Only intFENBETO is compared: a call with the same FENBETO
            ' but another intQuelle keeps the existing grid, filter and position.
            If intFENBETOIdent = intFENBETO Then
                '
                'die FENBETO ist als DGV vorhanden
                '----------------------------------------------------------------
                '
                Exit Sub
                '
            End If
            '
            'die FENBETO ist noch nicht im DGV, also neu erzeugen
            '----------------------------------------------------------------
            'die Dispose habe ich nur bei einem neuen DGV ausgelöst, da die DGV's im PropertieBindingSource gehalten werden müssen
            '
            Call subDisposeControls(True)
            '
            intFENBETOIdent = intFENBETO
            '
            dgvDaten = New DataGridView
            ' Same grid settings as the article grid, apart from the context menu.
            With dgvDaten
                .AllowDrop = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = False
                ' The FENBETO grid uses cmstDataCenterFENBETO, while the article grid uses cmstDataCenter.
                .ContextMenuStrip = cmstDataCenterFENBETO
                .Location = New Point(0, 0)
                .MultiSelect = False
                .Name = "dgvDaten"
                .ReadOnly = True
                .Dock = DockStyle.Fill
                .RowHeadersVisible = False
            End With
            '
            subOverviewFENBETO_MakeDGVDynamic(intFENBETO, intQuelle)
            ' The dynamic columns must exist before subOverviewFENBETO_SetSearchColumn reads
            ' dgvDaten.Columns, and all of this runs before the grid is bound to bsDaten.
            subOverviewFENBETO_ReadData()
            Call subOverviewFENBETO_SetSearchColumn()
            ' The grid is added to the panel after its columns and search fields are prepared, and
            ' before it is bound.
            panDaten.Controls.Add(dgvDaten)
            Call subControlStyle(panDaten, True, False)
            '
            bsDaten = New BindingSource
            With bsDaten
                ' Unlike the article grid, no hidden extra columns are added for unknown table
                ' fields here; the columns come only from subOverviewFENBETO_MakeDGVDynamic.
                .DataSource = dsFENBETOData
                .DataMember = "FENBETOData"
            End With
            '
            dgvDaten.DataSource = bsDaten
            ' Column types are adjusted after binding, as in the article grid; column properties
            ' for "FENBETO" are then applied on top.
            subSpaltentypen(dgvDaten)
            dgvDaten.Focus()
            '
            Call subOverview_SetSpaltenEigenschaften("FENBETO")
            ' The flag is cleared only after the grid is bound and its column properties are set,
            ' and before the handlers are attached.
            bolStoppFENBETO = False
            AddHandler dgvDaten.SelectionChanged, AddressOf subRecordwechsel
            ' This grid saves its column data when it loses focus, instead of on every width or
            ' order change as the article grid does.
            AddHandler dgvDaten.LostFocus, AddressOf subSpaltendatenFENBETO
            AddHandler dgvDaten.CellDoubleClick, AddressOf dgvDaten_CellDoubleClick
            AddHandler dgvDaten.KeyDown, AddressOf dgvDaten_KeyDown
            AddHandler dgvDaten.CellMouseDown, AddressOf dgvDaten_CellMouseDown
            ' The filter is reset for the new grid before the last view of group "FENBETO" is
            ' restored.
            Call subFilterReset()
            Call subOverview_LastView(strDatenGruppe)
            ' Called explicitly, as in the article grid, so the dependent display matches the
            ' restored position even if no SelectionChanged fired.
            Call subRecordwechsel()
            '
        Catch ex As Exception
            ' Unlike the article Catch, this one leaves intFENBETOIdent set to the new value, so a
            ' later call with the same intFENBETO takes the early exit.
            Dim strProzedur As String = "Erzeugen Übersicht FENBETO"
            ReDim strFehlermeldung(4)
            '
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subOverviewFENBETO_Show"
            strFehlermeldung(2) = CStr(Err.Number)
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Anzeigen der FENBETO"
            Call fctShowMessageError(strFehlermeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            '
        End Try
    End Sub
End Class
