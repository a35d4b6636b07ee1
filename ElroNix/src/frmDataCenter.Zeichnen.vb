' Draws the status columns of the dgvDaten grid as icons or small squares instead of text. The
' column and the picture depend on the current data group held in strDatenGruppe and on the cell's
' value. The CellPainting handler paints the cell background with its selection state, hands the
' cell to subZeichnenImage or subZeichnenRechteck, and sets Handled so the grid skips its own
' drawing. The raw value, or "Andere", goes into the cell's tooltip, and cells that match no rule
' keep the grid's default painting. Option Compare Text makes every string comparison in this file
' case-insensitive, so "aktiv" picks the same icon as "Aktiv".
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region " Events "
    ''' <summary>
    ''' Zeichnet je nach Eigenschaft des Datensatzes eine Aktion.
    ''' z.B. wird der Status eines Datensatzes als farbiges Symbol gezeichnet
    ''' </summary>
    Private Sub dgvDaten_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)

        ' Header cells report index -1, so row and column headers are left to the grid and keep
        ' their normal look.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' Cells without a value, such as the new-row line, keep the grid's default painting.
        If e.Value Is Nothing Then Exit Sub

        Dim bmp As Image
        Dim bSelected As Boolean

        ' The data group decides which columns get custom drawing. A group not listed here gets
        ' default painting in every column.
        Select Case strDatenGruppe
            Case "Artikel", "Adressen", "Lieferanten"
                If dgvDaten.Columns(e.ColumnIndex).Name = "Status" Then '------| Setzt den ImageStream|------------------------------------------------------------------------------------------
                    ' Selected is one flag in the combined State value, so it is masked out rather
                    ' than compared directly. Passing it to PaintBackground keeps the selection
                    ' highlight behind the icon.
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Status values arrive either spelled out or as short codes (A, TG, G), and
                    ' both forms map to the same icon.
                    Select Case e.Value.ToString '------| Filtert die verschiedenen Buchungsstati |--------------------------------------------------------------------------

                        Case "Aktiv", "A"
                            bmp = My.Resources.Button34_16_Green1
                            ' The tooltip is reassigned on every repaint of the cell, so it
                            ' follows the current value.
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Temporär gesperrt", "TG"
                            bmp = My.Resources.Button34_16_Yellow
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Gesperrt", "G"
                            bmp = My.Resources.Button34_16_Red
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else
                            bmp = My.Resources.Button34_16_Blue
                            ' Unrecognised values show "Andere" as their tooltip instead of the
                            ' raw value, unlike the MahnStatus and OffenePosten fallbacks, which
                            ' keep the value itself.
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
                    End Select

                    subZeichnenImage(e, bmp)
                    ' Handled stops the grid from painting the cell again, which would cover the
                    ' icon with the value text.
                    e.Handled = True
                End If

            Case "Mahnungen"
                ' The three column checks in this group are independent Ifs, but a cell belongs to
                ' one column with one name, so at most one block paints it.
                If dgvDaten.Columns(e.ColumnIndex).Name = "MahnStatus" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    Select Case e.Value.ToString
                        Case "Aktiv"
                            bmp = My.Resources.Button9_16_16_Green  'Grün 
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Bezahlt"
                            bmp = My.Resources.Button9_16_16_White  'Weiß
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Vorschlag"
                            bmp = My.Resources.Button9_16_16_Blue  'Blau
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Abbruch"
                            bmp = My.Resources.Button9_16_16_Red 'Rot
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Undefiniert"
                            bmp = My.Resources.Button9_16_16_Orange 'Orange
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Hinweis"
                            bmp = My.Resources.Button9_16_16_Yellow 'Gelb
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else 'Kein Status
                            bmp = My.Resources.Button9_16_16_Purple 'Lila
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    End Select

                    subZeichnenImage(e, bmp)

                    e.Handled = True
                End If

                ' Same colour mapping as the open-items and invoice groups: green paid, yellow
                ' partly paid, red open, blue anything else.
                If dgvDaten.Columns(e.ColumnIndex).Name = "BuchungsStatus" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    Select Case e.Value.ToString '------| Filtert die verschiedenen Buchungsstati |--------------------------------------------------------------------------
                        Case "Bezahlt"
                            bmp = My.Resources.Button34_16_Green1
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Teils bezahlt"
                            bmp = My.Resources.Button34_16_Yellow
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Offen"
                            bmp = My.Resources.Button34_16_Red
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else
                            bmp = My.Resources.Button34_16_Blue
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Andere"
                    End Select

                    subZeichnenImage(e, bmp)
                    e.Handled = True
                End If

                ' Only the three known dunning actions get an icon.
                If dgvDaten.Columns(e.ColumnIndex).Name = "DoNextLevel" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    Select Case e.Value.ToString '------| Filtert die verschiedenen Buchungsstati |--------------------------------------------------------------------------
                        Case "Mahnstufe erhöhen"
                            bmp = My.Resources.Alarm_Up_16
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Mahnzeit läuft"
                            bmp = My.Resources.Clock_16
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Erledigt"
                            bmp = My.Resources.Ok_Blue_16
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else
                            ' Leaving before Handled is set lets the grid paint the cell normally,
                            ' so unknown actions show as plain text and bmp is never drawn
                            ' unassigned.
                            Exit Sub
                    End Select
                    subZeichnenImage(e, bmp)
                    e.Handled = True
                End If

            Case "OffenePosten"
                If dgvDaten.Columns(e.ColumnIndex).Name = "BuchungsStatus" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' The fallback tooltip here keeps the raw value rather than "Andere".
                    Select Case e.Value.ToString '------| Filtert die verschiedenen Buchungsstati |--------------------------------------------------------------------------
                        Case "Bezahlt"
                            bmp = My.Resources.Button34_16_Green1
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Teils bezahlt"
                            bmp = My.Resources.Button34_16_Yellow
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Offen"
                            bmp = My.Resources.Button34_16_Red
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else
                            bmp = My.Resources.Button34_16_Blue
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                    End Select

                    subZeichnenImage(e, bmp)
                    e.Handled = True
                End If

            ' All six document groups share the Gruppe marker below, but only invoices also get
            ' the BuchungsStatus icon.
            Case "Rechnungen", "Gutschriften", "Angebote", "AuftBest", "Bestellungen", "Lieferscheine" '------| Buchungsstati der Rechnung und nachfolgende Stati |----------------------------------------------------------------------
                If strDatenGruppe = "Rechnungen" Then
                    If dgvDaten.Columns(e.ColumnIndex).Name = "BuchungsStatus" Then
                        bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                        e.PaintBackground(e.CellBounds, bSelected)

                        Select Case e.Value.ToString
                            Case "Bezahlt"
                                bmp = My.Resources.Button34_16_Green1
                                dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            Case "Teils bezahlt"
                                bmp = My.Resources.Button34_16_Yellow
                                dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            Case "Offen"
                                bmp = My.Resources.Button34_16_Red
                                dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            Case Else
                                bmp = My.Resources.Button34_16_Blue
                                dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        End Select

                        subZeichnenImage(e, bmp)
                        e.Handled = True
                    End If
                End If

                If dgvDaten.Columns(e.ColumnIndex).Name = "Gruppe" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Trim lets values with surrounding spaces, such as "Alternativ  ", still
                    ' match. The Notizen and Ansprechpartner branches compare untrimmed, so padded
                    ' values there land in Case Else.
                    Select Case e.Value.ToString.Trim
                        Case "Alternativ"
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                            ' Alternative positions get a filled square, and all other values get
                            ' an outlined one.
                            subZeichnenRechteck(e, True)

                        Case Else
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                            subZeichnenRechteck(e, False)
                    End Select

                    ' No image is involved here; the square drawn above is the whole content, and
                    ' Handled keeps the text from being drawn over it.
                    e.Handled = True
                End If

            Case "Notizen"
                If dgvDaten.Columns(e.ColumnIndex).Name = "Gruppe" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Global notes get a filled square, and every other value gets an outlined
                    ' one.
                    Select Case e.Value.ToString
                        Case "Global" 'Rot
                            bmp = My.Resources.Button34_16_Red
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            subZeichnenRechteck(e, True)
                        Case Else 'Gelb
                            bmp = My.Resources.Button34_16_Yellow
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            subZeichnenRechteck(e, False)
                    End Select

                    e.Handled = True
                End If

            Case "AlternativAdressen"
                If dgvDaten.Columns(e.ColumnIndex).Name = "Gruppe" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Supplier addresses are marked with a filled square, and all others with an
                    ' outline.
                    Select Case e.Value.ToString.Trim
                        Case "Lieferant"
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                            subZeichnenRechteck(e, True)
                        Case Else
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                            subZeichnenRechteck(e, False)
                    End Select

                    e.Handled = True
                End If

            Case "Ansprechpartner"
                If dgvDaten.Columns(e.ColumnIndex).Name = "Gruppe" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Unlike the alternative-address branch, the value is not trimmed here, so
                    ' "Lieferant " with a trailing space gets the outlined square.
                    Select Case e.Value.ToString
                        Case "Lieferant"
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                            subZeichnenRechteck(e, True)

                        Case Else
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                            subZeichnenRechteck(e, False)
                    End Select

                    e.Handled = True
                End If

            Case "Wiedervorlagen"
                If dgvDaten.Columns(e.ColumnIndex).Name = "Prioritaet" Then
                    bSelected = ((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected)
                    e.PaintBackground(e.CellBounds, bSelected)

                    ' Priority picks a 24-pixel bookmark colour, and unknown or empty priorities
                    ' get green.
                    Select Case e.Value.ToString.Trim
                        Case "Niedrig"
                            bmp = My.Resources.Bookmark_Blue_24
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Normal"
                            bmp = My.Resources.Bookmark_Yellow_24
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case "Hoch"
                            bmp = My.Resources.Bookmark_Red_24
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString
                        Case Else
                            bmp = My.Resources.Bookmark_Green_24
                            dgvDaten.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = e.Value.ToString

                    End Select

                    ' Wert 4 lifts the 24-pixel bookmark so its top lands at CellBounds.Y + 2 - 4.
                    ' For a cell at Y = 100, the icon spans rows 98 to 121.
                    subZeichnenImage(e, bmp, 4)

                    e.Handled = True
                End If

                ' Every part except Background is listed, so e.Paint below draws border, content
                ' and the rest on top of the SlateGray fill without painting the normal back
                ' colour over it.
                Dim paintParts As DataGridViewPaintParts = DataGridViewPaintParts.Border Or DataGridViewPaintParts.ContentBackground Or DataGridViewPaintParts.ContentForeground Or _
                     DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground

                If dgvDaten.Columns(e.ColumnIndex).Name = "ZielDatum" Then
                    ' Empty or non-date values leave the cell to default painting.
                    If Not IsDate(e.Value) Then Exit Sub

                    ' e.Value is an Object, converted to String for Parse implicitly.
                    Dim d As DateTime = DateTime.Parse(e.Value)
                    ' Only the date parts are compared, so a due date of today counts as reached
                    ' whatever its time. Today at 15:00 gives d.Date equal to today and the cell
                    ' is greyed, while tomorrow's date falls through to default painting.
                    If d.Date <= Date.Now.Date Then
                        Dim myBrush As New SolidBrush(Color.SlateGray)
                        e.Graphics.FillRectangle(myBrush, e.CellBounds)
                        myBrush.Dispose()

                        ' The custom back colour goes first and the standard parts on top, keeping
                        ' text and border visible.
                        e.Paint(e.CellBounds, paintParts)

                        e.Handled = True
                    End If
                End If

        End Select
    End Sub
#End Region

#Region " Sonstige Subs "

    ''' <summary>
    ''' Draws the image at its own size, horizontally centred, with its top edge 2 pixels below the
    ''' cell's top minus Wert. The divisions yield Doubles that are narrowed to Integer for
    ''' Rectangle with banker's rounding. For example, cell X = 100, Width = 61 and a 16-pixel icon
    ''' give 100 + 30.5 - 8 = 122.5, which becomes 122.
    ''' </summary>
    Public Sub subZeichnenImage(e As DataGridViewCellPaintingEventArgs, Image As Image, Optional Wert As Integer = 0)
        e.Graphics.DrawImage(Image, New Rectangle((e.CellBounds.X + (e.CellBounds.Width / 2) - (Image.Width / 2)), (e.CellBounds.Y + 2) - Wert, Image.Width, Image.Height))

    End Sub

    ''' <summary>
    ''' Outlines a 10 by 10 SteelBlue circle, centred horizontally and 4 pixels below the cell's
    ''' top. HighQuality smoothing anti-aliases the curve.
    ''' </summary>
    Public Sub subZeichnenKreis(e As DataGridViewCellPaintingEventArgs)

        Dim myPen As New Pen(Color.SteelBlue, 1.0F)
        Dim myBrush As New SolidBrush(Color.SteelBlue)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        e.Graphics.DrawEllipse(myPen,
                               New Rectangle(e.CellBounds.X + (e.CellBounds.Width / 2) - 5, (e.CellBounds.Y + 4), 10, 10))
        ' Pen and brush are GDI+ objects created anew on each call, so they are released right
        ' after drawing.
        myPen.Dispose()
        myBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Draws one SteelBlue line from (X, X2) to (Y, Y2). For a cell at X = 100 with Width 40, that
    ''' is from (115, 4) to (14, 10).
    ''' </summary>
    Public Sub subZeichnenDreieck(e As DataGridViewCellPaintingEventArgs)
        Dim myPen As New Pen(Color.SteelBlue, 1.0F)
        Dim myBrush As New SolidBrush(Color.SteelBlue)

        Dim X As Integer = CInt(e.CellBounds.X + (e.CellBounds.Width / 2) - 5)
        Dim Y As Integer
        Dim X2 As Integer = 4
        Dim Y2 As Integer
        Y = CInt((e.CellBounds.Width / 2) - 6)
        Y2 = 10

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.DrawLine(myPen, X, X2, Y, Y2)
        myPen.Dispose()
        myBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a 12 by 12 SteelBlue square 3 pixels below the cell's top, horizontally centred. For
    ''' example, cell X = 200, Width = 50 gives a left edge of 200 + 25 - 6 = 219. Fuellen chooses a
    ''' solid fill or a 1-pixel outline. The outline reaches one pixel further right and down than
    ''' the fill, because GDI+ draws the pen along the rectangle's right and bottom edges.
    ''' </summary>
    Public Sub subZeichnenRechteck(e As DataGridViewCellPaintingEventArgs, Fuellen As Boolean)
        Dim myPen As New Pen(Color.SteelBlue, 1.0F)
        Dim myBrush As New SolidBrush(Color.SteelBlue)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        If Fuellen Then
            e.Graphics.FillRectangle(myBrush,
                                   New Rectangle(e.CellBounds.X + (e.CellBounds.Width / 2) - 6, (e.CellBounds.Y + 3), 12, 12))
        Else
            e.Graphics.DrawRectangle(myPen,
                                   New Rectangle(e.CellBounds.X + (e.CellBounds.Width / 2) - 6, (e.CellBounds.Y + 3), 12, 12))
        End If
        ' A new pen and brush are created on every call, so both are disposed once the square is
        ' drawn.
        myPen.Dispose()
        myBrush.Dispose()

    End Sub

#End Region

End Class
