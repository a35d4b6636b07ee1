' Shows a local report of the stock rows returned by the stored procedure usp_RepLagerMulti and
' lets the user narrow it down by ticked articles, lookup combo boxes, free-text fields and a lock
' option. On load, subDBZugriff fills the Daten table and hands it to the report through bsLager.
' The article grid is bound to dsDatenPool, the combo boxes to dsCrossRefArtikel, and the saved
' window and column layout is applied. btnNeueWahl runs fctCreateFilter, which sets bsLager.Filter
' and returns a readable description; subReportErzeugen then rebuilds the report over the filtered
' binding with that description as a parameter. Option Compare Text makes the = and Select Case
' string comparisons in this class case-insensitive.
Option Compare Text

Imports System.Text
Imports Microsoft.Reporting.WinForms

Public Class repLagerMulti
    Private da As SqlClient.SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlClient.SqlCommand
    Private bsLager As BindingSource
    Private bsArtikel As BindingSource
    Private con As SqlClient.SqlConnection
    Private dt As DataTable
    Private rds As ReportDataSource
    ''' <summary>
    ''' Row count returned by da.Fill in subDBZugriff.
    ''' </summary>
    Private intAnzahl As Integer
    Private SelectionBasis As String = ""

    Private _REPArtikelIdent As Integer
    Public Property REPArtikelIdent As Integer
        Get
            Return _REPArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _REPArtikelIdent = value
        End Set
    End Property

    Private bolSizeReset As Boolean = False ' sollen die Sizeeinstellungen zurück gesetzt werden??
    Private Start As Integer = 0

    ''' <summary>
    ''' Builds the form in a fixed order: data pool, then report data, then grid binding, lookup
    ''' combo boxes, saved layout and finally the visibility of the optional text fields. Any
    ''' exception stops the rest of the sequence and is shown as a plain message box.
    ''' </summary>
    Private Sub RepLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Runs before the bindings below, which read the Artikel table of dsDatenPool and
            ' several tables of dsCrossRefArtikel, so these must be available when the later lines
            ' run.
            MakeDatenPool(False)
            ' Datenbankzugriff
            subDBZugriff()
            ' This binding feeds only the direct-choice grid; the report uses the separate bsLager
            ' created in subDBZugriff, so filtering one never affects the other.
            bsArtikel = New BindingSource
            bsArtikel.DataSource = dsDatenPool
            bsArtikel.DataMember = "Artikel"
            With dgvDW
                .DataSource = bsArtikel
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            End With
            ' Direktwahl - nur Artikel mit einem positiven Identwerten 
            bsArtikel.Filter = "ArtikelIdent > 0"

            ' WrapMode True on the long text columns, together with the
            ' DisplayedCellsExceptHeaders row sizing set above, lets rows grow in height to show
            ' wrapped descriptions; TopLeft keeps short columns aligned with the first text line.
            ArtikelNummer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            MatchCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            ArtikelBezeichnung1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ArtikelBezeichnung1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            ArtikelBezeichnung2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ArtikelBezeichnung2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            SerienBezeichnung.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            MerkmalText.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            MerkmalText.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            ' Status and AW are reached by name through dgvDW.Columns rather than through designer
            ' fields; the Status column is later drawn as an icon by dgvDW_CellPainting.
            dgvDW.Columns("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            dgvDW.Columns("AW").HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter

            ' Artikelstatus
            With cbStatus
                .BeginUpdate()
                .DisplayMember = "Artikelstatus"
                .ValueMember = "ArtikelstatusIdent"
                .DataSource = dsCrossRefArtikel.Tables("Artikelstatus")
                .EndUpdate()
            End With
            ' fctCreateFilter only adds a condition when SelectedIndex > 0, so forcing index 0
            ' here, when binding left nothing selected, makes the first entry of each lookup table
            ' mean "no restriction".
            If cbStatus.SelectedIndex = -1 Then
                cbStatus.SelectedIndex = 0
            End If
            ' Warengruppen
            With cbWG
                .BeginUpdate()
                .DisplayMember = "WarenGruppe"
                .ValueMember = "WarenGruppenIdent"
                .DataSource = dsCrossRefArtikel.Tables("Warengruppen")
                .EndUpdate()
            End With
            If cbWG.SelectedIndex = -1 Then
                cbWG.SelectedIndex = 0
            End If
            ' FENBETO
            With cbFENBETO
                .BeginUpdate()
                .DisplayMember = "Bezeichnung"
                .ValueMember = "FENBETOIdent"
                .DataSource = dsCrossRefArtikel.Tables("FENBETOArtikel")
                .EndUpdate()
            End With
            If cbFENBETO.SelectedIndex = -1 Then
                cbFENBETO.SelectedIndex = 0
            End If
            ' Lager-ME
            Dim meView As DataView = New DataView(dsCrossRefArtikel.Tables("MeLager"))
            With cbLagerME
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = meView
                .EndUpdate()
            End With
            If cbLagerME.SelectedIndex = -1 Then
                cbLagerME.SelectedIndex = 0
            End If

            ' Settings
            Call subLesenSettings()

            subControlStyle(Me, False, False)

            ' Die Textboxen für Qualitäten und Lagerpositionen können nun gemäß der Einstellungen angezeigt werden
            lblQualID1.Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
            ' The same settings flags decide in fctCreateFilter whether a typed value becomes a
            ' condition, and in subReportErzeugen they are passed to the report as the ...Aktiv
            ' parameters.
            txbQualID1.Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
            lblQualID2.Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)
            txbQualID2.Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)
            lblLID1.Visible = subReadBoolean("StrgLagerLID1Aktiv", "S", Nothing)
            txbLID1.Visible = subReadBoolean("StrgLagerLID1Aktiv", "S", Nothing)
            lblLID2.Visible = subReadBoolean("StrgLagerLID2Aktiv", "S", Nothing)
            txbLID2.Visible = subReadBoolean("StrgLagerLID2Aktiv", "S", Nothing)
            lblLID3.Visible = subReadBoolean("StrgLagerLID3Aktiv", "S", Nothing)
            txbLID3.Visible = subReadBoolean("StrgLagerLID3Aktiv", "S", Nothing)
            lblLID4.Visible = subReadBoolean("StrgLagerLID4Aktiv", "S", Nothing)
            txbLID4.Visible = subReadBoolean("StrgLagerLID4Aktiv", "S", Nothing)
            lblLID5.Visible = subReadBoolean("StrgLagerLID5Aktiv", "S", Nothing)
            txbLID5.Visible = subReadBoolean("StrgLagerLID5Aktiv", "S", Nothing)

            ' Reached only when every earlier step of the load succeeded; otherwise no handler is
            ' attached and the Status column keeps its default text painting.
            AddHandler dgvDW.CellPainting, AddressOf dgvDW_CellPainting
            Start = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ReportViewer1.RefreshReport()
        ReportViewer1.RefreshReport()
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub RepShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' CheckedChanged does not fire for the initial unchecked state, so the start state for
        ' direct choice is set here. It matches the Else branch of chbDW_CheckedChanged.
        If chbDW.Checked = False Then
            dgvDW.Enabled = False
            txbSuchbegriff.Enabled = False
            btnReset.Enabled = False
            scDW__Klasse.Panel2Collapsed = False
            btnOK.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Replaces the text of the Status cells with a coloured icon chosen from the status text and
    ''' sets a matching tooltip. Header cells (row or column index below 0) keep default painting.
    ''' </summary>
    Private Sub dgvDW_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)

        Dim img As Image
        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            If dgvDW.Columns(e.ColumnIndex).Name = "Status" Then
                ' The selection flag lets the background be painted in the selection colour, so
                ' the icon sits on a highlighted cell when the row is selected.
                Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected
                e.PaintBackground(e.CellBounds, selected)

                Dim sValue As String = e.Value.ToString
                ' Because of Option Compare Text, "aktiv" or "GESPERRT" also match their cases. A
                ' DBNull value turns into an empty string and lands in Case Else, getting the blue
                ' icon and the tooltip "Andere".
                Select Case sValue
                    Case Is = "Aktiv"
                        img = My.Resources.Button34_16_Green1
                        dgvDW.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case Is = "Temporär gesperrt"
                        img = My.Resources.Button34_16_Yellow
                        dgvDW.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case Is = "Gesperrt"
                        img = My.Resources.Button34_16_Red
                        dgvDW.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case Else
                        img = My.Resources.Button34_16_Blue
                        dgvDW.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
                End Select

                subZeichnenImage(e, img) ' Image

                ' Marking the event handled stops the grid from drawing the cell's text over the
                ' background and icon just painted.
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the image horizontally centred and 2 pixels below the top edge of the cell. Example:
    ''' cell X 100, width 40, image 16 wide gives 100 + 20 - 8 = 112 as the left edge. No scaling is
    ''' applied, so an image taller than the cell is clipped.
    ''' </summary>
    Public Sub subZeichnenImage(ByVal e As DataGridViewCellPaintingEventArgs, _
                                ByVal Image As System.Drawing.Image)

        e.Graphics.DrawImage(Image, New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - Image.Width / 2), _
                                                  e.CellBounds.Y + 2, _
                                                  Image.Width, _
                                                  Image.Height))
    End Sub
    ''' <summary>
    ''' Loads the report data with the stored procedure usp_RepLagerMulti into the table Daten and
    ''' then builds the first, unfiltered report. Fill opens and closes the connection itself, so
    ''' the connection is never left open here. Errors go to fctShowMessageError and leave bsLager
    ''' unset.
    ''' </summary>
    Public Sub subDBZugriff()

        Try
            Dim strConn As String = strConnectionString
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConn

            ds = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_RepLagerMulti"

            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey also takes primary-key information from the result, so the Daten table
            ' gets a key that the later EnforceConstraints = True checks.
            da.MissingSchemaAction = System.Data.MissingSchemaAction.AddWithKey

            ' Constraints are switched off while filling and back on afterwards. Re-enabling
            ' throws a ConstraintException if the returned rows break the key, which ends up in
            ' the Catch below.
            ds.EnforceConstraints = False
            intAnzahl = da.Fill(ds, "Daten")
            ds.EnforceConstraints = True

            dt = ds.Tables("Daten")
            ' DATEN
            bsLager = New BindingSource
            bsLager.DataSource = ds
            bsLager.DataMember = "Daten"

            ' REPORT ERZEUGEN
            subReportErzeugen("Alle Lagerbestände")

        Catch ex As Exception
            Dim exCaption As String = "Datenbankzugriff"
            Dim exDetails() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(exDetails, exCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the local report each time it is called: a fresh data source over bsLager, the
    ''' embedded report definition and fifteen parameters, the last of which is the SelectionText
    ''' shown as the selection basis. Whatever filter bsLager holds at this moment decides which
    ''' rows appear.
    ''' </summary>
    Public Sub subReportErzeugen(ByVal SelectionText As String)
        Try
            rds = New ReportDataSource
            ' The name DataSet1 has to match the dataset name used inside the embedded report
            ' definition, or the report cannot find its data.
            rds.Name = "DataSet1"
            rds.Value = bsLager

            ' ReportParameter
            Dim rpLQualID1Name As New ReportParameter("rpQualID1Name", fctReadString("StrgLagerQualID1Name", "S", Nothing))
            ' CStr turns each Boolean setting into the text "True" or "False", the form in which
            ' it reaches the report parameter.
            Dim rpLQualID1Aktiv As New ReportParameter("rpQualID1Aktiv", CStr(subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)))
            Dim rpLQualID2Name As New ReportParameter("rpQualID2Name", fctReadString("StrgLagerQualID2Name", "S", Nothing))
            Dim rpLQualID2Aktiv As New ReportParameter("rpQualID2Aktiv", CStr(subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)))
            Dim rpLID1Name As New ReportParameter("rpLID1Name", fctReadString("StrgLagerLID1Name", "S", Nothing))
            Dim rpLID1Aktiv As New ReportParameter("rpLID1Aktiv", CStr(subReadBoolean("StrgLagerLID1Aktiv", "S", Nothing)))
            Dim rpLID2Name As New ReportParameter("rpLID2Name", fctReadString("StrgLagerLID2Name", "S", Nothing))
            Dim rpLID2Aktiv As New ReportParameter("rpLID2Aktiv", CStr(subReadBoolean("StrgLagerLID2Aktiv", "S", Nothing)))
            Dim rpLID3Name As New ReportParameter("rpLID3Name", fctReadString("StrgLagerLID3Name", "S", Nothing))
            Dim rpLID3Aktiv As New ReportParameter("rpLID3Aktiv", CStr(subReadBoolean("StrgLagerLID3Aktiv", "S", Nothing)))
            Dim rpLID4Name As New ReportParameter("rpLID4Name", fctReadString("StrgLagerLID4Name", "S", Nothing))
            Dim rpLID4Aktiv As New ReportParameter("rpLID4Aktiv", CStr(subReadBoolean("StrgLagerLID4Aktiv", "S", Nothing)))
            Dim rpLID5Name As New ReportParameter("rpLID5Name", fctReadString("StrgLagerLID5Name", "S", Nothing))
            Dim rpLID5Aktiv As New ReportParameter("rpLID5Aktiv", CStr(subReadBoolean("StrgLagerLID5Aktiv", "S", Nothing)))
            Dim rpSelectionBasis As New ReportParameter("rpSelectionBasis", SelectionText)

            ' Reset replaces the viewer's local report, so the data source added next does not
            ' pile up on top of the one from the previous call.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.DataSources.Add(rds)
            ReportViewer1.ProcessingMode = ProcessingMode.Local
            ' The report definition must be set before SetParameters, because the parameters are
            ' checked against the ones the definition declares.
            ReportViewer1.LocalReport.ReportEmbeddedResource = "ElroNix.repLagerMulti.rdlc"
            ' Parameter
            ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rpLQualID1Name, rpLQualID1Aktiv,
                                                                                                        rpLQualID2Name, rpLQualID2Aktiv,
                                                                                                        rpLID1Name, rpLID1Aktiv,
                                                                                                        rpLID2Name, rpLID2Aktiv,
                                                                                                        rpLID3Name, rpLID3Aktiv,
                                                                                                        rpLID4Name, rpLID4Aktiv,
                                                                                                        rpLID5Name, rpLID5Aktiv,
                                                                                                        rpSelectionBasis})

            ReportViewer1.RefreshReport()

        Catch ex As Exception
            Dim exCaption As String = "Report erzeugen"
            Dim exDetails() As String = {Me.Name, "subReportErzeugen", Err.Number, Err.Description, "Fehler beim Erstellen des Reportes"}
            fctShowMessageError(exDetails, exCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, which saves the window and grid layout.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    ' Settings
    Public Sub subLesenSettings()

        ' Restores window size, position, splitter positions and grid column order and widths from
        ' the "A" settings. An empty stored size skips everything. A failure writes a zero size
        ' and sets bolSizeReset, so closing will not overwrite that reset and the next load starts
        ' from the designer layout.
        Try
            ' die Einstellungen für das Frame werden gelesen
            If Not fctReadSize("repLagerMulti_Size", "A", Nothing).IsEmpty() Then
                ' The size is read twice, once for the empty check above and once to apply it.
                Size = fctReadSize("repLagerMulti_Size", "A", Nothing)
                Location = fctReadPoint("repLagerMulti_Location", "A", Nothing)
                ' A stored 0 means "not saved yet", so the designer's splitter distance is kept in
                ' that case.
                scDW__Klasse.SplitterDistance = If(Not fctReadInt32("repLagerMulti_scDW__Klasse_SD", "A", Nothing) = 0, fctReadInt32("repLagerMulti_scDW__Klasse_SD", "A", Nothing), scDW__Klasse.SplitterDistance)
                scKlasse__Qual.SplitterDistance = If(Not fctReadInt32("repLagerMulti_scKlasse__Qual_SD", "A", Nothing) = 0, fctReadInt32("repLagerMulti_scKlasse__Qual_SD", "A", Nothing), scKlasse__Qual.SplitterDistance)
                scQual__LPos.SplitterDistance = If(Not fctReadInt32("repLagerMulti_scQual__LPos_SD", "A", Nothing) = 0, fctReadInt32("repLagerMulti_scQual__LPos_SD", "A", Nothing), scQual__LPos.SplitterDistance)
                scLPos__Sperre.SplitterDistance = If(Not fctReadInt32("repLagerMulti_scLPos__Sperre_SD", "A", Nothing) = 0, fctReadInt32("repLagerMulti_scLPos__Sperre_SD", "A", Nothing), scLPos__Sperre.SplitterDistance)
                Dim strSI As String = Nothing
                strSI = fctReadString("repLagerMulti_dgvArtikel_SI", "A", Nothing)
                ' With no saved column string, the window and splitter values above stay applied
                ' and only the column layout is skipped.
                If strSI = "" Then Exit Sub
                ' The string has the format written by subSchreibenSettings,
                ' "Name:DisplayIndex:Width" entries separated by ";". Example:
                ' "ArtikelNummer:0:120;MatchCode:1:80" puts ArtikelNummer first at width 120 and
                ' MatchCode second at width 80.
                Dim strTemp() As String = strSI.Split(";")
                For Each Value As String In strTemp
                    Dim Element() As String = Value.Split(":")
                    With dgvDW.Columns(Element(0))
                        .DisplayIndex = CInt(Element(1))
                        ' DisplayedCells
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse _
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            ' The width is only restored for columns the grid does not size
                            ' itself; in the other AutoSizeMode values the grid computes the
                            ' width.
                            .Width = CInt(Element(2))
                        End If
                    End With
                Next
            End If

        Catch ex As Exception
            Dim exCaption As String = "Einstellungen"
            Dim exDetails() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(exDetails, exCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Einstellungen aufgrund eines Fehlers zurücksetzen
            subWriteSize("repLagerMulti_Size", New Size(0, 0), "A", Nothing)
            ' This flag is read only by subSchreibenSettings, which then skips writing so the zero
            ' size written above survives until the next load.
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current window size, position, the four splitter distances and a column string
    ''' for dgvDW to the "A" settings; subLesenSettings reads the same keys back. Does nothing after
    ''' a failed read in this session.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            ' die Einstellungen für das Frame sollen geschrieben werden
            If bolSizeReset Then Exit Sub
            subWriteSize("repLagerMulti_Size", Size, "A", Nothing)
            subWritePoint("repLagerMulti_Location", Location, "A", Nothing)
            subWriteInt32("repLagerMulti_scDW__Klasse_SD", scDW__Klasse.SplitterDistance, "A", Nothing)
            subWriteInt32("repLagerMulti_scKlasse__Qual_SD", scKlasse__Qual.SplitterDistance, "A", Nothing)
            subWriteInt32("repLagerMulti_scQual__LPos_SD", scQual__LPos.SplitterDistance, "A", Nothing)
            subWriteInt32("repLagerMulti_scLPos__Sperre_SD", scLPos__Sperre.SplitterDistance, "A", Nothing)
            Dim SB As New StringBuilder(2000)
            Dim i As Integer = 0
            ' ShowIndx
            For Each col As DataGridViewColumn In dgvDW.Columns
                ' The counter puts the ";" separator between entries only, so the string never
                ' starts with ";" and the reader does not meet an empty entry.
                i += 1
                If i <> 1 Then SB.Append(";")
                ' Each column contributes "Name:DisplayIndex:Width", the three fields the reader
                ' splits on ":".
                SB.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next
            subWriteString("repLagerMulti_dgvArtikel_SI", SB.ToString, "A", Nothing)
        Catch ex As Exception
            Dim exCaption As String = "Einstellungen"
            Dim exDetails() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(exDetails, exCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the layout on every close, including one started by btnOK.
    ''' </summary>
    Private Sub RepFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' Switches direct choice on or off. When on, the grid, search box and reset button become
    ''' usable, and the second splitter panel collapses unless combined selection is also wanted.
    ''' When off, the same controls are disabled and the panel is shown again.
    ''' </summary>
    Private Sub chbDW_CheckedChanged(sender As Object, e As EventArgs) Handles chbDW.CheckedChanged
        If chbDW.Checked = True Then
            dgvDW.Enabled = True
            txbSuchbegriff.Enabled = True
            btnReset.Enabled = True
            ' With combined selection on, ticked articles and the criteria in the second panel are
            ' used together, so that panel must stay visible.
            If chbKombiSelect.Checked = False Then
                scDW__Klasse.Panel2Collapsed = True
            End If
        Else
            dgvDW.Enabled = False
            txbSuchbegriff.Enabled = False
            btnReset.Enabled = False
            scDW__Klasse.Panel2Collapsed = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the second panel of scDW__Klasse directly from chbKombiSelect, whatever the
    ''' direct-choice state is at that moment.
    ''' </summary>
    Private Sub chbKombiSelect_CheckedChanged(sender As Object, e As EventArgs) Handles chbKombiSelect.CheckedChanged
        If chbKombiSelect.Checked = False Then
            scDW__Klasse.Panel2Collapsed = True
        Else
            scDW__Klasse.Panel2Collapsed = False
        End If
    End Sub

    ''' <summary>
    ''' fctCreateFilter has to run first: it sets bsLager.Filter and returns the text that
    ''' subReportErzeugen hands to the report.
    ''' </summary>
    Private Sub btnNeueWahl_Click(sender As Object, e As EventArgs) Handles btnNeueWahl.Click
        ' Report erzeugen
        subReportErzeugen(fctCreateFilter())
    End Sub

    ''' <summary>
    ''' Builds a filter expression for bsLager from all selection controls and a matching
    ''' description, and applies the filter itself. Each active criterion gives an expression part
    ''' joined with " And " and a text part joined with " und ", in a fixed order. Example: status
    ''' index 2 with value 3 and text "Gesperrt", everything else neutral, gives the filter
    ''' "(ArtikelstatusIdent = '3')" and the text "(Status = Gesperrt)". With no criterion, the
    ''' filter is cleared and "Alle Lagerbestände" is returned.
    ''' </summary>
    Public Function fctCreateFilter() As String
        Dim strFilter As String = Nothing
        Dim strSelectionText As String = Nothing
        Dim strTempLBezId As String = ""
        Dim strTempLPosID As String = ""

        Try
            Dim strDW As String = Nothing
            Dim strDWSelectionText As String = Nothing
            Dim Count As Integer = 0 ' Anzahl der Artikelnummern im String

            If chbDW.Checked = True Then
                ' Dgv-lesen
                For Each MyRow As DataGridViewRow In dgvDW.Rows
                    ' A row counts as ticked when its AW value is neither DBNull nor False.
                    ' dgvDW.Rows holds only the rows passing the current bsArtikel filter, so a
                    ' ticked article hidden by the search text is not included.
                    If IsDBNull(MyRow.Cells("AW").Value) = True Then
                    ElseIf MyRow.Cells("AW").Value = False Then
                    Else
                        Count += 1
                        If Count = 1 Then
                            ' Single quotes inside an article number are doubled, as the filter
                            ' expression syntax requires inside a quoted literal. Example: ticked
                            ' rows A1 and O'B give "ArtikelNummer IN ('A1', 'O''B')".
                            strDW &= "ArtikelNummer IN ('" & MyRow.Cells("ArtikelNummer").Value.ToString.Replace("'", "''") & "'"
                        Else
                            strDW &= ", '" & MyRow.Cells("ArtikelNummer").Value.ToString.Replace("'", "''") & "'"
                        End If
                    End If
                Next
                ' With direct choice on but nothing ticked, strDW stays Nothing, so no article
                ' restriction and no text are added.
                If Count > 0 Then
                    strDW &= ")"
                    strDWSelectionText = "(Gekennzeichnete Artikelnummern)"
                End If
            End If

            Dim strStatus As String = Nothing
            Dim strStatusText As String = Nothing
            ' Index 0 of each combo box is treated as "no restriction", matching the default
            ' chosen in RepLoad.
            If cbStatus.SelectedIndex > 0 Then
                strStatus = "(ArtikelstatusIdent = '" & cbStatus.SelectedValue & "')"
                strStatusText = "(Status = " & cbStatus.Text.TrimEnd & ")"
            End If
            Dim strWG As String = Nothing
            Dim strWGText As String = Nothing
            If cbWG.SelectedIndex > 0 Then
                strWG = "(WarenGruppenIdent = '" & cbWG.SelectedValue & "')"
                strWGText = "(Warengruppe = " & cbWG.Text.TrimEnd & ")"
            End If
            Dim strFENBETO As String = Nothing
            Dim strFENBETOText As String = Nothing
            If cbFENBETO.SelectedIndex > 0 Then
                strFENBETO = "(FENBETOIdent = '" & cbFENBETO.SelectedValue & "')"
                strFENBETOText = "(FENBETO = " & cbFENBETO.Text.TrimEnd & ")"
            End If
            Dim strLME As String = Nothing
            Dim strLMEText As String = Nothing
            If cbLagerME.SelectedIndex > 0 Then
                strLME = "(LagerMeIdent = '" & cbLagerME.SelectedValue & "')"
                strLMEText = "(Lager-ME = " & cbLagerME.Text.TrimEnd & ")"
            End If

            Dim strQID1 As String = Nothing
            Dim strQID1Text As String = Nothing
            ' An empty text box adds no condition. Any other text adds a condition whose kind
            ' depends on the trimmed text and on the field's settings flag.
            If txbQualID1.Text.Length > 0 Then
                ' Both operands of the non-short-circuit And are evaluated. A text of only spaces,
                ' or a field whose flag is off, falls to the Else branch and filters for empty
                ' values. Example: "  " has length 2, but TrimEnd leaves length 0, giving
                ' "(QualID1 = ' ' Or QualID1 Is NULL)" with the text "... ist Leer".
                If txbQualID1.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing) Then
                    strQID1 = "(QualID1 = '" & txbQualID1.Text.Replace("'", "''") & "')"
                    strQID1Text = "(" & fctReadString("StrgLagerQualID1Name", "S", Nothing) & " = " & txbQualID1.Text.TrimEnd & ")"
                Else
                    ' The literal compares against a single space.
                    strQID1 = "(QualID1 = ' ' Or QualID1 Is NULL)"
                    strQID1Text = "(" & fctReadString("StrgLagerQualID1Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strQID2 As String = Nothing
            Dim strQID2Text As String = Nothing
            If txbQualID2.Text.Length > 0 Then
                If txbQualID2.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing) Then
                    strQID2 = "(QualID2 = '" & txbQualID2.Text.Replace("'", "''") & "')"
                    strQID2Text = "(" & fctReadString("StrgLagerQualID2Name", "S", Nothing) & " = " & txbQualID2.Text.TrimEnd & ")"
                Else
                    strQID2 = "(QualID2 = ' ' Or QualID2 Is NULL)"
                    strQID2Text = "(" & fctReadString("StrgLagerQualID2Name", "S", Nothing) & " ist Leer)"
                End If
            End If

            Dim strLID1 As String = Nothing
            Dim strLID1Text As String = Nothing
            If txbLID1.Text.Length > 0 Then
                If txbLID1.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerLID1Aktiv", "S", Nothing) Then
                    strLID1 = "(LID1 = '" & txbLID1.Text.Replace("'", "''") & "')"
                    strLID1Text = "(" & fctReadString("StrgLagerLID1Name", "S", Nothing) & " = " & txbLID1.Text.TrimEnd & ")"
                Else
                    strLID1 = "(LID1 = ' ' Or LID1 Is NULL)"
                    strLID1Text = "(" & fctReadString("StrgLagerLID1Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strLID2 As String = Nothing
            Dim strLID2Text As String = Nothing
            If txbLID2.Text.Length > 0 Then
                If txbLID2.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerLID2Aktiv", "S", Nothing) Then
                    strLID2 = "(LID2 = '" & txbLID2.Text.Replace("'", "''") & "')"
                    strLID2Text = "(" & fctReadString("StrgLagerLID2Name", "S", Nothing) & " = " & txbLID2.Text.TrimEnd & ")"
                Else
                    strLID2 = "(LID2 = ' ' Or LID2 Is NULL)"
                    strLID2Text = "(" & fctReadString("StrgLagerLID2Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strLID3 As String = Nothing
            Dim strLID3Text As String = Nothing
            If txbLID3.Text.Length > 0 Then
                If txbLID3.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerLID3Aktiv", "S", Nothing) Then
                    strLID3 = "(LID3 = '" & txbLID3.Text.Replace("'", "''") & "')"
                    strLID3Text = "(" & fctReadString("StrgLagerLID3Name", "S", Nothing) & " = " & txbLID3.Text.TrimEnd & ")"
                Else
                    strLID3 = "(LID3 = ' ' Or LID3 Is NULL)"
                    strLID3Text = "(" & fctReadString("StrgLagerLID3Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strLID4 As String = Nothing
            Dim strLID4Text As String = Nothing
            If txbLID4.Text.Length > 0 Then
                If txbLID4.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerLID4Aktiv", "S", Nothing) Then
                    strLID4 = "(LID4 = '" & txbLID4.Text.Replace("'", "''") & "')"
                    strLID4Text = "(" & fctReadString("StrgLagerLID4Name", "S", Nothing) & " = " & txbLID4.Text.TrimEnd & ")"
                Else
                    strLID4 = "(LID4 = ' ' Or LID4 Is NULL)"
                    strLID4Text = "(" & fctReadString("StrgLagerLID4Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strLID5 As String = Nothing
            Dim strLID5Text As String = Nothing
            If txbLID5.Text.Length > 0 Then
                If txbLID5.Text.TrimEnd.Length > 0 And _
                    subReadBoolean("StrgLagerLID5Aktiv", "S", Nothing) Then
                    strLID5 = "(LID5 = '" & txbLID5.Text.Replace("'", "''") & "')"
                    strLID5Text = "(" & fctReadString("StrgLagerLID5Name", "S", Nothing) & " = " & txbLID5.Text.TrimEnd & ")"
                Else
                    strLID5 = "(LID5 = ' ' Or LID5 Is NULL)"
                    strLID5Text = "(" & fctReadString("StrgLagerLID5Name", "S", Nothing) & " ist Leer)"
                End If
            End If
            Dim strSperre As String = Nothing
            Dim strSperreText As String = Nothing
            ' rbSperreAlle means no condition. Otherwise rbSperreJa decides between locked and
            ' unlocked entries.
            If rbSperreAlle.Checked = False Then
                If rbSperreJa.Checked = True Then
                    strSperre = "(Sperre = True)"
                    strSperreText = "(Lagereintrag gesperrt)"
                Else
                    strSperre = "(Sperre = False)"
                    strSperreText = "(Lagereintrag nicht gesperrt)"
                End If
            End If

            ' Suchstring für das Hauptfilter zusammenbauen
            If Not String.IsNullOrEmpty(strDW) = True Then
                ' Each part is appended with " And " only when something is already in the filter,
                ' so the first active part appears without a leading connector; the description is
                ' built the same way with " und ".
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strDW, " And " + strDW)
            End If
            If Not String.IsNullOrEmpty(strDWSelectionText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strDWSelectionText, " und " + strDWSelectionText)
            End If
            If Not String.IsNullOrEmpty(strStatus) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strStatus, " And " + strStatus)
            End If
            If Not String.IsNullOrEmpty(strStatusText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strStatusText, " und " + strStatusText)
            End If
            If Not String.IsNullOrEmpty(strWG) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strWG, " And " + strWG)
            End If
            If Not String.IsNullOrEmpty(strWGText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strWGText, " und " + strWGText)
            End If
            If Not String.IsNullOrEmpty(strFENBETO) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strFENBETO, " And " + strFENBETO)
            End If
            If Not String.IsNullOrEmpty(strFENBETOText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strFENBETOText, " und " + strFENBETOText)
            End If
            If Not String.IsNullOrEmpty(strLME) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLME, " And " + strLME)
            End If
            If Not String.IsNullOrEmpty(strLMEText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLMEText, " und " + strLMEText)
            End If
            If Not String.IsNullOrEmpty(strQID1) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strQID1, " And " + strQID1)
            End If
            If Not String.IsNullOrEmpty(strQID1Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strQID1Text, " und " + strQID1Text)
            End If
            If Not String.IsNullOrEmpty(strQID2) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strQID2, " And " + strQID2)
            End If
            If Not String.IsNullOrEmpty(strQID2Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strQID2Text, " und " + strQID2Text)
            End If
            If Not String.IsNullOrEmpty(strLID1) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLID1, " And " + strLID1)
            End If
            If Not String.IsNullOrEmpty(strLID1Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLID1Text, " und " + strLID1Text)
            End If
            If Not String.IsNullOrEmpty(strLID2) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLID2, " And " + strLID2)
            End If
            If Not String.IsNullOrEmpty(strLID2Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLID2Text, " und " + strLID2Text)
            End If
            If Not String.IsNullOrEmpty(strLID3) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLID3, " And " + strLID3)
            End If
            If Not String.IsNullOrEmpty(strLID3Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLID3Text, " und " + strLID3Text)
            End If
            If Not String.IsNullOrEmpty(strLID4) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLID4, " And " + strLID4)
            End If
            If Not String.IsNullOrEmpty(strLID4Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLID4Text, " und " + strLID4Text)
            End If
            If Not String.IsNullOrEmpty(strLID5) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strLID5, " And " + strLID5)
            End If
            If Not String.IsNullOrEmpty(strLID5Text) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strLID5Text, " und " + strLID5Text)
            End If
            If Not String.IsNullOrEmpty(strSperre) = True Then
                strFilter = strFilter & If(String.IsNullOrEmpty(strFilter), strSperre, " And " + strSperre)
            End If
            If Not String.IsNullOrEmpty(strSperreText) = True Then
                strSelectionText = strSelectionText & If(String.IsNullOrEmpty(strSelectionText), strSperreText, " und " + strSperreText)
            End If
            ' Setting the filter on bsLager changes the rows the report sees, since the report
            ' data source wraps this same binding. A Nothing filter shows all rows.
            bsLager.Filter = strFilter

            ' The fallback "Alle Lagerbestände" is the same text subDBZugriff uses for the first
            ' report, so an unrestricted selection is labelled the same way.
            fctCreateFilter = If(String.IsNullOrEmpty(strSelectionText), "Alle Lagerbestände", strSelectionText)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' On error the result is a single space rather than an empty string. bsLager keeps
            ' whatever filter it had if the exception came before the assignment above.
            fctCreateFilter = " "
        End Try
    End Function

    ''' <summary>
    ''' Restores the grid's base filter and clears the search text; clearing the text also raises
    ''' TextChanged, which sets the same base filter again.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        bsArtikel.Filter = "ArtikelIdent > 0"
        txbSuchbegriff.Text = ""
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        ' An empty search box falls back to the base filter of positive ArtikelIdent values.
        ' Otherwise fctCreateFilterText builds the filter from the grid and the search text.
        If txbSuchbegriff.Text.Length <= 0 Then
            bsArtikel.Filter = "ArtikelIdent > 0"
        Else
            bsArtikel.Filter = fctCreateFilterText(dgvDW, txbSuchbegriff.Text)
        End If
    End Sub

    Private Sub btnWahlReset_Click(sender As Object, e As EventArgs) Handles btnWahlReset.Click
        ' Only the rows currently shown in the grid are unticked; rows hidden by the search filter
        ' keep their AW value.
        For Each MyRow As DataGridViewRow In dgvDW.Rows
            MyRow.Cells("AW").Value = False
        Next
        ' Every control is put back to the state that fctCreateFilter treats as neutral. The
        ' report itself does not change until btnNeueWahl is pressed again.
        cbStatus.SelectedIndex = 0
        cbWG.SelectedIndex = 0
        cbFENBETO.SelectedIndex = 0
        cbLagerME.SelectedIndex = 0
        txbQualID1.Text = ""
        txbQualID2.Text = ""
        txbLID1.Text = ""
        txbLID2.Text = ""
        txbLID3.Text = ""
        txbLID4.Text = ""
        txbLID5.Text = ""
        rbSperreAlle.Checked = True
    End Sub

End Class
