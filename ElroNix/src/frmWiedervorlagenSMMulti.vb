' Shows the follow-up records of the "WiedervorlagenMulti" table from the shared data pool in a
' grid, through one BindingSource, and lets the user open single records by context menu, keys or
' double-click. Load binds and styles the grid and restores the saved size, location and column
' layout. Shown moves to the record given in Ident. FormClosed writes the layout back unless
' reading it failed. Cell painting turns priorities into icons and shades due dates, and the
' search box filters the rows. Option Compare Text makes the string comparisons here
' case-insensitive, so "niedrig" matches "Niedrig" and "new" matches "NEW".
Option Compare Text

Public Class frmWiedervorlagenSMMulti

#Region " Deklarationen"

    ' Öffentliche Deklaration --------------------------------------
    ' Private Deklaration ------------------------------------------
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' The grid, the search filter, the positioning in Shown and the reading of the current record
    ''' all go through this one BindingSource, so the filter and the current row are the same
    ''' everywhere.
    ''' </summary>
    Private bsWV As BindingSource = New BindingSource
    Private _Ident As Integer
    ''' <summary>
    ''' Key of the follow-up to select when the form is shown; it must be set before showing, and a
    ''' value of 0 or less selects nothing.
    ''' </summary>
    Public Property Ident() As Integer
        Get
            Return Me._Ident
        End Get
        Set(ByVal value As Integer)
            Me._Ident = value
        End Set
    End Property

#End Region

    '------------------------------------------------------------------------------------------------
    ' Form  - Ereignisse
    '------------------------------------------------------------------------------------------------

    Private Sub frmWVSMMulti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The pool is prepared before it is assigned as DataSource, so the binding below sees the
        ' tables that this call set up.
        Call modDB.MakeDatenPool(False)
        Me.bsWV.DataSource = modDB.dsDatenPool
        ' The grid columns come from this table's fields, and later code addresses them by name:
        ' Prioritaet, ZielDatum, WiedervorlageIdent, VerweisIdent, VerweisNummer and
        ' VerweisBasisIdent.
        Me.bsWV.DataMember = "WiedervorlagenMulti"
        Call modStyleAndEvents.subControlStyle(Me, False, False)

        ' grafische Elemente (Icons) setzen : 
        Me.Icon = My.Resources.Monitoring

        With Me.dgvWV
            ' The grid is bound to bsWV rather than to the data set, so the Filter and Position
            ' set on bsWV show in the grid.
            .DataSource = Me.bsWV
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        End With
        ' Mono: the columns take their field's type only so; the search filter reads it
        Call modStyleAndEvents.subSpaltentypen(Me.dgvWV)

        ' Runs after binding and column typing because it looks up grid columns by name.
        Call subLesenSettings()
        ' Attached at the end of Load, so nothing is custom-painted before the columns exist.
        AddHandler dgvWV.CellPainting, AddressOf dgvWV_CellPainting
    End Sub

    ''' <summary>
    ''' Skips header cells, whose index is -1. Prioritaet cells get a background and an icon chosen
    ''' by their text, and no text. ZielDatum cells holding a date on or before today get a
    ''' slate-gray fill with the remaining parts painted over it. All other cells keep the default
    ''' painting.
    ''' </summary>
    Private Sub dgvWV_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

            Dim paintParts As DataGridViewPaintParts
            Dim bild As Image

            If Me.dgvWV.Columns(e.ColumnIndex).Name = "Prioritaet" Then

                ' Tests the Selected bit so the background is painted in the selection colour on
                ' selected rows.
                Dim bolSelected As Boolean = (e.State And DataGridViewElementStates.Selected) = _
                        DataGridViewElementStates.Selected
                e.PaintBackground(e.CellBounds, bolSelected)

                ' A DBNull value gives an empty string and falls to Case Else, so it shows the
                ' blue button with the tooltip "Andere".
                Select Case e.Value.ToString.Trim
                    Case "Niedrig"
                        bild = My.Resources.Bookmark_Blue_24
                        ' Tooltips are set while painting, so a cell gets one only after it has
                        ' been painted once.
                        dgvWV.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case "Normal"
                        bild = My.Resources.Bookmark_Yellow_24
                        dgvWV.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case "Hoch"
                        bild = My.Resources.Bookmark_Red_24
                        dgvWV.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    Case Else
                        bild = My.Resources.Button34_16_Blue
                        dgvWV.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
                End Select

                ' A raise of 4 lifts the icon: with a cell Y of 100 it is drawn at 100 + 2 - 4 =
                ' 98.
                Call subZeichnenImage(e, bild, 4)
                ' Handled stops the default painting, so the priority text itself is never drawn.
                e.Handled = True
            End If

            ' Alle anderen Komponenten übernehmen
            paintParts = DataGridViewPaintParts.Border Or _
                                DataGridViewPaintParts.ContentBackground Or _
                                DataGridViewPaintParts.ContentForeground Or _
                                DataGridViewPaintParts.ErrorIcon Or _
                                DataGridViewPaintParts.Focus Or _
                                DataGridViewPaintParts.SelectionBackground

            ' The paint parts above leave out Background, so e.Paint keeps the gray fill and draws
            ' the date text, border, focus and selection over it.
            If Me.dgvWV.Columns(e.ColumnIndex).Name = "ZielDatum" Then

                ' Values that IsDate rejects, DBNull included, keep the default painting.
                If Not IsDate(e.Value) Then Exit Sub

                Dim kzp As Date = Date.Parse(e.Value)

                ' Only the date parts are compared, so a target of today at any hour counts as due
                ' and is shaded.
                If kzp.Date <= Date.Now.Date Then
                    ' The brush is created and disposed on each cell paint.
                    Using sb As SolidBrush = New SolidBrush(Color.SlateGray)
                        e.Graphics.FillRectangle(sb, e.CellBounds)
                    End Using
                    e.Paint(e.CellBounds, paintParts)
                    e.Handled = True
                End If
            End If

        Catch ex As Exception
            ' The handler runs on every repaint, so a failing cell shows this box each time it is
            ' painted.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Centres the image horizontally and draws it at its natural size. For X 0, width 60 and a
    ''' 24-pixel image, left = 0 + 30 - 12 = 18, with CInt rounding any half pixel. The top is the
    ''' cell top + 2 - Wert.
    ''' </summary>
    Public Sub subZeichnenImage(ByVal e As DataGridViewCellPaintingEventArgs, _
                                ByVal Image As Image, _
                                Optional ByVal Wert As Integer = 0)
        Try

            e.Graphics.DrawImage(Image, _
                New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - _
                    Image.Width / 2), _
                    (e.CellBounds.Y + 2 - Wert), _
                    Image.Width, _
                    Image.Height))

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmWVSMMulti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown runs once the form is visible, so the focus and the position set here take effect
        ' on the displayed grid.
        Me.dgvWV.Focus()

        Try
            If Me.Ident > 0 Then
                ' Find searches the WiedervorlageIdent column of the bound list, and the position
                ' found becomes the current row.
                Me.bsWV.Position = Me.bsWV.Find("WiedervorlageIdent", Me.Ident)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    ' Form - Buttons
    '------------------------------------------------------------------------------------------------
    Private Sub btnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        Call Me.subUebertragen()
    End Sub

    Public Sub subUebertragen()
        Try
            ' A caller that opened the form with ShowDialog reads OK. FormClosed still writes the
            ' settings.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnSchliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Closing a modal form without a DialogResult gives Cancel to ShowDialog's caller.
        Me.Close()
    End Sub

    '------------------------------------------------------------------------------------------------
    ' Lesen/Speichern von FORM - INI-Information
    '------------------------------------------------------------------------------------------------

    Public Sub subLesenSettings()
        Dim strErgebnis As String
        Dim strRows(), strRow() As String
        Dim strSpalte As String

        ' An empty saved size means no layout was stored or it was reset, so location and columns
        ' are then left as they are.
        Try
            ' Größe des Formulars : 
            Dim sizForm As New Size

            sizForm = modSettings.fctReadSize("frmWiedervorlagenSMMulti_Size", "A"c, Nothing)
            If Not sizForm.IsEmpty Then

                Me.Size = modSettings.fctReadSize("frmWiedervorlagenSMMulti_Size", "A"c, Nothing)
                Me.Location = modSettings.fctReadPoint("frmWiedervorlagenSMMulti_Location", "A"c, Nothing)

                ' Breite der Spalten und Anordnung
                strErgebnis = Nothing
                ' Expects entries like "Prioritaet:0:40;ZielDatum:1:90", meaning name,
                ' DisplayIndex and width, as written by subSchreibenSettings.
                strErgebnis = modSettings.fctReadString("frmWiedervorlagenSMMulti_dgvWV_SI", "A"c, Nothing)

                ' An entry that names no grid column, or lacks one of its three fields, raises an
                ' exception and goes to the Catch, which resets the layout.
                strRows = strErgebnis.Split(";")
                For Each strSpalte In strRows
                    strRow = strSpalte.Split(":")
                    With Me.dgvWV.Columns(strRow(0))
                        .DisplayIndex = CInt(strRow(1))
                        ' Width is restored only for columns without an autosize mode, because the
                        ' other columns take their width from that mode.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strRow(2))
                        End If
                    End With
                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Dim strTitel As String = "Einstellungen"
            Dim strMeldung(0 To 4) As String
            strMeldung(0) = Me.Name
            strMeldung(1) = "subLesenSettings"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            Call modDialoge.fctShowMessageError(strMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, vbDefaultButton1)
            ' Storing a 0,0 size makes the next Load skip the restore through the IsEmpty check.
            Call modSettings.subWriteSize("frmWiedervorlagenSMMulti_Size", New Size(0, 0), "A"c, Nothing)

            ' Stops subSchreibenSettings on this close from writing the layout back over the
            ' reset.
            Me.bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves size, location and the column layout in the format that subLesenSettings parses. It
    ''' writes nothing once a read failure has set bolSizeReset.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim iColumns    As Integer
        Dim sbColumns   As System.Text.StringBuilder
        Dim col         As DataGridViewColumn

        Try
            ' Änderungen werden komplett nicht registriert, wenn diese beiden virtuellen Masken beendet werden
            ' Dann koennen auch keine Aenderungen gespeichert werden
            If Me.bolSizeReset Then Exit Sub

            Call modSettings.subWriteSize("frmWiedervorlagenSMMulti_Size", Me.Size, "A"c, Nothing)
            Call modSettings.subWritePoint("frmWiedervorlagenSMMulti_Location", Me.Location, "A"c, Nothing)

            ' Spaltenbreite und Anordnung (Name, DisplayIndex und Width in Pixel)
            iColumns = 0
            sbColumns = New System.Text.StringBuilder(2000)
            iColumns = 0
            ' The counter only places the separators. ";" goes before every entry but the first,
            ' so three columns give "A:0:40;B:1:90;C:2:120".
            For Each col In Me.dgvWV.Columns
                iColumns += 1    ' Wird benötigt für das Trennzeichen
                If iColumns <> 1 Then sbColumns.Append(";")
                sbColumns.Append(col.Name.ToString _
                               & ":" _
                               & col.DisplayIndex.ToString _
                               & ":" _
                               & col.Width.ToString)
            Next

            ' Uses the same key that subLesenSettings reads.
            Call modSettings.subWriteString("frmWiedervorlagenSMMulti_dgvWV_SI", _
                                            sbColumns.ToString, _
                                            "A"c, _
                                            Nothing)
        Catch ex As Exception
            Dim strTitel As String = "Einstellungen"
            Dim strMeldung(0 To 4) As String
            strMeldung(0) = Me.Name
            strMeldung(1) = "subSchreibenSettings"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            Call modDialoge.fctShowMessageError(strMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, vbDefaultButton1)
        End Try
    End Sub

    Private Sub frmWVSMMulti_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed follows every way of closing, whether Übernehmen, Abbrechen or the window's
        ' close box, so the layout is saved each time.
        Call subSchreibenSettings()
    End Sub

    '------------------------------------------------------------------------------------------------
    ' Suchtext filtern
    '------------------------------------------------------------------------------------------------

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        Try
            Me.bsWV.Filter = Nothing
            ' Clearing the text raises TextChanged, which sets the filter again from
            ' fctCreateFilterText for the emptied search text.
            Me.txbSuchbegriff.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        Try
            ' Rebuilt on every keystroke. The filtered rows are what bsWV.Count and Current see in
            ' the grid's handlers.
            Me.bsWV.Filter = modSuchenFiltern.fctCreateFilterText(Me.dgvWV, Me.txbSuchbegriff.Text)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    '   Show Wiedervorlagen
    '------------------------------------------------------------------------------------------------

    Private Sub subShowWiedervorlagen(ByVal strAktion As String)

        ' Checks the right for the action under "WVAlle" and, if it is missing, shows the notice
        ' and leaves; Exit Sub inside Using still disposes the form. NEW passes key 0, while the
        ' other actions copy the keys of the current row, with DBNull turned into 0 or "". The
        ' form then opens modally.
        Try
            Using frmWiedervorlagen As New ElroNix.frmWiedervorlagenSng

            If Not modZugriffsrechte.ZRAlle("WVAlle", _
                                            strAktion, _
                                            False) Then
                Call modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                Exit Sub
            End If

            If strAktion = "NEW" Then
                frmWiedervorlagen.WiedervorlageIdent = 0
            Else
                ' Needs a current row. DoubleClick checks Count first, and cmstWV_Opening disables
                ' the row actions on an empty grid. Without a row, the exception here is caught
                ' below.
                frmWiedervorlagen.WiedervorlageIdent = Me.bsWV.Current("WiedervorlageIdent")
                frmWiedervorlagen.VerweisIdent = If(Not IsDBNull(Me.bsWV.Current("VerweisIdent")), _
                                                   Me.bsWV.Current("VerweisIdent"), _
                                                   0)
                frmWiedervorlagen.VerweisNummer = If(Not IsDBNull(Me.bsWV.Current("VerweisNummer")), _
                                                           Me.bsWV.Current("VerweisNummer"), _
                                                           "")
                frmWiedervorlagen.VerweisbasisIdent = If(Not IsDBNull(Me.bsWV.Current("VerweisBasisIdent")), _
                                                           Me.bsWV.Current("VerweisBasisIdent"), _
                                                           0)
                ' Cleared for every action except NEW, which never sets it.
                frmWiedervorlagen.Kurzbeschreibung = ""
            End If
            frmWiedervorlagen.strAktion = strAktion
            frmWiedervorlagen.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub dgvWV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvWV.DoubleClick
        Try
            ' With no rows left, for example after filtering, it shows the empty-grid notice
            ' instead of opening a record.
            If Me.bsWV.Count = 0 Then
                Call modDialoge.fctLeeresDGV("Wiedervorlagen")
            Else
                Call subShowWiedervorlagen("EDIT")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#Region " Contextmenu Argument - Events"

    Private Sub cmstWV_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstWV_miBearbeiten.Click
        Call subShowWiedervorlagen("EDIT")
    End Sub

    Private Sub cmstWV_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstWV_miNeu.Click
        Call subShowWiedervorlagen("NEW")
    End Sub

    Private Sub cmstWV_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstWV_miLoeschen.Click
        Call subShowWiedervorlagen("DEL")
    End Sub

    Private Sub cmstWV_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstWV_miKopieren.Click
        Call subShowWiedervorlagen("COPY")
    End Sub

    Private Sub dgvWV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvWV.KeyDown

        Try
            ' Enter edits, Delete deletes and Insert creates. The key is marked handled before the
            ' record form opens.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Call subShowWiedervorlagen("EDIT")
            ElseIf e.KeyCode = Keys.Delete Then
                e.Handled = True
                Call subShowWiedervorlagen("DEL")
            ElseIf e.KeyCode = Keys.Insert Then
                e.Handled = True
                Call subShowWiedervorlagen("NEW")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub cmstWV_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstWV.Opening
        Try
            ' Wenn keine Datensaetze vorhanden, dann wird auch kein Edit angezeigt
            If dgvWV.Rows.Count < 1 Then
                Me.cmstWV_miBearbeiten.Enabled = False
                Me.cmstWV_miKopieren.Enabled = False
                Me.cmstWV_miLoeschen.Enabled = False

            Else
                Me.cmstWV_miBearbeiten.Enabled = True
                Me.cmstWV_miKopieren.Enabled = True
                Me.cmstWV_miLoeschen.Enabled = True
            End If

            If Not modZugriffsrechte.ZRAlle("WVAlle", _
                            "NEW", False) Then
                ' miNeu is only ever disabled here and never set back to True, so once a check
                ' fails it stays off for the life of the form.
                Me.cmstWV_miNeu.Enabled = False
            End If

            If Not modZugriffsrechte.ZRAlle("WVAlle", _
                                            "EDIT", False) Then
                Me.cmstWV_miBearbeiten.Enabled = False
            End If

            If Not modZugriffsrechte.ZRAlle("WVAlle", _
                                                        "COPY", False) Then
                Me.cmstWV_miKopieren.Enabled = False
            End If

            If Not modZugriffsrechte.ZRAlle("WVAlle", _
                            "DEL", False) Then
                Me.cmstWV_miLoeschen.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region


End Class
