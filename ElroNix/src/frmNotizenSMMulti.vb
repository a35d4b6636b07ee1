' Lists general notes (those linked to no article, address or supplier) from the shared data pool,
' and opens a detail dialog for each note action that the user's rights allow. The grid is bound
' through bsNotizen. The load handler fills the pool, binds and styles the grid, restores the
' saved layout and sets the base filter, in that order. The search box narrows that filter. Rows
' are opened by double-click, by Enter/Delete/Insert or by the context menu. The layout is written
' back on close. Option Compare Text makes every string comparison here case-insensitive, so "new"
' matches "NEW" in the action checks.
Option Compare Text

Public Class frmNotizenSMMulti

    ''' <summary>
    ''' Set when the saved layout could not be read. The stored size has then been reset to empty,
    ''' and subSchreibenSettings skips writing, so the next start falls back to the designer layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' The grid shows this view of the "Notizen" table, not the table itself. Filter and Position
    ''' are set here, and the Current row is read from here.
    ''' </summary>
    Private bsNotizen As New BindingSource        'neu:   eigene Datenansicht (innerhalb des DS) füllen

    ''' <summary>
    ''' NotizenIdent of the note to select when the form is shown. A value of 0 or less selects
    ''' nothing.
    ''' </summary>
    Public Property Ident As Integer

    Private Sub frmNotizenSMMulti_Load(sender As Object, e As EventArgs) Handles Me.Load

        '.. Daten vom Server holen
        Call modDB.MakeDatenPool(False)

        ' Binding must come after MakeDatenPool, because the "Notizen" table has to be in
        ' dsDatenPool already.
        bsNotizen.DataSource = dsDatenPool
        bsNotizen.DataMember = "Notizen"

        '.. Styleeinstellungen vornehmen
        Call modStyleAndEvents.subControlStyle(Me, False, False)

        Me.Icon = My.Resources.Clipboard_Paste

        '.. füllen DG mit Ursprung der Datenansicht von oben
        With Me.dgvNotizen
            .DataSource = bsNotizen
            .SelectionMode = Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        End With
        ' Mono: the columns take their field's type only so; the search filter reads it
        Call modStyleAndEvents.subSpaltentypen(Me.dgvNotizen)


        Me.KurzNotiz.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DatenAnlageAm.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DatenAnlageAm.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DatenAnpassungAm.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DatenAnpassungAm.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.dgvNotizen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

        '.. Einstellungen des Frames wiederherstellen (Groesse, Position, Spaltenposition, etc.)
        Call subLesenSettings()

        ' Set last, after the layout is restored. Zero in all three reference idents means the
        ' note belongs to no article, address or supplier. The same condition is repeated in
        ' btnReset_Click and txbSuchbegriff_TextChanged and must match there.
        bsNotizen.Filter = "ArtikelIdent = 0 AND AdressenIdent = 0 AND LieferantenIdent = 0"

    End Sub

    Private Sub dgvArtikel_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

        Dim image As Image
        If dgvNotizen.Columns(e.ColumnIndex).Name = "Status" Then
            Dim selected As Boolean = e.State = (e.State Or DataGridViewElementStates.Selected)

            e.PaintBackground(e.CellBounds, selected)

            Select Case e.Value.ToString
                Case "Aktiv"
                    image = My.Resources.Button34_16_Green1
                    dgvNotizen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                Case "Temporär gesperrt"
                    image = My.Resources.Button34_16_Yellow
                    dgvNotizen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                Case "Gesperrt"
                    image = My.Resources.Button34_16_Red
                    dgvNotizen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                Case Else
                    image = My.Resources.Button34_16_Blue
                    dgvNotizen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
            End Select

            Call subZeichnenImage(e, image)

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Centres the image horizontally in the cell, 2 pixels below its top edge. Example: a cell at
    ''' X=100 with Width=80 and a 16-pixel image gives a left edge of 100+40-8=132.
    ''' </summary>
    Public Sub subZeichnenImage(e As System.Windows.Forms.DataGridViewCellPaintingEventArgs, Image As Image)
        e.Graphics.DrawImage(Image, New Rectangle(e.CellBounds.X + e.CellBounds.Width / 2 - Image.Width / 2, _
                                                  e.CellBounds.Y + 2, Image.Width, Image.Height))
    End Sub

    ''' <summary>
    ''' Bei Shown auf Form dieser Ereignisprozedur
    ''' Dient dem Darstellen und Positionieren (Synchronisieren) der Daten bei der Anzeige der Form
    ''' </summary>
    Private Sub frmNotizenSMMulti_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focusing the grid first lets the Enter, Delete and Insert keys reach dgvNotizen_KeyDown
        ' at once.
        Me.dgvNotizen.Focus()

        '.. Positionieren (Synchronisieren)
        Try
            If Ident > 0 Then
                ' Find searches the view after the base filter from Load is applied, so a note
                ' excluded by that filter is not matched. Any exception is caught and ignored, so
                ' a failed positioning leaves the form usable.
                bsNotizen.Position = bsNotizen.Find("NotizenIdent", Ident)
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Call subUebertragen()
    End Sub

    ''' <summary>
    ''' Gives the caller of ShowDialog the result OK. Closing through btnAbbrechen does not set OK.
    ''' </summary>
    Public Sub subUebertragen()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Call Me.Close()

    End Sub

    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads back the layout written by subSchreibenSettings. That layout is the size, the location
    ''' and one "Name:DisplayIndex:Width" entry per column, separated by ";". Any failure shows a
    ''' message, stores an empty size and sets bolSizeReset. This covers an unknown column name or a
    ''' value that is not a number.
    ''' </summary>
    Sub subLesenSettings()
        Try
            Dim strSeparator As String

            Dim strSplitString() As String
            Dim strId As String
            Dim strSplitId() As String

            Dim d As Drawing.Size = fctReadSize("frmNotizenSMMulti_Size", "A"c, Nothing)

            ' An empty size means either that nothing was saved yet or that an earlier read failed
            ' and reset it. In both cases the designer layout stays.
            If Not d.IsEmpty Then
                Me.Size = fctReadSize("frmNotizenSMMulti_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmNotizenSMMulti_Location", "A"c, Nothing)
                strSeparator = Nothing

                strSeparator = fctReadString("frmNotizenSMMulti_dgvNotizen_SI", "A"c, Nothing)

                strSplitString = strSeparator.Split(";"c)
                For Each strId In strSplitString
                    strSplitId = strId.Split(":"c)   ' Name:DisplayIndex:Width
                    ' Looking a column up by a name that no longer exists throws, which ends in
                    ' the reset branch below.
                    With Me.dgvNotizen.Columns(strSplitId(0))
                        .DisplayIndex = CInt(strSplitId(1))
                        ' Width is applied only to columns without automatic sizing, because an
                        ' auto-sized column computes its own width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse _
                                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strSplitId(2))
                        End If
                    End With
                Next

            End If
        Catch ex As Exception
            Dim strMsgText As String = "Einstellungen"
            Dim strAllText() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, _
                  "Einstellungen für das Frame lassen sich nicht lesen"}
            Call fctShowMessageError(strAllText, strMsgText, MessageBoxButtons.OK, _
                                     MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Storing an empty size makes the next load skip restoring, instead of failing again
            ' on the same data.
            subWriteSize("frmNotizenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Saves the size, the location and the column layout. The column string has the form
    ''' "KurzNotiz:0:200;DatenAnlageAm:1:90", in the order of the Columns collection.
    ''' </summary>
    Sub subSchreibenSettings()
        Try
            ' After a failed read, writing is skipped so that the empty size stored then is kept.
            If bolSizeReset Then
                Exit Sub
            End If

            subWriteSize("frmNotizenSMMulti_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmNotizenSMMulti_Location", Me.Location, "A"c, Nothing)

            Dim start As Integer = 0
            Dim sb As New Text.StringBuilder(2000)
            Dim c As DataGridViewColumn

            start = 0

            For Each c In dgvNotizen.Columns
                start += 1
                ' A separator goes before every entry except the first, so the string has no
                ' leading or trailing ";".
                If start <> 1 Then
                    sb.Append(";")
                End If
                sb.Append(c.Name.ToString & ":" & c.DisplayIndex.ToString & ":" & c.Width.ToString)
            Next
            subWriteString("frmNotizenSMMulti_dgvNotizen_SI", sb.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim strMsgText As String = "Einstellungen"
            Dim strAllText() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, _
                  "Einstellungen für das Frame lassen sich nicht schreiben"}
            Call fctShowMessageError(strAllText, strMsgText, MessageBoxButtons.OK, _
                                     MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every close, whether through OK or cancel.
    ''' </summary>
    Private Sub frmNotizenSMMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call subSchreibenSettings()
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Restores the base filter. Clearing the text then raises TextChanged, which rebuilds the
        ' filter from the empty search text.
        bsNotizen.Filter = "ArtikelIdent = 0 AND AdressenIdent = 0 AND LieferantenIdent = 0"
        txbSuchbegriff.Text = ""
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        ' The search condition is joined with "and", so a search only ever narrows the general
        ' notes and never shows linked ones.
        bsNotizen.Filter = "ArtikelIdent = 0 AND AdressenIdent = 0 AND LieferantenIdent = 0 and " & fctCreateFilterText(dgvNotizen, txbSuchbegriff.Text)
    End Sub

    ''' <summary>
    ''' Prozedur zum Aufrufen der einzelnen Frames
    ''' </summary>
    ''' <param name="strAktion">Anzeigemodus  EDIT/NEW/COPY/DEL</param>
    ''' <remarks></remarks>
    Private Sub subShowNotizen(strAktion As String)

        ' Created before the rights check, so it is disposed on the refusal path too.
        Dim frmNotizenDetails As New frmNotizenGlobalSng

        ' ZRAlle checks the user's right for the action on the "NOT" area. Without the right, a
        ' message is shown and no dialog opens.
        If ZRAlle("NOT", strAktion, False) = False Then
            Call subZRMeldundNoAccessAlle(strAktion)
            frmNotizenDetails.Dispose()
            Exit Sub
        End If

        '.. Übergabe der Ident an das Frame
        Dim strDel As String = Nothing
        Dim strReturn As String = Nothing

        ' NEW starts with ident 0. EDIT, COPY and DEL take the NotizenIdent of the current row, so
        ' they need a row. The grid handlers check that before calling.
        If strAktion = "NEW" Then
            frmNotizenDetails.intNotizenIdent = 0
        Else
            frmNotizenDetails.intNotizenIdent = bsNotizen.Current("NotizenIdent")
        End If

        '.. Übergabe des Aktionsmodus an das Frame und positionieren der Frames
        frmNotizenDetails.strAktion = strAktion
        ' Modal, so the list cannot change while the detail dialog is open.
        Call frmNotizenDetails.ShowDialog()
        frmNotizenDetails.Dispose()

    End Sub

    Private Sub dgvNotizen_DoubleClick(sender As Object, e As EventArgs) Handles dgvNotizen.DoubleClick
        ' On an empty list, the message from fctLeeresDGV replaces the edit dialog, since there is
        ' no current row to read.
        If bsNotizen.Count = 0 Then
            Call fctLeeresDGV("Notizen")
            Exit Sub
        End If

        Call subShowNotizen("EDIT")

    End Sub

    Private Sub cmstNotizen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miBearbeiten.Click
        Call subShowNotizen("EDIT")
    End Sub

    Private Sub cmstNotizen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miNeu.Click
        Call subShowNotizen("NEW")
    End Sub

    Private Sub cmstNotizen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miLoeschen.Click
        Call subShowNotizen("DEL")
    End Sub

    Private Sub cmstNotizen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miKopieren.Click
        Call subShowNotizen("COPY")
    End Sub

    ''' <summary>
    ''' Enter edits, Delete deletes and Insert creates a note. Handled=True stops the grid's own
    ''' reaction to the key, such as Enter moving to the next row. Only Insert works without a row.
    ''' </summary>
    Private Sub dgvNotizen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvNotizen.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If bsNotizen.Count = 0 Then
                Call fctLeeresDGV("Notizen")
                Exit Sub
            End If
            Call subShowNotizen("EDIT")
            Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If bsNotizen.Count = 0 Then
                Call fctLeeresDGV("Notizen")
                Exit Sub
            End If
            Call subShowNotizen("DEL")
            Exit Sub
        End If
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowNotizen("NEW")
            Exit Sub
        End If

    End Sub

    Private Sub cmstNotizen_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstNotizen.Opening
        ' Row-dependent items are enabled or disabled from the row count first. The rights checks
        ' below can then only disable items further.
        If dgvNotizen.Rows.Count < 1 Then
            cmstNotizen_miBearbeiten.Enabled = False
            cmstNotizen_miKopieren.Enabled = False
            cmstNotizen_miLoeschen.Enabled = False
            cmstNotizen_miWVSetzen.Enabled = False
        Else
            cmstNotizen_miBearbeiten.Enabled = True
            cmstNotizen_miKopieren.Enabled = True
            cmstNotizen_miLoeschen.Enabled = True
            cmstNotizen_miWVSetzen.Enabled = True
        End If

        If ZRAlle("NOT", "NEW", False) = False Then cmstNotizen_miNeu.Enabled = False
        If ZRAlle("NOT", "EDIT", False) = False Then cmstNotizen_miBearbeiten.Enabled = False
        If ZRAlle("NOT", "COPY", False) = False Then cmstNotizen_miKopieren.Enabled = False
        If ZRAlle("NOT", "DEL", False) = False Then cmstNotizen_miLoeschen.Enabled = False

        ' The menu item is enabled by the NEW right on WVAlle, which the click handler also checks.
        If ZRAlle("WVAlle", "NEW", False) = False Then
            cmstNotizen_miWVSetzen.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Creates a new follow-up (Wiedervorlage) that points to the current note through VerweisIdent
    ''' and uses the note's short text as its description. The rights check inside Try still reaches
    ''' Finally when it exits early, so the new form is disposed on every path.
    ''' </summary>
    Private Sub cmstNotizen_miWVSetzen_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miWVSetzen.Click
        Dim frmWiedervorlagenDetails As frmWiedervorlagenSng = Nothing

        '.. als Parameter(n) wird die IDENT übergeben, den Aktionsmodus setzen (EDIT, NEW, DEL)
        Try
            frmWiedervorlagenDetails = New frmWiedervorlagenSng
            If ZRAlle("WVAlle", "NEW", False) = False Then
                Call subZRMeldundNoAccessAlle("NEW")
                Exit Sub
            End If

            frmWiedervorlagenDetails.WiedervorlageIdent = 0
            frmWiedervorlagenDetails.VerweisIdent = bsNotizen.Current("NotizenIdent")
            frmWiedervorlagenDetails.VerweisNummer = ""
            frmWiedervorlagenDetails.VerweisbasisIdent = 4
            frmWiedervorlagenDetails.StammIdent = 0
            ' A DBNull short text becomes "", so the description is never DBNull.
            frmWiedervorlagenDetails.Kurzbeschreibung = If(Not IsDBNull(bsNotizen.Current("KurzNotiz")), bsNotizen.Current("KurzNotiz"), "")
            frmWiedervorlagenDetails.strAktion = "NEW"

            Call frmWiedervorlagenDetails.ShowDialog()

        Catch ex As Exception
            ' Any error is shown with its full exception text rather than stopping the form.
            MessageBox.Show(ex.ToString)
        Finally
            If frmWiedervorlagenDetails IsNot Nothing Then frmWiedervorlagenDetails.Dispose()
        End Try

    End Sub


End Class
