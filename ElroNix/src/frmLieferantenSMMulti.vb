' Shows the supplier rows of the shared data pool in a grid so the user can pick one, with a
' status icon drawn per row and a search filter. Load binds the grid, restores saved window and
' column settings and hides the row with ident 0. Accepting by button, double-click or Enter
' stores the current row's LieferantenIdent in the public property and closes with DialogResult
' OK, which the caller reads. Closing the form for any reason saves size, position and column
' layout, unless reading them failed this session. Option Compare Text makes the string
' comparisons below, such as the status values and column names, case-insensitive.
Option Compare Text

Public Class frmLieferantenSMMulti

    ''' <summary>
    ''' Set only when restoring settings fails, so that closing the form does not overwrite the
    ''' reset size with the current one.
    ''' </summary>
    Private bolSizeReset As Boolean = False                                 'Sollen Settings gelöscht werden?
    Private bsLieferantenSMMulti As New BindingSource                              'BindingSource für den DatagridView

    ''' <summary>
    ''' Stays 0 unless the user accepts a row, so callers should read it only after DialogResult OK.
    ''' </summary>
    Private _LieferantenSMMulti_LieferantenIdent As Integer                      'Selektierter Lieferant des DataGridViews

    Public Property LieferantenSMMulti_LieferantenIdent() As Integer
        Get
            Return _LieferantenSMMulti_LieferantenIdent
        End Get
        Set(ByVal value As Integer)
            _LieferantenSMMulti_LieferantenIdent = value
        End Set
    End Property

#Region "Form-Auswahl"

#Region "Form-Handles"
    'Form-Load
    Private Sub frmLieferantenSMMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'BindingSources mit DataSources versehen
        bsLieferantenSMMulti.DataSource = modDB.dsDatenPool
        'BindingSources mit den DataMembers (Tabellen bzw. Views innerhalb des DataSource) verbinden
        bsLieferantenSMMulti.DataMember = "Lieferanten"
        'Die BindingSource der DataGridView zuweisen
        With dgvLieferanten
            .DataSource = bsLieferantenSMMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'Einstellungen lesen
        subLesenSettings()
        'Filtern um den ersten Eintrag (NULL) zu verstecken
        bsLieferantenSMMulti.Filter = "LieferantenIdent > 0"
        'Größe der Zeile automatisch anpassen
        Me.dgvLieferanten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

        ' Wrapping and top-centred alignment match the icon drawn 2 pixels below the cell's top
        ' edge in subZeichnenImage.
        Status.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Status.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Status.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.dgvLieferanten.Columns.Item("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Style und Events zuweisen
        subControlStyle(Me, False, False)

        'Event, der vor dem Zeichnen der Zelle ausgelöst wird, um die Status-Spalte per Image zu zeichnen
        AddHandler Me.dgvLieferanten.CellPainting, AddressOf dgvLieferanten_CellPainting

    End Sub

    ''' <summary>
    ''' Replaces the Status cell's text with a coloured icon and puts the status text in the
    ''' tooltip; every other cell is painted by the grid as usual.
    ''' </summary>
    Private Sub dgvLieferanten_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)

        'Headerzeile und RowHeader ausschließen
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

        'Nur in der Status-Spalte ein Status-Icon malen
        If Me.dgvLieferanten.Columns.Item(e.ColumnIndex).Name = "Status" Then

            Dim bolRowIsCurrent As Boolean
            ' The cell counts as selected when its state has the Selected flag, and
            ' PaintBackground then draws the selection colour so highlighted rows stay visible
            ' behind the icon.
            bolRowIsCurrent = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
            e.PaintBackground(e.CellBounds, bolRowIsCurrent)

            Dim objImage As Image

            ' Unknown values, including an empty string, fall to the blue icon with the tooltip
            ' "Andere"; with Option Compare Text, "aktiv" still matches "Aktiv".
            Select Case e.Value.ToString
                Case "Aktiv"
                    objImage = My.Resources.Button34_16_Green1
                    dgvLieferanten.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                Case "Temporär gesperrt"
                    objImage = My.Resources.Button34_16_Yellow
                    dgvLieferanten.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                Case "Gesperrt"
                    objImage = My.Resources.Button34_16_Red
                    dgvLieferanten.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                Case Else
                    objImage = My.Resources.Button34_16_Blue
                    dgvLieferanten.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"

            End Select

            subZeichnenImage(e, objImage)

            ' Without Handled the grid would afterwards paint its default text over the icon.
            e.Handled = True
        End If

    End Sub

    Public Sub subZeichnenImage(e As System.Windows.Forms.DataGridViewCellPaintingEventArgs, ByVal Image As Image)
        ' Centres the image horizontally and places it 2 pixels below the top; e.g. X=100,
        ' Width=60, a 16-pixel image gives 100 + 30 - 8 = 122.
        e.Graphics.DrawImage(Image, New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2 - Image.Width / 2), e.CellBounds.Y + 2, Image.Width, Image.Height))
    End Sub

    Private Sub frmLieferantenSMMulti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        dgvLieferanten.Focus()
    End Sub

    Private Sub btnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        subUebertragen()
    End Sub

    'Übertragen der Daten auf Felder im aufrufenden Formular
    Sub subUebertragen()

        ' CurrentRow is Nothing when the filter leaves no rows, so the user gets fctLeeresDGV's
        ' message instead of a null reference.
        If dgvLieferanten.CurrentRow Is Nothing Then
            fctLeeresDGV("Lieferanten")
            Exit Sub
        End If
        ' The caller reads this property after the dialog returns OK; Close then also raises
        ' FormClosed, which saves the settings.
        LieferantenSMMulti_LieferantenIdent = CInt(dgvLieferanten.CurrentRow.Cells("LieferantenIdent").Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    'Übertragen durch Doppelklick auf eine Zeile des Grids
    Private Sub dgvLieferanten_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvLieferanten.DoubleClick
        ' Checks the bound row count rather than CurrentRow, then leaves the final check to
        ' subUebertragen.
        If bsLieferantenSMMulti.Count = 0 Then
            fctLeeresDGV("Lieferanten")
        Else
            subUebertragen()
        End If
    End Sub

    Private Sub btnSchliessen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    'Übertragen nach Drücken der Enter-Taste im Grid
    Private Sub dgvLieferanten_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvLieferanten.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps the grid from moving to the next row, so the row the
            ' user sees highlighted is the one taken over.
            e.Handled = True
            subUebertragen()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Restores size, position and column order and width from a string of the form
    ''' Name:DisplayIndex:Width joined by semicolons, e.g. "Status:0:40;LieferantenIdent:1:0".
    ''' </summary>
    Public Sub subLesenSettings()

        Dim strSI As String
        Dim arrSI() As String

        Dim arrSITeile() As String
        Try
            'Gespeicherte Größe lesen - ist keine vorhanden, wird Size.Empty geliefert
            Dim setSize As Size = fctReadSize("frmLieferantenSMMulti_Size", "A"c, Nothing)
            ' An empty size means nothing has been saved or a previous failure reset it, and then
            ' the designer defaults stay.
            If Not setSize.IsEmpty Then
                'Größe des Formulares einstellen
                Me.Size = fctReadSize("frmLieferantenSMMulti_Size", "A"c, Nothing)
                'Position des Formulares einstellen
                Me.Location = fctReadPoint("frmLieferantenSMMulti_Location", "A"c, Nothing)

                'Reihenfolge und Breite der Datagridview-Columns einstellen
                strSI = Nothing
                strSI = fctReadString("frmLieferantenSMMulti_dgvLieferanten_SI", "A"c, Nothing)
                arrSI = strSI.Split(";"c)

                For Each value As String In arrSI
                    arrSITeile = value.Split(":"c)
                    ' A saved column name that no longer exists in the grid, or a malformed part,
                    ' throws and lands in the Catch below.
                    With dgvLieferanten.Columns.Item(arrSITeile(0))
                        .DisplayIndex = CInt(arrSITeile(1))
                        ' Width is applied only to columns without automatic sizing, since the
                        ' grid manages the width of auto-sized columns itself.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse _
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(arrSITeile(2))
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            Dim sCaption As String = "Einstellungen"
            Dim sLines() As String = _
                               {Me.Name, _
                                "subLesenSettings", _
                                CStr(Err.Number), _
                                Err.Description, _
                                "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(sLines, sCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Writing a 0×0 size makes the next Load skip restoring, and bolSizeReset stops this
            ' session's close from saving again.
            subWriteSize("frmLieferantenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the counterpart of subLesenSettings; the string layout must stay in step with the
    ''' Split calls there.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim i As Integer
        Dim sbSI As System.Text.StringBuilder
        'Frame-Position und -Größe sichern
        Try
            If bolSizeReset Then Exit Sub

            'Größe und Position des Formulares speichern
            subWriteSize("frmLieferantenSMMulti_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmLieferantenSMMulti_Location", Me.Location, "A"c, Nothing)

            i = 0
            Dim objColumn As DataGridViewColumn
            sbSI = New System.Text.StringBuilder(2000)
            i = 0
            'Reihenfolge und Breite der Datagridview-Columns speichern
            For Each objColumn In dgvLieferanten.Columns
                i += 1
                ' A semicolon goes before every entry except the first, so the string has no
                ' leading or trailing separator.
                If Not i = 1 Then sbSI.Append(";")
                sbSI.Append(objColumn.Name.ToString & ":" & objColumn.DisplayIndex.ToString & ":" & objColumn.Width.ToString)
            Next
            subWriteString("frmLieferantenSMMulti_dgvLieferanten_SI", sbSI.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim sCaption As String = "Einstellungen"
            Dim sLines() As String = _
                               {Me.Name, _
                                "subSchreibenSettings", _
                                CStr(Err.Number), _
                                Err.Description, _
                                "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(sLines, sCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmLieferantenSMMulti_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        subSchreibenSettings()
    End Sub

#End Region

#Region "Suchen und Filtern"
    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs)
        subSuchen()
    End Sub

    ''' <summary>
    ''' Builds a substring match across seven address fields with OR and keeps the ident &gt; 0
    ''' condition, so the hidden row stays hidden during a search.
    ''' </summary>
    Sub subSuchen()

        Dim strText As String

        Try

            If txbSuchbegriff.Text.Trim.Length > 0 Then

                ' Doubling single quotes keeps the search text inside the quoted literal of the
                ' filter expression; wildcards and brackets are matched as typed.
                Dim strSuche As String = frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text)

                ' The percent signs on both sides make each LIKE a "contains" match, e.g. "berg"
                ' finds "Bergmann" and "Heidelberg".
                strText = "Lieferantennummer LIKE '%" & strSuche & "%' OR " & _
                          "Matchcode LIKE '%" & strSuche & "%' OR " & _
                          "Adresse LIKE '%" & strSuche & "%' OR " & _
                          "Adresse2 LIKE '%" & strSuche & "%' OR " & _
                          "Strasse LIKE '%" & strSuche & "%' OR " & _
                          "Postleitzahl LIKE '%" & strSuche & "%' OR " & _
                          "Ort LIKE'%" & strSuche & "%'"

                ' An expression the data view cannot parse throws when the filter is assigned and
                ' is reported by the Catch below.
                Me.bsLieferantenSMMulti.Filter = "LieferantenIdent > 0 And (" & strText & ")"

            Else

                ' Text of only spaces counts as empty because of the Trim above.
                MessageBox.Show("Der Suchtext darf nicht leer sein!" & vbCrLf & vbCrLf & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Suchtext", _
                                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                txbSuchbegriff.Focus()

            End If
        Catch ex As Exception
            Dim strCaption As String = "Suchbegriff"
            Dim strLines() As String = _
                                {Me.Name, _
                                 "subSuchen", _
                                 CStr(Err.Number), _
                                 Err.Description, _
                                 "Fehler beim Suchen"}
            fctShowMessageError(strLines, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the text afterwards raises TextChanged when the box was not already empty, and that
    ''' handler then sets the filter again from fctCreateFilterText.
    ''' </summary>
    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        Me.bsLieferantenSMMulti.Filter = "LieferantenIdent > 0"
        txbSuchbegriff.Text = ""
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbSuchbegriff.TextChanged
        ' Runs on every keystroke, so the grid filters while typing, and this replaces whatever
        ' filter was set before.
        Me.bsLieferantenSMMulti.Filter = fctCreateFilterText(dgvLieferanten, txbSuchbegriff.Text)
    End Sub

#End Region

End Class
