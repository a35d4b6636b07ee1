' Handles part of a settings form. Keyboard and context-menu commands on the detail grid go to
' subShowFENBETODetails with a mode string (EDIT, DEL, NEW, COPY), and check boxes and radio
' buttons decide which related controls are enabled or visible. Three print graphics (first-page
' header, following-page header and footer) are assigned, cleared and previewed through settings
' keys that are read with fctReadString and written with subWriteString. On closing, the form
' saves design settings in every case, but saves content settings only when strClose says so.
' Saved layout is restored, and a zero or empty stored value means "keep the designer default".
' Option Compare Text makes every string equality test below ignore case.
Option Compare Text

Imports System.IO
Imports ElroNix.modDB

Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter, Delete and Insert map to the EDIT, DEL and NEW modes. Any other key is left to the
    ''' grid's own handling.
    ''' </summary>
    Private Sub dgvFENBETODetails_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvFENBETODetails.KeyDown

        ' Marking the key handled keeps the grid from running its own Enter and Delete handling,
        ' so the key acts only through subShowFENBETODetails.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call subShowFENBETODetails("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            Call subShowFENBETODetails("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowFENBETODetails("NEW")
        End If

    End Sub
    ''' <summary>
    ''' The context-menu items call the same dispatcher as the keyboard handler, so both paths
    ''' behave the same for a given mode.
    ''' </summary>
    Private Sub cmstFENBETODetailsEinstellungen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miBearbeiten.Click
        Call subShowFENBETODetails("EDIT")
    End Sub
    Private Sub cmstFENBETODetailsEinstellungen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miNeu.Click
        Call subShowFENBETODetails("NEW")
    End Sub
    Private Sub cmstFENBETODetailsEinstellungen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miLoeschen.Click
        Call subShowFENBETODetails("DEL")
    End Sub
    ''' <summary>
    ''' The KeyDown handler has no key for COPY, so in this code this menu item is its only entry
    ''' point.
    ''' </summary>
    Private Sub cmstFENBETODetailsEinstellungen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miKopieren.Click
        Call subShowFENBETODetails("COPY")
    End Sub
    ''' <summary>
    ''' Moves the binding source to the row under a right click before the context menu acts. The
    ''' menu commands then work on the clicked row, not on the row that was selected before.
    ''' </summary>
    Private Sub dgvFENBETODetails_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFENBETODetails.CellMouseDown

        ' Clicks on a column header report RowIndex -1, so they leave the current position
        ' unchanged.
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsFENBETODetailsMulti.Position = e.RowIndex
        End If
    End Sub

    Private Sub chbStrgMeVariabel_CheckedChanged(sender As Object, e As EventArgs) Handles chbStrgMeVariabel.CheckedChanged
        Call AnzeigeMe()
    End Sub

    ''' <summary>
    ''' Shows or hides the second panel of scArtikelMeAlle and relabels the first. When checked, the
    ''' first panel stands for the selling unit only. When unchecked, the second panel is collapsed
    ''' and the label says that one unit covers VK, EK and stock.
    ''' </summary>
    Private Sub AnzeigeMe()
        If chbStrgMeVariabel.Checked Then
            lblVerkaufsMe.Text = "Verkaufs-Me"
            scArtikelMeAlle.Panel2Collapsed = False
        Else
            lblVerkaufsMe.Text = "Mengeneinheit für VK, EK und Lager"
            scArtikelMeAlle.Panel2Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, whatever way the form is closed.
    ''' </summary>
    Private Sub frmEinstellungen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The settings tables are written back only when strClose equals Uebernehmen. On any other
        ' close, edits to them are not saved through daSettingPool.
        If strClose = "Uebernehmen" Then
            Call subSchreibenSettings()
            ' subSchreibenSettings runs first, so the tables hold the control values before the
            ' change check. Update is called for a table only when fctHatGeaendert returns True
            ' for it.
            If fctHatGeaendert(dsSettingPool, "AnwenderSets", "EDIT", "") Then daSettingPool.Update(dsSettingPool, "AnwenderSets")
            If fctHatGeaendert(dsSettingPool, "SystemSets", "EDIT", "") Then daSettingPool.Update(dsSettingPool, "SystemSets")
        End If
        ' Sits outside the If, so size, location and layout are saved even when the content
        ' changes are discarded.
        Call subSchreibenDesignSettings()
    End Sub
    ''' <summary>
    ''' Recomputes every enabled state from the current control values, so the same result comes out
    ''' whichever of the four controls triggered it.
    ''' </summary>
    Sub subPositionen()
        ' txbDefPosTZ is editable only while chbDefPosMitHG is checked.
        If chbDefPosMitHG.Checked Then txbDefPosTZ.Enabled = True Else txbDefPosTZ.Enabled = False

        If rbNumerisch.Checked Then
            chbDefPosAutoNum.Enabled = True
            cbDefPosStufung.Enabled = True
            txbDefPosStartwert.Enabled = True
            chbDefPosLeadingZero.Enabled = True
            ' If this changes rbAlpha, its CheckedChanged handler runs subPositionen again. That
            ' nested pass takes the same branch and changes nothing more, so the recursion stops.
            rbAlpha.Checked = False
            chbDefPosCapitalsOnly.Enabled = False
        Else
            chbDefPosAutoNum.Enabled = False
            cbDefPosStufung.Enabled = False
            txbDefPosStartwert.Enabled = False
            chbDefPosLeadingZero.Enabled = False
            rbAlpha.Checked = True
            chbDefPosCapitalsOnly.Enabled = True
        End If

        ' This block runs after the one above and overrides it for Stufung and Startwert. For
        ' example, with numeric mode on but auto-numbering off, the first block enables both
        ' controls, and this block disables them again.
        If chbDefPosAutoNum.Checked = True And rbNumerisch.Checked = True Then
            cbDefPosStufung.Enabled = True
            txbDefPosStartwert.Enabled = True
        Else
            cbDefPosStufung.Enabled = False
            txbDefPosStartwert.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A single handler covers all four controls, because any one of them can change the enabled
    ''' states computed in subPositionen.
    ''' </summary>
    Private Sub chbDefPosMitHG_CheckedChanged(sender As Object, e As EventArgs) Handles chbDefPosMitHG.CheckedChanged, rbAlpha.CheckedChanged, rbNumerisch.CheckedChanged, chbDefPosAutoNum.CheckedChanged
        Call subPositionen()
    End Sub
    ''' <summary>
    ''' Checks the start value against the step (Stufung) and the number of digits (Stellen). Each
    ''' failing check only shows a message and returns; the entered text is kept as it is.
    ''' </summary>
    Private Sub txbDefPosStartwert_Leave(sender As Object, e As EventArgs)
        Dim dblAnzahl As Double
        ' The first check is that the start value is at least one step. The second is that it is
        ' an exact multiple of the step. For example, with Stufung 10, the value 5 fails the first
        ' check and 15 fails the second.
        If CInt(txbDefPosStartwert.Text) < CInt(cbDefPosStufung.Text) Then
            MessageBox.Show("Der Startwert ist kleiner als" & vbCrLf &
                            "die Stufung!" & vbCrLf & vbCrLf &
                            "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        ElseIf CInt(txbDefPosStartwert.Text) Mod CInt(cbDefPosStufung.Text) <> 0 Then
            MessageBox.Show("Der Startwert läßt sich nicht" & vbCrLf &
                            "ganzzahlig durch die Stufung teilen!" & vbCrLf & vbCrLf &
                            "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        End If
        ' PadRight builds the largest number with the chosen digit count: 3 gives "999", 4 gives
        ' "9999". A count of 1 or 0 leaves "9" unchanged.
        Dim strNine As String = "9"
        strNine = strNine.PadRight(CInt(cbDefPosStellen.Text), "9"c)

        ' Counts how many steps fit between the start value and the maximum, keeping the fraction.
        ' With 3 digits, Startwert 10 and Stufung 10, the result is (999-10)/10 = 98.9, which
        ' passes. With Startwert 600, it is 39.9, which is below 50 and is rejected.
        dblAnzahl = (CInt(strNine) - CInt(txbDefPosStartwert.Text)) / CDbl(cbDefPosStufung.Text)
        If dblAnzahl < 50 Then
            MessageBox.Show("Es sind bei diesen Einstellungen" & vbCrLf &
                            "weniger als 50 Positionen möglich!" & vbCrLf & vbCrLf &
                            "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Lets digits through and blocks any other typed character by marking it handled.
    ''' </summary>
    Private Sub txbDefPosStartwert_KeyPress(sender As Object, e As KeyPressEventArgs)
        Select Case e.KeyChar
            ' This case has an empty body, so Backspace is not marked handled and still deletes
            ' characters.
            Case ChrW(Keys.Back)
            Case Else
                If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub btnBildZuweisen_Click(sender As Object, e As EventArgs) Handles btnBildZuweisen.Click
        Call subBildZuweisen()
    End Sub
    ''' <summary>
    ''' The placeholder text stops the method before the dialog opens. After a file is picked, its
    ''' full path is stored under the key for the selected graphic type, with scope S.
    ''' </summary>
    Sub subBildZuweisen()
        Try
            If cbGrafik.Text = "-- Bitte auswählen --" Then
                MessageBox.Show("Sie haben keine Grafik gewählt!")
                Exit Sub
            End If
            Dim openFileDialog As New OpenFileDialog
            openFileDialog.Filter = "Alle Bilddateien|*.bmp;*.jpg;*.jpeg;*.gif;*.png"
            If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txbBildName.Text = openFileDialog.FileName
                ' If cbGrafik shows some text other than these three, txbBildName still shows the
                ' chosen path, but no setting is written.
                If cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    Call subWriteString("DefDruckKopfgrafikErsteSeite", openFileDialog.FileName, "S"c, Nothing)
                ElseIf cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    Call subWriteString("DefDruckKopfgrafikFolgeseiten", openFileDialog.FileName, "S"c, Nothing)
                ElseIf cbGrafik.Text = "Fußgrafik" Then
                    Call subWriteString("DefDruckFussgrafik", openFileDialog.FileName, "S"c, Nothing)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler beim Zuweisen einer Grafik-Datei", "Lesefehler")
        End Try

    End Sub

    ''' <summary>
    ''' Despite the method name, this is wired to SelectedValueChanged, not TextChanged.
    ''' </summary>
    Private Sub cbGrafik_TextChanged(sender As Object, e As EventArgs) Handles cbGrafik.SelectedValueChanged
        Call subNamenAnzeigen()
    End Sub
    ''' <summary>
    ''' Shows the stored file name for the selected graphic type and, in one case, previews it.
    ''' </summary>
    Sub subNamenAnzeigen()
        Try
            ' Does nothing unless intStart equals 1.
            If intStart = 1 Then
                Dim strGrafikspfad As String = fctReportsVerzWithBackslash()
                If cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    txbBildName.Text = fctReadString("DefDruckKopfgrafikErsteSeite", "S"c, Nothing)
                    Dim strStandardGrafik As String = fctReadString("DefDruckKopfgrafikErsteSeite", "S"c, Nothing)
                    ' Only a stored value that is exactly the bare default file name gets the
                    ' reports folder prepended and a preview. For example,
                    ' "KopfgrafikErsteSeite.png" becomes the folder path plus that name, and the
                    ' picture is loaded. A full path stored by subBildZuweisen is shown as it is,
                    ' without a preview.
                    If strStandardGrafik.Length > 0 Then
                        If strStandardGrafik = "KopfgrafikErsteSeite.png" Then
                            txbBildName.Text = strGrafikspfad & "KopfgrafikErsteSeite.png"
                            Call subBildAnzeigen()
                        End If
                    End If
                ElseIf cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    ' Same pattern as above, with the following-page key and its default file
                    ' name.
                    txbBildName.Text = fctReadString("DefDruckKopfgrafikFolgeseiten", "S"c, Nothing)
                    Dim strStandardGrafik As String = fctReadString("DefDruckKopfgrafikFolgeseiten", "S"c, Nothing)
                    If strStandardGrafik.Length > 0 Then
                        If strStandardGrafik = "KopfgrafikFolgeseiten.png" Then
                            txbBildName.Text = strGrafikspfad & "KopfgrafikFolgeseiten.png"
                            Call subBildAnzeigen()
                        End If
                    End If
                ElseIf cbGrafik.Text = "Fußgrafik" Then
                    ' Same pattern again, with the footer key and Fussgrafik.png.
                    txbBildName.Text = fctReadString("DefDruckFussgrafik", "S"c, Nothing)
                    Dim strStandardGrafik As String = fctReadString("DefDruckFussgrafik", "S"c, Nothing)
                    If strStandardGrafik.Length > 0 Then
                        If strStandardGrafik = "Fussgrafik.png" Then
                            txbBildName.Text = strGrafikspfad & "Fussgrafik.png"
                            Call subBildAnzeigen()
                        End If
                    End If
                Else : MessageBox.Show("Keine Grafik ausgewählt")
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes an empty string to the selected graphic's key and clears the text box. pbGrafik is
    ''' not touched, so the last previewed image stays visible.
    ''' </summary>
    Private Sub btnBildLeeren_Click(sender As Object, e As EventArgs) Handles btnBildLeeren.Click
        Try
            ' Also guarded by intStart = 1, like subNamenAnzeigen.
            If intStart = 1 Then
                If cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    Call subWriteString("DefDruckKopfgrafikErsteSeite", "", "S"c, Nothing)
                    txbBildName.Text = ""
                ElseIf cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    Call subWriteString("DefDruckKopfgrafikFolgeseiten", "", "S"c, Nothing)
                    txbBildName.Text = ""
                ElseIf cbGrafik.Text = "Fußgrafik" Then
                    Call subWriteString("DefDruckFussgrafik", "", "S"c, Nothing)
                    txbBildName.Text = ""
                Else : MessageBox.Show("Keine Grafik ausgewählt")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Leeren des Grafik-Namens!")
        End Try
    End Sub
    Private Sub btnBildAnzeigen_Click(sender As Object, e As EventArgs) Handles btnBildAnzeigen.Click
        Call subBildAnzeigen()
    End Sub
    ''' <summary>
    ''' Loads the file named in txbBildName into pbGrafik. If File.Exists is false, for example
    ''' because the name is empty or the path is missing, only a message is shown.
    ''' </summary>
    Sub subBildAnzeigen()
        Try
            If File.Exists(txbBildName.Text) Then
                ' The old image is detached from the PictureBox before it is disposed, so the
                ' control never paints an image that has already been freed.
                Dim imgAlt As Image = pbGrafik.Image
                pbGrafik.Image = Nothing
                If imgAlt IsNot Nothing Then imgAlt.Dispose()
                ' GDI+ needs a Bitmap built from a stream to keep that stream open for its whole
                ' lifetime. Copying it into a new Bitmap lets both Using blocks close the stream
                ' right away, and the image file is not held open afterwards.
                Using stream As New System.IO.FileStream(txbBildName.Text, FileMode.Open, FileAccess.Read)
                    Using bmpTemp As New Bitmap(stream)
                        pbGrafik.Image = New Bitmap(bmpTemp)
                    End Using
                End Using
                ' All three branches set the same caption. Any other combo text leaves gbGrafik's
                ' caption unchanged.
                If cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    gbGrafik.Text = "Externe Grafik vom Typ: " & cbGrafik.Text
                ElseIf cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    gbGrafik.Text = "Externe Grafik vom Typ: " & cbGrafik.Text
                ElseIf cbGrafik.Text = "Fußgrafik" Then
                    gbGrafik.Text = "Externe Grafik vom Typ: " & cbGrafik.Text
                End If
            Else : MessageBox.Show("Der Dateiname der Grafik ist entweder leer oder nicht vorhanden!")
            End If
        Catch ex As Exception
            ' Shows the full exception text, stack trace included.
            MessageBox.Show("Wert: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Restores the form's size and location and the column order and widths of both FENBETO grids
    ''' from the settings stored with scope A.
    ''' </summary>
    Sub subLesenDesignSettings()

        Try
            Dim sizeForm As Size = fctReadSize("frmEinstellungen_Size", "A"c, Nothing)
            ' An empty stored size is taken to mean nothing was saved. In that case the location
            ' and grid layouts are skipped as well, and the designer defaults stay.
            If Not sizeForm.IsEmpty Then
                Me.Size = fctReadSize("frmEinstellungen_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmEinstellungen_Location", "A"c, Nothing)

                ' The stored layout is a semicolon-separated list of Name:DisplayIndex:Width
                ' entries. For example, "colA:0:120;colB:1:80" puts colA first at 120 pixels and
                ' colB second at 80 pixels.
                Dim strDG = fctReadString("frmEinstellungen_dgvFENBETO_SI", "A"c, Nothing)
                Dim strDGColumns() As String = strDG.Split(";"c)

                For Each str As String In strDGColumns
                    Dim strDGColWidth() As String = str.Split(":"c)
                    With dgvFENBETO.Columns(strDGColWidth(0))
                        .DisplayIndex = CInt(strDGColWidth(1))
                        ' Width is applied only to columns that are not auto-sized, because an
                        ' auto-size mode would recompute the width anyway.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strDGColWidth(2))
                        End If
                    End With
                Next

                ' The detail grid uses the same format under its own key.
                Dim strFENBETODe = fctReadString("frmEinstellungen_dgvFENBETODetails_SI", "A"c, Nothing)
                Dim strDGColumnsFENBETODe() As String = strFENBETODe.Split(";"c)

                For Each str As String In strDGColumnsFENBETODe
                    Dim strDGColWidth() As String = str.Split(":"c)
                    With dgvFENBETODetails.Columns(strDGColWidth(0))
                        .DisplayIndex = CInt(strDGColWidth(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strDGColWidth(2))
                        End If
                    End With
                Next

            End If


        Catch ex As Exception
            ' Any parse or lookup error lands here. After the error message, the stored size is
            ' set to 0,0.
            Dim strFehler As String = "Lesen Einstellungen"
            Call fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Fehler beim Lesen der Einstellungen"}, strFehler, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Size(0,0) is empty, so on the next load the IsEmpty check skips the whole restore,
            ' and the broken layout is not applied again.
            Call subWriteSize("frmEinstellungen_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True

        End Try

    End Sub
    ''' <summary>
    ''' For each splitter, a stored value of 0 keeps the distance the container already has, and any
    ''' other value replaces it. Each key is read twice: once for the test and once for the value.
    ''' </summary>
    Sub subLesenDesignSettingsSplitContainer()

        Try

            ' If an assignment throws, the empty Catch ends the method at that line. Every
            ' splitter after it then keeps its current distance.
            scSicherheit.SplitterDistance = If(fctReadInt32("frmEinstellungen_scSicherheit_SD", "A"c, Nothing) = 0, scSicherheit.SplitterDistance, fctReadInt32("frmEinstellungen_scSicherheit_SD", "A"c, Nothing))
            scNKStammdaten1.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKStammdaten1_SD", "A"c, Nothing) = 0, scNKStammdaten1.SplitterDistance, fctReadInt32("frmEinstellungen_scNKStammdaten1_SD", "A"c, Nothing))
            scNKStammdaten2.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKStammdaten2_SD", "A"c, Nothing) = 0, scNKStammdaten2.SplitterDistance, fctReadInt32("frmEinstellungen_scNKStammdaten2_SD", "A"c, Nothing))
            scNKAdressen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAdressen_SD", "A"c, Nothing) = 0, scNKAdressen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAdressen_SD", "A"c, Nothing))
            scNKArtikel.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKArtikel_SD", "A"c, Nothing) = 0, scNKArtikel.SplitterDistance, fctReadInt32("frmEinstellungen_scNKArtikel_SD", "A"c, Nothing))
            scNKLieferanten.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKLieferanten_SD", "A"c, Nothing) = 0, scNKLieferanten.SplitterDistance, fctReadInt32("frmEinstellungen_scNKLieferanten_SD", "A"c, Nothing))
            scNKDokumente1.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKDokumente1_SD", "A"c, Nothing) = 0, scNKDokumente1.SplitterDistance, fctReadInt32("frmEinstellungen_scNKDokumente1_SD", "A"c, Nothing))
            scNKDokumente2.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKDokumente2_SD", "A"c, Nothing) = 0, scNKDokumente2.SplitterDistance, fctReadInt32("frmEinstellungen_scNKDokumente2_SD", "A"c, Nothing))
            scNKRechnungen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKRechnungen_SD", "A"c, Nothing) = 0, scNKRechnungen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKRechnungen_SD", "A"c, Nothing))
            scNKGutschriften.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKGutschriften_SD", "A"c, Nothing) = 0, scNKGutschriften.SplitterDistance, fctReadInt32("frmEinstellungen_scNKGutschriften_SD", "A"c, Nothing))
            scNKAngebote.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAngebote_SD", "A"c, Nothing) = 0, scNKAngebote.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAngebote_SD", "A"c, Nothing))
            scNKLieferscheine.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKLieferscheine_SD", "A"c, Nothing) = 0, scNKLieferscheine.SplitterDistance, fctReadInt32("frmEinstellungen_scNKLieferscheine_SD", "A"c, Nothing))
            scNKAuftBest.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAuftBest_SD", "A"c, Nothing) = 0, scNKAuftBest.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAuftBest_SD", "A"c, Nothing))
            scNKBestellungen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKBestellungen_SD", "A"c, Nothing) = 0, scNKBestellungen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKBestellungen_SD", "A"c, Nothing))
            scQualitaeten.SplitterDistance = If(fctReadInt32("frmEinstellungen_scQualitaeten_SD", "A"c, Nothing) = 0, scQualitaeten.SplitterDistance, fctReadInt32("frmEinstellungen_scQualitaeten_SD", "A"c, Nothing))
            scLager.SplitterDistance = If(fctReadInt32("frmEinstellungen_scLager_SD", "A"c, Nothing) = 0, scLager.SplitterDistance, fctReadInt32("frmEinstellungen_scLager_SD", "A"c, Nothing))
            scPreise__Rabatte.SplitterDistance = If(fctReadInt32("frmEinstellungen_scPreise__Rabatte_SD", "A"c, Nothing) = 0, scPreise__Rabatte.SplitterDistance, fctReadInt32("frmEinstellungen_scPreise__Rabatte_SD", "A"c, Nothing))
            scRabatte__Format.SplitterDistance = If(fctReadInt32("frmEinstellungen_scRabatte__Format_SD", "A"c, Nothing) = 0, scRabatte__Format.SplitterDistance, fctReadInt32("frmEinstellungen_scRabatte__Format_SD", "A"c, Nothing))
            scFormatierungPreise.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFormatierungPreise_SD", "A"c, Nothing) = 0, scFormatierungPreise.SplitterDistance, fctReadInt32("frmEinstellungen_scFormatierungPreise_SD", "A"c, Nothing))
            scFormatierungRabatte.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFormatierungRabatte_SD", "A"c, Nothing) = 0, scFormatierungRabatte.SplitterDistance, fctReadInt32("frmEinstellungen_scFormatierungRabatte_SD", "A"c, Nothing))
            scFormatierungAllgemeines.SplitterDistance = If(fctReadInt32("frmEinstellungen_scformatierungallgemeines_SD", "A"c, Nothing) = 0, scFormatierungAllgemeines.SplitterDistance, fctReadInt32("frmEinstellungen_scformatierungallgemeines_SD", "A"c, Nothing))
            scFormatierungSkonto.SplitterDistance = If(fctReadInt32("frmEinstellungen_scformatierungskonto_SD", "A"c, Nothing) = 0, scFormatierungSkonto.SplitterDistance, fctReadInt32("frmEinstellungen_scformatierungskonto_SD", "A"c, Nothing))
            scDefaultArtikel.SplitterDistance = If(fctReadInt32("frmEinstellungen_scDefaultArtikel_SD", "A"c, Nothing) = 0, scDefaultArtikel.SplitterDistance, fctReadInt32("frmEinstellungen_scDefaultArtikel_SD", "A"c, Nothing))
            scArtikelMeAlle.SplitterDistance = If(fctReadInt32("frmEinstellungen_scArtikelMeAlle_SD", "A"c, Nothing) = 0, scArtikelMeAlle.SplitterDistance, fctReadInt32("frmEinstellungen_scArtikelMeAlle_SD", "A"c, Nothing))
            scEKMe__LagerMe.SplitterDistance = If(fctReadInt32("frmEinstellungen_scEKMe__LagerMe_SD", "A"c, Nothing) = 0, scEKMe__LagerMe.SplitterDistance, fctReadInt32("frmEinstellungen_scEKMe__LagerMe_SD", "A"c, Nothing))
            scRabattBasis__RabattArt.SplitterDistance = If(fctReadInt32("frmEinstellungen_scRabattBasis__RabattArt_SD", "A"c, Nothing) = 0, scRabattBasis__RabattArt.SplitterDistance, fctReadInt32("frmEinstellungen_scRabattBasis__RabattArt_SD", "A"c, Nothing))
            scArtikelSteuerung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scArtikelSteuerung_SD", "A"c, Nothing) = 0, scArtikelSteuerung.SplitterDistance, fctReadInt32("frmEinstellungen_scArtikelSteuerung_SD", "A"c, Nothing))
            scDefaultAdressen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scDefaultAdressen_SD", "A"c, Nothing) = 0, scDefaultAdressen.SplitterDistance, fctReadInt32("frmEinstellungen_scDefaultAdressen_SD", "A"c, Nothing))
            scTyp__Format.SplitterDistance = If(fctReadInt32("frmEinstellungen_scTyp__Format_SD", "A"c, Nothing) = 0, scTyp__Format.SplitterDistance, fctReadInt32("frmEinstellungen_scTyp__Format_SD", "A"c, Nothing))
            scAdressenSteuerung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scAdressenSteuerung_SD", "A"c, Nothing) = 0, scAdressenSteuerung.SplitterDistance, fctReadInt32("frmEinstellungen_scAdressenSteuerung_SD", "A"c, Nothing))
            scStamm__Positionen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scStamm__Positionen_SD", "A"c, Nothing) = 0, scStamm__Positionen.SplitterDistance, fctReadInt32("frmEinstellungen_scStamm__Positionen_SD", "A"c, Nothing))
            scPositionen__Datenanpassung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scPositionen__Datenanpassung_SD", "A"c, Nothing) = 0, scPositionen__Datenanpassung.SplitterDistance, fctReadInt32("frmEinstellungen_scPositionen__Datenanpassung_SD", "A"c, Nothing))
            scFENBETO.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFENBETO_SD", "A"c, Nothing) = 0, scFENBETO.SplitterDistance, fctReadInt32("frmEinstellungen_scFENBETO_SD", "A"c, Nothing))
            scAllgemeines__Kopfbereich.SplitterDistance = If(fctReadInt32("frmEinstellungen_scAllgemeines_Kopfbereich_SD", "A"c, Nothing) = 0, scAllgemeines__Kopfbereich.SplitterDistance, fctReadInt32("frmEinstellungen_scAllgemeines_Kopfbereich_SD", "A"c, Nothing))
            scKopf__Folgeseite.SplitterDistance = If(fctReadInt32("frmEinstellungen_scKopf__Folgeseite_SD", "A"c, Nothing) = 0, scKopf__Folgeseite.SplitterDistance, fctReadInt32("frmEinstellungen_scKopf__Folgeseite_SD", "A"c, Nothing))
            scFolgeseite__Fuss.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFolgeseite_Fuss_SD", "A"c, Nothing) = 0, scFolgeseite__Fuss.SplitterDistance, fctReadInt32("frmEinstellungen_scFolgeseite_Fuss_SD", "A"c, Nothing))
            scSteuerung__ExterneGrafik.SplitterDistance = If(fctReadInt32("frmEinstellungen_scSteuerung__ExterneGrafik_SD", "A"c, Nothing) = 0, scSteuerung__ExterneGrafik.SplitterDistance, fctReadInt32("frmEinstellungen_scSteuerung__ExterneGrafik_SD", "A"c, Nothing))
            scStrgGrafiken__Drucken.SplitterDistance = If(fctReadInt32("frmEinstellungen_scStrgGrafiken__Drucken_SD", "A"c, Nothing) = 0, scStrgGrafiken__Drucken.SplitterDistance, fctReadInt32("frmEinstellungen_scStrgGrafiken__Drucken_SD", "A"c, Nothing))
            ' This is the last splitter restored. A failure on any earlier line means this one is
            ' never reached.
            scSteuerung__Grafiken.SplitterDistance = If(fctReadInt32("frmEinstellungen_scSteuerung__Grafiken_SD", "A"c, Nothing) = 0, scSteuerung__Grafiken.SplitterDistance, fctReadInt32("frmEinstellungen_scSteuerung__Grafiken_SD", "A"c, Nothing))

        Catch ex As Exception

        End Try

    End Sub

End Class
