' Lets the user pick one address from the Adressen table of dsDatenPool in a grid and hands its
' AdressenIdent back as AdressIdent with DialogResult OK. Load binds the grid through a
' BindingSource, restores window size, position and column layout, and limits rows to
' AdressenIdent > 0; later filters keep or replace that base filter. Double-click, Enter and the
' accept button all end in subUebertragen, while the cancel button returns Cancel. Every close
' saves size, position and column layout again, and Option Compare Text makes the status text
' checks case-insensitive.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing


Public Class frmAdressenSMMulti
    ''' <summary>
    ''' The grid is bound through this source, so Filter and Position set here decide which rows the
    ''' grid shows and which row is current.
    ''' </summary>
    Private bsAdressenSMMulti As New BindingSource

    Public Property AdressIdent As Integer
    Private Sub frmAdressenSNMulti_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bsAdressenSMMulti.DataSource = dsDatenPool
            bsAdressenSMMulti.DataMember = "Adressen"

            With dgvAdressen
                .DataSource = bsAdressenSMMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Runs after the grid is bound so that the saved columns can be found by name when
            ' their order and widths are applied.
            Call subLesenSettings()

            ' Rows with AdressenIdent of 0 or less are never offered; the search filter in
            ' subSuchen keeps this condition in front of its own.
            bsAdressenSMMulti.Filter = "AdressenIdent > 0"

            dgvAdressen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

            Status.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Status.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            Status.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            dgvAdressen.Columns("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


            Call subControlStyle(Me, False, False)

            'dass der Status ein Bild ist
            AddHandler dgvAdressen.CellPainting, AddressOf dgvAdressen_CellPainting
        Catch ex As Exception
            MessageBox.Show(Me.Name & " frmAdressenSNMulti_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Attached in Load with AddHandler rather than Handles. Only cells of the Status column are
    ''' drawn here; all other cells keep the default painting.
    ''' </summary>
    Private Sub dgvAdressen_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
        ' A negative index means a header cell, which is left to the default painting.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

        'Bei der Status-Spalte die ganz alte schmuddel mäßige Methode -> aber sie funktioniert
        If dgvAdressen.Columns(e.ColumnIndex).Name = "Status" Then
            Dim img As Image
            ' The background is painted with the selection colour only when the Selected bit is
            ' set in the cell state.
            Dim paintSelected As Boolean = (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected
            e.PaintBackground(e.CellBounds, paintSelected)

            Dim txb As String = e.Value.ToString

            ' Because of Option Compare Text, a value such as "aktiv" also takes this branch.
            If txb = "Aktiv" Then
                img = My.Resources.Button34_16_Green1
                dgvAdressen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
            ElseIf txb = "Temporär gesperrt" Then
                img = My.Resources.Button34_16_Yellow
                dgvAdressen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
            ElseIf txb = "Gesperrt" Then
                img = My.Resources.Button34_16_Red
                dgvAdressen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
            Else
                ' Any other status text, including an empty one, gets the blue image and the
                ' tooltip "Andere" instead of its own text.
                img = My.Resources.Button34_16_Blue
                dgvAdressen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
            End If

            subZeichnenImage(e, img)

            ' Handled stops the grid's default painting, so the status text is not drawn over the
            ' image.
            e.Handled = True
        End If
    End Sub
    Public Sub subZeichnenImage(ByVal e As DataGridViewCellPaintingEventArgs, ByVal Image As Image)
        ' The image is centred horizontally and placed 2 pixels below the top edge. Example: X
        ' 100, width 60, a 16 pixel image gives 100 + 30 - 8 = 122.
        e.Graphics.DrawImage(Image, New Rectangle(CInt(e.CellBounds.X + (e.CellBounds.Width / 2) - (Image.Width / 2)), e.CellBounds.Y + 2, Image.Width, Image.Height))
    End Sub


    Private Sub frmAdressenSMMulti_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Puts the focus on the grid so that Enter picks the current row right away.
        dgvAdressen.Focus()
    End Sub

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Call subUebertragen()
    End Sub
    Public Sub subUebertragen()
        ' With no current row there is nothing to hand back, so the form stays open and
        ' AdressIdent keeps its value.
        If dgvAdressen.CurrentRow Is Nothing Then
            Call fctLeeresDGV("Adressen")
            Exit Sub
        End If
        ' The value is read from the current row, which a right-click can also set through the
        ' BindingSource position.
        AdressIdent = CInt(dgvAdressen.CurrentRow.Cells("AdressenIdent").Value)
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub dgvAdressen_DoubleClick(sender As Object, e As EventArgs) Handles dgvAdressen.DoubleClick
        'Wenn Daten im DGV sind, dann in AdressID übertragen
        If bsAdressenSMMulti.Count = 0 Then
            Call fctLeeresDGV("Adressen")
        Else
            Call subUebertragen()
        End If
    End Sub


    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub dgvAdressen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAdressen.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled stops the grid from moving to the next row first, so
            ' CurrentRow is still the row the user chose.
            e.Handled = True
            Call subUebertragen()
        End If
    End Sub

    Public Sub subLesenSettings()
        'Reihenfolge und Breite lesen
        Try
            Dim Size = fctReadSize("frmAdressenSMMulti_Size", "A"c, Nothing)
            ' A Size of (0, 0) is empty, so nothing is restored until a size has been saved. The
            ' catch block below writes (0, 0) for this reason, and after a failed read the next
            ' load keeps the designer defaults.
            If Not Size.IsEmpty Then
                Me.Size = fctReadSize("frmAdressenSMMulti_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAdressenSMMulti_Location", "A"c, Nothing)

                Dim strString As String = Nothing
                strString = fctReadString("frmAdressenSMMulti_dgvAdressen_SI", "A"c, Nothing)

                'Bei mehr als einer Zeile im DGV
                Dim arrString = strString.Split(";")

                'enthaltene Strings durchlaufen
                Dim arrSpalten As String()
                ' Each entry has the form Name:DisplayIndex:Width, for example "Ort:5:120", with
                ' entries joined by ";".
                For Each strSpalten As String In arrString
                    arrSpalten = strSpalten.Split(":")

                    With dgvAdressen.Columns(arrSpalten(0))
                        .DisplayIndex = CInt(arrSpalten(1))
                        ' The width is applied only to columns that are not sized automatically,
                        ' so autosized columns keep their automatic width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = CInt(arrSpalten(2))

                    End With
                Next
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            'Falls nun ein Fehler gesetzt wird, ist dies noch gar nicht gelesen damit ist es immer auf (0;0) bei Neustart
            Call subWriteSize("frmAdressenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
            Return
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        'Reihenfolge und Breite schreiben
        Try
            subWriteSize("frmAdressenSMMulti_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAdressenSMMulti_Location", Me.Location, "A"c, Nothing)

            ' The counter puts ";" before every entry except the first, giving the same format
            ' that subLesenSettings reads.
            Dim IntZaehler = 0
            Dim strBSpalten As System.Text.StringBuilder = New System.Text.StringBuilder(2000)

            IntZaehler = 0
            For Each col As DataGridViewColumn In dgvAdressen.Columns
                IntZaehler += 1
                If IntZaehler <> 1 Then strBSpalten.Append(";")
                strBSpalten.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next
            subWriteString("frmAdressenSMMulti_dgvAdressen_SI", strBSpalten.ToString, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return
        End Try
    End Sub

    Private Sub frmAdressenSMMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, OK or Cancel, so the layout is always saved.
        Call subSchreibenSettings()
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs)
        Call subSuchen()
    End Sub
    Public Sub subSuchen()
        Try
            If txbSuchbegriff.Text.Trim.Length > 0 Then
                Dim strSuch As String = frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text)
                ' Each listed column is matched anywhere in its text against the prepared search
                ' term; the OR group is placed in parentheses so that the AdressenIdent > 0
                ' condition applies to all of it.
                Dim strFilter As String = "Adressennummer LIKE '%" & strSuch & "%' OR Matchcode LIKE '%" & strSuch & "%' OR Adresse LIKE '%" & strSuch & "%' OR Adresse2 LIKE '%" & strSuch & "%' OR Strasse LIKE '%" & strSuch & "%' OR Postleitzahl LIKE '%" & strSuch & "%' OR Telefon LIKE '%" & strSuch & "%' OR Fax LIKE '%" & strSuch & "%' OR Status LIKE '%" & strSuch & "%' OR Ort LIKE'%" & strSuch & "%'"
                bsAdressenSMMulti.Filter = "AdressenIdent > 0 And (" & strFilter & ")"

            Else
                Windows.Forms.MessageBox.Show("Der Suchtext darf nicht leer sein!" & vbCrLf & vbCrLf & "Bitte den Eintrag kontrollieren!", "Kontrolle Suchtext", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbSuchbegriff.Focus()
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSuchen", CStr(Err.Number), Err.Description, "Fehler beim Suchen"}, "Suchtext", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Clearing the text afterwards raises TextChanged, so the filter that remains is the one
        ' fctCreateFilterText returns for empty text.
        bsAdressenSMMulti.Filter = "AdressenIdent > 0"
        txbSuchbegriff.Text = ""
    End Sub

    ''' <summary>
    ''' A right-click on a data row moves the BindingSource position to that row; header clicks have
    ''' a negative row index and are ignored.
    ''' </summary>
    Private Sub dgvAdressen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvAdressen.CellMouseDown
        Try
            'Die Rechte Maustaste wählt die Zeile aus
            If (e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0) Then
                'Positionieben mit der rechten Maustaste, da dies unabhängig von der Zelle in der Zeile ist. (möchte man wirklich die Zeile(Kunde))
                bsAdressenSMMulti.Position = e.RowIndex
            End If
        Catch ex As Exception
            MessageBox.Show(Me.Name & " dgvAdressen_CellMouseDown")
        End Try

    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        ' Every change to the search text replaces the whole filter, including the base filter set
        ' in Load.
        bsAdressenSMMulti.Filter = fctCreateFilterText(dgvAdressen, txbSuchbegriff.Text)
    End Sub
End Class
