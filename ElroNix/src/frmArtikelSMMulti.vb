' A modal picker dialog that shows the "Artikel" table of the shared dsDatenPool in a grid, lets
' the user narrow the rows by search text and hands the chosen row's ArtikelIdent back through
' ArtikelSMMulti_ArtikelIdent with DialogResult OK. Load binds the grid through a BindingSource,
' restores the saved window size, position and column layout, and then applies the base filter.
' Closing the form writes that layout back. The Übernehmen button, a double-click and Enter all
' lead to subUebertragen, so the caller reads the property after ShowDialog returns. Option
' Compare Text makes the Status Select Case match without regard to case.
Option Compare Text
Imports System.Windows.Forms
Imports System.Text
Public Class frmArtikelSMMulti
    ''' <summary>
    ''' Set only when reading settings failed and the stored size was reset to 0,0. It stops
    ''' subSchreibenSettings from overwriting that reset on close, so the next open skips restoring.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    Private bsArtikelSMMulti As New BindingSource
    ''' <summary>
    ''' Result of the dialog. It is written only by subUebertragen, so after Cancel it keeps its
    ''' earlier value, which is 0 if it was never set.
    ''' </summary>
    Private _ArtikelSMMulti_ArtikelIdent As Integer
    Public Property ArtikelSMMulti_ArtikelIdent() As Integer
        Get
            ArtikelSMMulti_ArtikelIdent = _ArtikelSMMulti_ArtikelIdent
        End Get
        Set(value As Integer)
            _ArtikelSMMulti_ArtikelIdent = value
        End Set
    End Property
    Private Sub frmArtikelSMMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs before dsDatenPool is used as the binding source below.
        Call MakeDatenPool(False)

        bsArtikelSMMulti.DataSource = dsDatenPool
        bsArtikelSMMulti.DataMember = "Artikel"

        subControlStyle(Me, False, False)

        With dgvArtikel
            .DataSource = bsArtikelSMMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        End With
        Artikelnummer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        MatchCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        ArtikelBezeichnung1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ArtikelBezeichnung1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        ArtikelBezeichnung2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ArtikelBezeichnung2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        SerienBezeichnung.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        MerkmalText.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        MerkmalText.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

        ' Reads the settings after the column styles are set and before the filter, so saved
        ' widths and display order apply to the styled columns.
        Call subLesenSettings()

        ' Base filter that hides rows whose ArtikelIdent is 0 or less. Search and reset rebuild
        ' the filter around this condition.
        bsArtikelSMMulti.Filter = "ArtikelIdent > 0"

        ' Attached at the end of Load, which runs once per form instance, so the handler is
        ' subscribed only once.
        AddHandler dgvArtikel.CellPainting, AddressOf dgvArtikel_CellPainting
    End Sub

    Private Sub dgvArtikel_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        ' Index -1 marks the header row or the row-header column. Those cells keep the default
        ' painting.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If dgvArtikel.Columns(e.ColumnIndex).Name = "Status" Then
            ' Passing the selected state to PaintBackground keeps the selection highlight behind
            ' the icon.
            Dim bolSelected As Boolean = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
            e.PaintBackground(e.CellBounds, bolSelected)
            Dim img As Image
            ' A DBNull status gives an empty string and falls to Case Else. That case paints the
            ' blue icon with the tooltip "Andere".
            Select Case e.Value.ToString()
                Case "Aktiv"
                    img = My.Resources.Button34_16_Green1
                    dgvArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString()
                Case "Temporär gesperrt"
                    img = My.Resources.Button34_16_Yellow
                    dgvArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString()
                Case "Gesperrt"
                    img = My.Resources.Button34_16_Red
                    dgvArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString()
                Case Else
                    img = My.Resources.Button34_16_Blue
                    dgvArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
            End Select
            subZeichnenImage(e, img)
            ' Marking the event handled suppresses the default text painting, so the cell shows
            ' only the icon.
            e.Handled = True
        End If
    End Sub

    Public Sub subZeichnenImage(ByVal e As DataGridViewCellPaintingEventArgs, ByVal Image As Image)
        ' Centres the image horizontally, 2 px below the cell top. Example: X=100, width 80, image
        ' 16 gives 100+40-8 = 132.
        e.Graphics.DrawImage(Image, New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - (Image.Width / 2)), e.CellBounds.Y + 2, Image.Width, Image.Height))
    End Sub

    Private Sub frmArtikelSMMulti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        dgvArtikel.Focus()
    End Sub

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Call subUebertragen()
    End Sub

    Public Sub subUebertragen()
        ' With no current row there is nothing to return, so fctLeeresDGV is called and the dialog
        ' stays open.
        If dgvArtikel.CurrentRow Is Nothing Then
            Call fctLeeresDGV("Artikel")
            Exit Sub
        End If
        ArtikelSMMulti_ArtikelIdent = dgvArtikel.CurrentRow.Cells("ArtikelIdent").Value
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dgvArtikel_DoubleClick(sender As Object, e As EventArgs) Handles dgvArtikel.DoubleClick
        ' Count reflects the filtered view, so a search that matches nothing also triggers the
        ' empty-grid notice.
        If bsArtikelSMMulti.Count = 0 Then
            Call fctLeeresDGV("Artikel")
        Else
            Call subUebertragen()
        End If
    End Sub

    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvArtikel_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvArtikel.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid from moving to the next row on Enter, so the row the user is
            ' on is the one returned.
            e.Handled = True
            Call subUebertragen()
        End If
    End Sub

#Region "Lesen und Schreiben der Settings"
    Public Sub subLesenSettings()
        Try
            ' An empty size means nothing was saved yet, or the catch below reset it. In both
            ' cases the designer size, position and layout are kept.
            If fctReadSize("frmArtikelSMMulti_Size", "A", Nothing).IsEmpty = False Then
                Me.Size = fctReadSize("frmArtikelSMMulti_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmArtikelSMMulti_Location", "A", Nothing)

                Dim strSI As String = Nothing
                Dim arrSI_Lines() As String
                Dim arrSI_Parts() As String

                ' Stored as "Name:DisplayIndex:Width" entries joined by ";", the format
                ' subSchreibenSettings writes. Example: "Artikelnummer:0:120;MatchCode:1:90".
                strSI = fctReadString("frmArtikelSMMulti_dgvArtikel_SI", "A", Nothing)
                arrSI_Lines = strSI.Split(";")
                For Each strSI_Line As String In arrSI_Lines
                    arrSI_Parts = strSI_Line.Split(":")
                    ' An unknown column name or a malformed entry throws here. The catch then
                    ' reports the error and resets the size.
                    With Me.dgvArtikel.Columns(arrSI_Parts(0))
                        .DisplayIndex = CInt(arrSI_Parts(1))
                        ' Width is restored only for columns without auto-sizing, because
                        ' auto-sized columns compute their own width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(arrSI_Parts(2))
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strArray(4) As String
            strArray(0) = Me.Name
            strArray(1) = "subLesenSettings"
            strArray(2) = Err.Number
            strArray(3) = Err.Description
            strArray(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            Call fctShowMessageError(strArray, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Writing 0,0 makes the next Load skip restoring. bolSizeReset keeps FormClosed from
            ' saving over this reset.
            Call subWriteSize("frmArtikelSMMulti_Size", New Size(0, 0), "A", Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        Try
            ' After a failed read the stored settings stay reset for this session, so nothing is
            ' written.
            If bolSizeReset Then Exit Sub
            Call subWriteSize("frmArtikelSMMulti_Size", Me.Size(), "A", Nothing)
            Call subWritePoint("frmArtikelSMMulti_Location", Me.Location, "A", Nothing)

            Dim lngCount As Integer = 0
            Dim sbSI As New StringBuilder(2000)
            lngCount = 0
            For Each dgCol As DataGridViewColumn In dgvArtikel.Columns
                lngCount += 1
                ' Puts the separator before every entry except the first, which gives the list
                ' format subLesenSettings splits.
                If lngCount <> 1 Then sbSI.Append(";")
                sbSI.Append(dgCol.Name.ToString() & ":" & dgCol.DisplayIndex.ToString() & ":" & dgCol.Width.ToString())
            Next
            Call subWriteString("frmArtikelSMMulti_dgvArtikel_SI", sbSI.ToString(), "A", Nothing)
        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strArray(4) As String
            strArray(0) = Me.Name
            strArray(1) = "subSchreibenSettings"
            strArray(2) = Err.Number
            strArray(3) = Err.Description
            strArray(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            Call fctShowMessageError(strArray, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmArtikelSMMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call subSchreibenSettings()
    End Sub

#End Region

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs)
        Call subSuchen()
    End Sub

    Private Sub subSuchen()
        Dim strSuchText As String
        Try
            If txbSuchbegriff.Text.Trim.Length > 0 Then
                ' Doubling single quotes keeps the user text inside the quoted filter literal,
                ' e.g. O'Neil becomes O''Neil.
                Dim strWert As String = txbSuchbegriff.Text.Replace("'", "''")
                ' The % wildcards on both sides match the search text anywhere inside each of the
                ' five columns.
                strSuchText = "Artikelnummer LIKE '%" & strWert & "%' OR " & _
                        "Matchcode LIKE '%" & strWert & "%' OR " & _
                    "ArtikelBezeichnung1 LIKE '%" & strWert & "%' OR " & _
                    "ArtikelBezeichnung2 LIKE '%" & strWert & "%' OR " & _
                    "SerienBezeichnung LIKE '%" & strWert & "%'"
                bsArtikelSMMulti.Filter = "ArtikelIdent > 0 And " & strSuchText
            Else
                ' Text made only of spaces counts as empty here, and the current filter is left
                ' unchanged.
                MessageBox.Show("Der Suchtext darf nicht leer sein!" & vbCrLf & vbCrLf & "Bitte den Eintrag kontrollieren!", "Kontrolle Suchtext", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbSuchbegriff.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            Dim strTitle As String = "Suchbegriff"
            Dim strArray(4) As String
            strArray(0) = Me.Name
            strArray(1) = "subSuchen"
            strArray(2) = Err.Number
            strArray(3) = Err.Description
            strArray(4) = "Fehler beim Suchen"
            Call fctShowMessageError(strArray, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Clearing the text afterwards raises TextChanged, which sets the filter again from
        ' fctCreateFilterText with an empty string.
        bsArtikelSMMulti.Filter = "ArtikelIdent > 0"
        txbSuchbegriff.Text = ""
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        ' Runs on every keystroke and replaces the whole filter, including the ArtikelIdent > 0
        ' condition, with the string fctCreateFilterText returns.
        bsArtikelSMMulti.Filter = fctCreateFilterText(dgvArtikel, txbSuchbegriff.Text)
    End Sub
End Class
