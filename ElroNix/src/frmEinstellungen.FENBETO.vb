' Loads two lists from stored procedures into datasets, binds them through binding sources to a
' parent grid and a detail grid, and filters the detail grid in memory to the selected parent row.
' Modal editor forms receive the same tables and binding sources. subDBZugriff has to run before
' the grid handlers and editors, since they use the datasets and binding sources it creates. The
' remaining methods keep the position-numbering controls consistent, store and preview print
' graphics per document group, and restore the window size and column layout. Option Compare Text
' makes the string comparisons with = in this file case-insensitive, including the action codes
' and graphic names.
Option Compare Text
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    Public Sub subDBZugriff()

        ' Runs before strConnectionString is copied, so any change it makes to that value is used
        ' for both queries below.
        subAktuelleDatenbank()

        Dim myConnectionString As String
        Dim i As Integer
        myConnectionString = strConnectionString

        i = 0

        Try
            'FENBETO
            con = New SqlConnection()
            con.ConnectionString = myConnectionString
            ' A fresh DataSet on each call means a repeated call replaces the loaded rows instead
            ' of adding to them, and the binding sources and grids below are rebound to the new
            ' set.
            dsFENBETOMulti = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectFENBETOEinstellungenMulti"
            With cmd.Parameters
                .Add("@FENBETOIdentLast", SqlDbType.Int).Value = 0
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            daFENBETOMulti = New SqlDataAdapter(cmd)
            ' AddWithKey makes the adapter take the primary key from the result, so the table gets
            ' a PrimaryKey and rows can be found by key.
            daFENBETOMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints are off while rows load; switching them back on checks all rows at once
            ' and throws if any row violates them, which leads to the error dialog in the Catch.
            dsFENBETOMulti.EnforceConstraints = False
            i = daFENBETOMulti.Fill(dsFENBETOMulti, "FENBETO")
            dsFENBETOMulti.EnforceConstraints = True

            ' The binding source sits between the dataset and the grid; the mouse, selection and
            ' double-click handlers work through its Position, Filter and Count.
            bsFENBETOMulti = New BindingSource
            bsFENBETOMulti.DataMember = "FENBETO"
            bsFENBETOMulti.DataSource = dsFENBETOMulti
            With Me.dgvFENBETO
                .DataSource = bsFENBETOMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'FENBETODetails
            dsFENBETODetailsMulti = New DataSet

            ' A new command is needed because daFENBETOMulti still holds the first one as its
            ' SelectCommand; adding parameters to that object would change the first adapter's
            ' query.
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectFENBETOEinstellungenDetailsMulti"
            With cmd.Parameters
                .Add("@FENBETOMerkmalIdentlast", SqlDbType.Int).Value = 0
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            daFENBETODetailsMulti = New SqlDataAdapter(cmd)
            daFENBETODetailsMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
            dsFENBETODetailsMulti.EnforceConstraints = False
            ' All detail rows are loaded unfiltered; dgvFENBETO_SelectionChanged narrows them to
            ' the selected parent afterwards.
            i = daFENBETODetailsMulti.Fill(dsFENBETODetailsMulti, "FENBETODetails")
            dsFENBETODetailsMulti.EnforceConstraints = True

            bsFENBETODetailsMulti = New BindingSource
            bsFENBETODetailsMulti.DataMember = "FENBETODetails"
            bsFENBETODetailsMulti.DataSource = dsFENBETODetailsMulti
            With Me.dgvFENBETODetails
                .DataSource = bsFENBETODetailsMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With


        Catch ex As Exception
            ' Dimension 4 gives five slots, 0 to 4; Err.Number and Err.Description describe the
            ' exception caught here.
            Dim strText(4) As String
            Dim strHeader As String
            strHeader = "Datenbankzugriff"
            strText(0) = Me.Name
            strText(1) = "subDBZugriff"
            strText(2) = CStr(Err.Number)
            strText(3) = Err.Description
            strText(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strText, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

    ''' <summary>
    ''' A right-click makes the clicked row current, so the context-menu actions, which read
    ''' CurrentRow, act on the row under the mouse; header cells have RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvFENBETO_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFENBETO.CellMouseDown
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsFENBETOMulti.Position = e.RowIndex
        End If
    End Sub

    Private Sub dgvFENBETO_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFENBETO.SelectionChanged
        Try
            ' Builds a filter such as "FENBETOIdent = 7", which leaves only detail rows whose
            ' FENBETOIdent is 7. When there is no current row or the cell holds no number, the
            ' access or CInt throws and the filter keeps its last value.
            bsFENBETODetailsMulti.Filter = "FENBETOIdent = " & CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only "NEW" works without a selected row; every other action needs a current row and passes
    ''' its FENBETOIdent. The Using block disposes the dialog once ShowDialog returns, which happens
    ''' when the dialog closes.
    ''' </summary>
    Private Sub subShowFENBETO(ByVal strAktion As String)
        Using frmFENBETOEinstellungenSng = New frmFENBETOEinstellungenSng
            If strAktion = "NEW" Then
                ' NEW passes ident 0 and reads no row, so it opens even on an empty grid.
                frmFENBETOEinstellungenSng.FENBETOEinstellungenSng_FENBETOIdent = 0
            Else
                If dgvFENBETO.CurrentRow Is Nothing Then
                    MessageBox.Show("Es sind keine FENBETO vorhanden")
                    Exit Sub
                End If
                frmFENBETOEinstellungenSng.FENBETOEinstellungenSng_FENBETOIdent = CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)
            End If
            frmFENBETOEinstellungenSng.FENBETOEinstellungenSng_Aktion = strAktion
            ' The editor gets the same table and binding source, so its changes appear in dgvFENBETO
            ' without a reload.
            frmFENBETOEinstellungenSng.dtFENBETO = dsFENBETOMulti.Tables("FENBETO")
            frmFENBETOEinstellungenSng.bsFENBETO = bsFENBETOMulti
            frmFENBETOEinstellungenSng.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' On an empty grid, this stops with the message before any editor opens.
    ''' </summary>
    Private Sub dgvFENBETOEinstellungen_DoubleClick(sender As Object, e As EventArgs) Handles dgvFENBETO.DoubleClick
        If bsFENBETOMulti.Count = 0 Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
            Exit Sub
        End If
        subShowFENBETO("EDIT")
    End Sub

    ''' <summary>
    ''' The context-menu actions do no Count check; for EDIT and DEL, the CurrentRow check inside
    ''' subShowFENBETO covers an empty grid, while NEW opens in any case.
    ''' </summary>
    Private Sub cmstFENBETOEinstellungen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungen_miBearbeiten.Click
        subShowFENBETO("EDIT")
    End Sub

    Private Sub cmstFENBETOEinstellungen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungen_miNeu.Click
        subShowFENBETO("NEW")
    End Sub

    Private Sub cmstFENBETOEinstellungen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungen_miLoeschen.Click
        subShowFENBETO("DEL")
    End Sub

    ''' <summary>
    ''' Enter edits, Delete deletes and Insert creates; setting Handled keeps the grid from also
    ''' acting on the key itself.
    ''' </summary>
    Private Sub dgvFENBETO_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvFENBETO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowFENBETO("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowFENBETO("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowFENBETO("NEW")
        End If
    End Sub

    'FENBETODetails
    Private Sub subShowFENBETODetails(ByVal strAktion As String)
        ' The Catch shows the full text of any exception thrown in this method.
        Try
            ' Detail entries are checked against the rights for "FENBETO", so the same rights cover
            ' the list and its details.
            If Not ZRAlle("FENBETO", strAktion, False) Then
                ' When the rights check fails, the action is passed on for the message and no
                ' editor opens.
                subZRMeldundNoAccessAlle(strAktion)
                Exit Sub
            End If

            Using frmFENBETOEinstellungenDetailsSng = New frmFENBETOEinstellungenDetailsSng
                If strAktion = "NEW" Then
                    frmFENBETOEinstellungenDetailsSng.FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent = 0
                    ' A new detail entry takes its parent from the selected FENBETO row, because the
                    ' filtered detail grid may have no rows.
                    If dgvFENBETO.CurrentRow Is Nothing Then
                        MessageBox.Show("Es sind keine FENBETO vorhanden")
                        Exit Sub
                    End If
                    frmFENBETOEinstellungenDetailsSng.FENBETOEinstellungenDetailsSng_FENBETOIdent = CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)
                Else
                    If dgvFENBETODetails.CurrentRow Is Nothing Then
                        MessageBox.Show("Es sind keine FENBETO vorhanden")
                        Exit Sub
                    End If
                    ' EDIT, DEL and COPY work on the selected detail row and take both its own
                    ' ident and its parent ident from it; the detail grid's columns carry the DT_
                    ' prefix, unlike the FENBETOIdent column of the parent grid.
                    frmFENBETOEinstellungenDetailsSng.FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent = CInt(dgvFENBETODetails.CurrentRow.Cells("DT_FENBETOMerkmalIdent").Value)
                    frmFENBETOEinstellungenDetailsSng.FENBETOEinstellungenDetailsSng_FENBETOIdent = CInt(dgvFENBETODetails.CurrentRow.Cells("DT_FENBETOIdent").Value)
                End If

                frmFENBETOEinstellungenDetailsSng.FENBETOEinstellungenDetailsSng_Aktion = strAktion
                ' Besides the detail table and binding source, the detail editor also receives the
                ' parent table; edits made through the shared detail objects show up in
                ' dgvFENBETODetails under its current parent filter.
                frmFENBETOEinstellungenDetailsSng.dtFENBETO = dsFENBETOMulti.Tables("FENBETO")
                frmFENBETOEinstellungenDetailsSng.dtFENBETODetails = dsFENBETODetailsMulti.Tables("FENBETODetails")
                frmFENBETOEinstellungenDetailsSng.bsFENBETODetails = bsFENBETODetailsMulti
                frmFENBETOEinstellungenDetailsSng.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the parent grid: an empty filtered detail list stops here with the message instead
    ''' of opening an editor.
    ''' </summary>
    Private Sub dgvFENBETOEinstellungenDetails_DoubleClick(sender As Object, e As EventArgs) Handles dgvFENBETODetails.DoubleClick
        If bsFENBETODetailsMulti.Count = 0 Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
            Exit Sub
        End If
        subShowFENBETODetails("EDIT")
    End Sub

    ''' <summary>
    ''' Uses the same keys as the parent grid; COPY has no key and is reached only through the
    ''' context menu.
    ''' </summary>
    Private Sub dgvFENBETODetails_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvFENBETODetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowFENBETODetails("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowFENBETODetails("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowFENBETODetails("NEW")
        End If
    End Sub

    Private Sub cmstFENBETODetailsEinstellungen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miBearbeiten.Click
        subShowFENBETODetails("EDIT")
    End Sub

    Private Sub cmstFENBETODetailsEinstellungen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miNeu.Click
        subShowFENBETODetails("NEW")
    End Sub

    Private Sub cmstFENBETODetailsEinstellungen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miLoeschen.Click
        subShowFENBETODetails("DEL")
    End Sub

    Private Sub cmstFENBETODetailsEinstellungen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstFENBETOEinstellungenDetails_miKopieren.Click
        subShowFENBETODetails("COPY")
    End Sub

    ''' <summary>
    ''' Applies the same right-click rule as dgvFENBETO, so the detail context menu acts on the
    ''' clicked detail row.
    ''' </summary>
    Private Sub dgvFENBETODetails_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFENBETODetails.CellMouseDown
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsFENBETODetailsMulti.Position = e.RowIndex
        End If
    End Sub

    Private Sub chbStrgMeVariabel_CheckedChanged(sender As Object, e As EventArgs) Handles chbStrgMeVariabel.CheckedChanged
        Call AnzeigeMe()
    End Sub

    ''' <summary>
    ''' When the box is checked, the second panel of scArtikelMeAlle is shown and the label refers
    ''' to the selling unit; when it is unchecked, the panel collapses and the label names one unit
    ''' for all uses.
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
    ''' Settings are written back only when strClose equals "Uebernehmen"; the design settings are
    ''' written on every close, whatever strClose holds.
    ''' </summary>
    Private Sub frmEinstellungen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If strClose = "Uebernehmen" Then
            ' Runs before the change checks, so any rows it changes in dsSettingPool are included
            ' in the updates below.
            subSchreibenSettings()

            ' daSettingPool.Update sends the added, modified and deleted rows of the named table
            ' through the adapter's commands, and it runs only when fctHatGeaendert reports a
            ' change.
            If fctHatGeaendert(dsSettingPool, "AnwenderSets", "EDIT", "") Then
                daSettingPool.Update(dsSettingPool, "AnwenderSets")
            End If

            If fctHatGeaendert(dsSettingPool, "SystemSets", "EDIT", "") Then
                daSettingPool.Update(dsSettingPool, "SystemSets")
            End If

        End If
        subSchreibenDesignSettings()
    End Sub

    ''' <summary>
    ''' Enables and disables the numbering controls from the current check states, and the order of
    ''' the blocks matters. The third block overrides the second for cbDefPosStufung and
    ''' txbDefPosStartwert. Example: with numeric chosen but auto-numbering off, the second block
    ''' enables both controls and the third disables them again, so both are active only when
    ''' numeric and auto-numbering are set together.
    ''' </summary>
    Public Sub subPositionen()
        If chbDefPosMitHG.Checked Then
            txbDefPosTZ.Enabled = True
        Else
            txbDefPosTZ.Enabled = False
        End If

        If rbNumerisch.Checked Then
            chbDefPosAutoNum.Enabled = True
            cbDefPosStufung.Enabled = True
            txbDefPosStartwert.Enabled = True
            chbDefPosLeadingZero.Enabled = True
            ' Setting rbAlpha here or in the Else branch raises CheckedChanged only when the value
            ' actually changes, and that event calls this method once more; the second call finds
            ' the same state and changes nothing, so the recursion ends.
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

        If chbDefPosAutoNum.Checked And rbNumerisch.Checked Then
            cbDefPosStufung.Enabled = True
            txbDefPosStartwert.Enabled = True
        Else
            cbDefPosStufung.Enabled = False
            txbDefPosStartwert.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four controls, so any change reapplies every rule in subPositionen.
    ''' </summary>
    Private Sub chbDefPosMitHG_CheckedChanged(sender As Object, e As EventArgs) Handles rbAlpha.CheckedChanged, rbNumerisch.CheckedChanged, chbDefPosAutoNum.CheckedChanged, chbDefPosMitHG.CheckedChanged
        Call subPositionen()
    End Sub

    ''' <summary>
    ''' Checks a start value in three steps and stops at the first failure with a message, leaving
    ''' the text as typed. The start must be at least the step, a whole multiple of it, and leave
    ''' room for at least 50 positions below the largest number that fits in cbDefPosStellen digits.
    ''' </summary>
    Private Sub txbDefPosStartwert_Leave(sender As Object, e As EventArgs)
        If CInt(txbDefPosStartwert.Text) < CInt(cbDefPosStufung.Text) Then
            MessageBox.Show("Der Startwert ist kleiner als" & vbCrLf & "die Stufung!" & vbCrLf & vbCrLf & "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        End If

        If CInt(txbDefPosStartwert.Text) Mod CInt(cbDefPosStufung.Text) <> 0 Then
            MessageBox.Show("Der Startwert läßt sich nicht" & vbCrLf & "ganzzahlig durch die Stufung teilen!" & vbCrLf & vbCrLf & "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        End If

        Dim strMax As String
        Dim dblZ As Double
        strMax = "9"
        ' PadRight fills "9" up to the digit count, so 4 digits give "9999"; a count of 1 or less
        ' leaves "9".
        strMax = strMax.PadRight(CInt(cbDefPosStellen.Text), "9"c)
        ' Example: 3 digits, start 100 and step 20 give (999 − 100) / 20 = 44.95, which is below
        ' 50, so the message appears; 4 digits, start 10 and step 10 give 998.9, which passes.
        dblZ = CInt(strMax) - CInt(txbDefPosStartwert.Text)
        dblZ = dblZ / CDbl(cbDefPosStufung.Text)

        If dblZ < 50 Then
            MessageBox.Show("Es sind bei diesen Einstellungen" & vbCrLf & "weniger als 50 Positionen möglich!" & vbCrLf & vbCrLf & "Bitte den Startwert anpassen.", "Startwert falsch")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Lets through only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57); setting Handled
    ''' drops every other typed character.
    ''' </summary>
    Private Sub txbDefPosStartwert_KeyPress(sender As Object, e As KeyPressEventArgs)
        Select Case AscW(e.KeyChar)
            Case 8
                'Erlaubte Zeichen
            Case 48 To 57
                'Zahlen immer OK
            Case Else
                'alle anderen Zeichen sind unzulässig
                e.Handled = True
        End Select
    End Sub

    Private Sub btnBildZuweisen_Click(sender As Object, e As EventArgs) Handles btnBildZuweisen.Click
        Call subBildZuweisen()
    End Sub

    ''' <summary>
    ''' Stores the chosen file's full path under a key built from the short document group and the
    ''' graphic type; a short group code G and the footer type give the key DefDruck_G_Fussgrafik.
    ''' The placeholder entry is rejected before the dialog opens, and cancelling the dialog changes
    ''' nothing.
    ''' </summary>
    Public Sub subBildZuweisen()
        Try
            Dim strGruppe As String

            strGruppe = fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text)

            If ALL_cbGrafik.Text = "-- Bitte auswählen --" Then
                MessageBox.Show("Sie haben keine Grafik gewählt!")
                Exit Sub
            End If

            Dim OFD As New OpenFileDialog
            OFD.Filter = "Alle Bilddateien|*.bmp;*.jpg;*.jpeg;*.gif;*.png"
            If OFD.ShowDialog() = DialogResult.OK Then
                ALL_txbBildName.Text = OFD.FileName

                If ALL_cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    subWriteString("DefDruck_" & strGruppe & "_KopfgrafikErsteSeite", OFD.FileName, "S"c, Nothing)
                ElseIf ALL_cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    subWriteString("DefDruck_" & strGruppe & "_KopfgrafikFolgeseiten", OFD.FileName, "S"c, Nothing)
                ElseIf ALL_cbGrafik.Text = "Fußgrafik" Then
                    subWriteString("DefDruck_" & strGruppe & "_Fussgrafik", OFD.FileName, "S"c, Nothing)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show("Fehler beim Zuweisen einer Grafik-Datei", "Lesefehler")
        End Try
    End Sub

    ' A drop-down list: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbGrafik_TextChanged(sender As Object, e As EventArgs) Handles ALL_cbGrafik.SelectedIndexChanged
        Call subNamenAnzeigen()
    End Sub

    ''' <summary>
    ''' Does nothing unless intStart equals 1. For the selected graphic type, it reads the stored
    ''' name: the bare default file name of that type is joined directly to the reports directory,
    ''' so that directory value needs its trailing separator, while any other value is taken as a
    ''' full path. Example: a stored "Fussgrafik.png" with reports directory D gives D followed by
    ''' "Fussgrafik.png". An empty stored name leaves the text box empty and shows no preview.
    ''' </summary>
    Public Sub subNamenAnzeigen()

        Try
            If intStart = 1 Then
                Dim strGrafik As String
                Dim strGruppe As String
                Dim strBildname As String
                Dim strReportsVerz As String = fctReportsVerzWithBackslash()

                strGruppe = fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text)
                strGrafik = ALL_cbGrafik.Text.ToString

                If ALL_cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    ALL_txbBildName.Text = fctReadString("DefDruck_" & strGruppe & "_KopfgrafikErsteSeite", "S"c, Nothing)
                    strBildname = fctReadString("DefDruck_" & strGruppe & "_KopfgrafikErsteSeite", "S"c, Nothing)
                    If strBildname.Length > 0 Then
                        If strBildname = "KopfgrafikErsteSeite.png" Then
                            ALL_txbBildName.Text = strReportsVerz & strBildname
                        Else
                            ALL_txbBildName.Text = strBildname
                        End If
                        subBildAnzeigen()
                    End If

                ElseIf ALL_cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    ALL_txbBildName.Text = fctReadString("DefDruck_" & strGruppe & "_KopfgrafikFolgeseiten", "S"c, Nothing)
                    strBildname = fctReadString("DefDruck_" & strGruppe & "_KopfgrafikFolgeseiten", "S"c, Nothing)
                    If strBildname.Length > 0 Then
                        If strBildname = "KopfgrafikFolgeseiten.png" Then
                            ALL_txbBildName.Text = strReportsVerz & strBildname
                        Else
                            ALL_txbBildName.Text = strBildname
                        End If
                        subBildAnzeigen()
                    End If

                ElseIf ALL_cbGrafik.Text = "Fußgrafik" Then
                    ALL_txbBildName.Text = fctReadString("DefDruck_" & strGruppe & "_Fussgrafik", "S"c, Nothing)
                    strBildname = fctReadString("DefDruck_" & strGruppe & "_Fussgrafik", "S"c, Nothing)
                    If strBildname.Length > 0 Then
                        If strBildname = "Fussgrafik.png" Then
                            ALL_txbBildName.Text = strReportsVerz & strBildname
                        Else
                            ALL_txbBildName.Text = strBildname
                        End If
                        subBildAnzeigen()
                    End If

                Else
                    ' This is reached when the combo holds the placeholder or any text other than
                    ' the three graphic types.
                    MessageBox.Show("Keine Grafik ausgewählt")
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the stored name for the selected graphic type by writing an empty string, which
    ''' subNamenAnzeigen then treats as no graphic; the preview picture is left as it is. Like
    ''' subNamenAnzeigen, it acts only when intStart equals 1.
    ''' </summary>
    Private Sub btnBildLeeren_Click(sender As Object, e As EventArgs) Handles btnBildLeeren.Click
        Try

            If intStart = 1 Then
                Dim strGruppe As String

                strGruppe = fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text)

                If ALL_cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    subWriteString("DefDruck_" & strGruppe & "_KopfgrafikErsteSeite", "", "S"c, Nothing)
                    ALL_txbBildName.Text = ""
                ElseIf ALL_cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    subWriteString("DefDruck_" & strGruppe & "_KopfgrafikFolgeseiten", "", "S"c, Nothing)
                    ALL_txbBildName.Text = ""
                ElseIf ALL_cbGrafik.Text = "Fußgrafik" Then
                    subWriteString("DefDruck_" & strGruppe & "_Fussgrafik", "", "S"c, Nothing)
                    ALL_txbBildName.Text = ""
                Else
                    MessageBox.Show("Keine Grafik ausgewählt")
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
    ''' Loads the file named in ALL_txbBildName into the preview; an empty or missing path gives
    ''' only a message.
    ''' </summary>
    Public Sub subBildAnzeigen()
        Try
            Dim strGruppe As String

            strGruppe = fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text)

            If File.Exists(ALL_txbBildName.Text) Then
                ' The old picture is detached from the box before it is disposed, so the box does
                ' not draw a disposed image; if the new file then fails to load, the box stays
                ' empty and the error text is shown.
                Dim imgAlt As Image = ALL_pbGrafik.Image
                ALL_pbGrafik.Image = Nothing
                If imgAlt IsNot Nothing Then imgAlt.Dispose()

                ' A Bitmap made from a stream needs that stream for its whole life, so the image
                ' is copied into a second Bitmap; the stream and the first Bitmap can then be
                ' disposed, and the file is not held open.
                Using stream As FileStream = New FileStream(ALL_txbBildName.Text, FileMode.Open, FileAccess.Read)
                    Using ReturnImage As Image = New Bitmap(stream)
                        ALL_pbGrafik.Image = New Bitmap(ReturnImage)
                    End Using
                End Using

                ' Only the three known graphic types update the group box caption.
                If ALL_cbGrafik.Text = "Kopfgrafik, 1. Seite" Then
                    ALL_gbGrafik.Text = "Externe Grafik vom Typ: " & ALL_cbGrafik.Text
                ElseIf ALL_cbGrafik.Text = "Kopfgrafik, Folgeseiten" Then
                    ALL_gbGrafik.Text = "Externe Grafik vom Typ: " & ALL_cbGrafik.Text
                ElseIf ALL_cbGrafik.Text = "Fußgrafik" Then
                    ALL_gbGrafik.Text = "Externe Grafik vom Typ: " & ALL_cbGrafik.Text
                End If
            Else
                MessageBox.Show("Der Dateiname der Grafik ist entweder leer oder nicht vorhanden!")
            End If

        Catch ex As Exception
            MessageBox.Show("Wert: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the window size and location, and the column order and widths of both grids, from
    ''' the saved settings.
    ''' </summary>
    Public Sub subLesenDesignSettings()
        Try
            Dim sizeForm As New Size

            sizeForm = fctReadSize("frmEinstellungen_Size", "A"c, Nothing)
            ' An empty size skips the restore; the Catch below writes Size(0, 0) after any
            ' failure, so a layout that failed once is not applied again on the next call.
            If Not sizeForm.IsEmpty Then
                Me.Size = fctReadSize("frmEinstellungen_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmEinstellungen_Location", "A"c, Nothing)

                Dim strZeilen() As String
                Dim strZeile As String

                Dim strZeilenDetails() As String
                Dim strZeileDetails As String

                ' Each entry has the form "column:displayIndex:width", and entries are separated
                ' by ";". Example: "FENBETOIdent:0:80".
                strZeilen = fctReadString("frmEinstellungen_dgvFENBETO_SI", "A"c, Nothing).Split(";"c)

                ' An unknown column name gives Nothing, and a malformed entry lacks parts; either
                ' one throws, ends the restore and reaches the reset in the Catch. Entries are
                ' applied in order, and each DisplayIndex assignment shifts the other columns.
                For Each strZeile In strZeilen
                    Dim strSpalten() As String
                    Dim colFENBETO As DataGridViewColumn

                    strSpalten = strZeile.Split(":"c)
                    colFENBETO = dgvFENBETO.Columns(strSpalten(0))
                    colFENBETO.DisplayIndex = CInt(strSpalten(1))

                    ' The saved width is applied only to columns that no auto-size mode sizes.
                    If (colFENBETO.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet) OrElse (colFENBETO.AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then
                        colFENBETO.Width = CInt(strSpalten(2))
                    End If
                    colFENBETO = Nothing
                Next

                ' The detail grid uses the same entry format under its own key.
                strZeilenDetails = fctReadString("frmEinstellungen_dgvFENBETODetails_SI", "A"c, Nothing).Split(";"c)

                For Each strZeileDetails In strZeilenDetails
                    Dim strSpaltenDetails() As String
                    Dim colFENBETODetails As DataGridViewColumn

                    strSpaltenDetails = strZeileDetails.Split(":"c)
                    colFENBETODetails = dgvFENBETODetails.Columns(strSpaltenDetails(0))
                    colFENBETODetails.DisplayIndex = CInt(strSpaltenDetails(1))

                    If (colFENBETODetails.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet) OrElse (colFENBETODetails.AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then
                        colFENBETODetails.Width = CInt(strSpaltenDetails(2))
                    End If
                    colFENBETODetails = Nothing
                Next

            End If

        Catch ex As Exception
            Dim strText(4) As String
            Dim strHeader As String
            strHeader = "Lesen Einstellungen"
            strText(0) = Me.Name
            strText(1) = "subLesenSettings"
            strText(2) = CStr(Err.Number)
            strText(3) = Err.Description
            strText(4) = "Fehler beim Lesen der Einstellungen"
            fctShowMessageError(strText, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' bolSizeReset records that the stored size was cleared here.
            subWriteSize("frmEinstellungen_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

End Class
