' Opens the discount, variant and stock dialogs of the article form and fills the unit list boxes.
' Grid keys, double clicks and context-menu items all pass an action code ("NEW", "EDIT", "DEL",
' "COPY") to one sub per area. That sub checks the right with ZRAlle, copies identifiers from the
' current grid row or current article into the dialog, and shows it modally. Each menu's Opening
' handler enables the row-bound items only when its binding source has rows, then disables any
' item whose right is missing. subListBoxen replaces dsMeStaffel, which the variant and stock
' dialogs later read through fctMeAlle. Option Compare Text makes every string comparison here
' case-insensitive, including the action codes and the QualID1 match.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms


Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form


#Region "Artikelrabatte"

    ''' <summary>
    ''' Builds the price preview for the selected discount row. The standard price is the highest
    ''' VKPreisNetto among this article's price rows that have the same QualID1 and pass
    ''' fctAktivPreiseRabatte. For example, active prices of 12.50 and 14.00 and a blocked 16.00
    ''' give 14.00. If no row qualifies, 0 is passed.
    ''' </summary>
    Private Sub cmstArtikelRabatte_miPreisVorschau_Click(sender As Object, e As EventArgs) Handles cmstArtikelRabatte_miPreisVorschau.Click
        Try
            Dim intArtikelIdent As Integer
            Dim strQualID1 As String, strQualIDs As String
            Dim decPreis As Decimal
            Dim rDataRowView As DataRowView
            Dim shoRabattArt As Short
            Dim shoRabattBasis As Short
            Dim shoRabattVerfahren As Short
            Dim frm As frmArtikelRabatte_PreisVorschauSng
            Dim avPreise As DataView

            frm = New frmArtikelRabatte_PreisVorschauSng

            ' The three discount settings come from the combo boxes on this form, not from the
            ' grid row, so the preview uses whatever is currently selected there.
            shoRabattArt = cbRabattArt.SelectedValue
            shoRabattBasis = cbRabattBasis.SelectedValue
            shoRabattVerfahren = cbRabattVerfahren.SelectedValue
            frm.RabattArt = shoRabattArt
            frm.RabattBasis = shoRabattBasis
            frm.RabattVerfahren = shoRabattVerfahren

            ' This needs a current discount row. If the grid has none, the exception is caught
            ' below and shown as an error. The Opening handler normally prevents this by disabling
            ' the item when the list is empty.
            strQualID1 = dgvArtikelRabatte.CurrentRow.Cells.Item("AR_QualID1").Value.ToString
            intArtikelIdent = dgvArtikelRabatte.CurrentRow.Cells.Item("AR_ArtikelIdent").Value
            frm.QualID1 = strQualID1

            frm.ArtikelIdent = intArtikelIdent
            frm.VKMe = dgvArtikelRabatte.CurrentRow.Cells.Item("AR_MeIdent").Value

            ' The VAT rate is looked up for today's date from the current article's tax number.
            frm.UmsatzsteuerSatz = fctUmsatzsteuersatz(bsArtikel.Current("UmsatzsteuerNummer"), Date.Now)

            decPreis = 0

            avPreise = New DataView(dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
            ' CInt keeps the filter numeric, so an ident of 1042 gives the expression
            ' "ArtikelIdent = 1042".
            avPreise.RowFilter = "ArtikelIdent = " & CInt(dgvArtikelRabatte.CurrentRow.Cells.Item("AR_ArtikelIdent").Value)
            For Each rDataRowView In avPreise
                ' A DBNull QualID1 becomes "". This matches a discount row whose AR_QualID1 is
                ' DBNull, because its ToString is also "".
                strQualIDs = If(IsDBNull(rDataRowView.Item("QualID1")), "", rDataRowView.Item("QualID1"))
                If strQualIDs = frm.QualID1 Then
                    If fctAktivPreiseRabatte(rDataRowView.Item("GueltigVon"), rDataRowView.Item("GueltigBis"), rDataRowView.Item("Sperre")) = True Then
                        ' The comparison is strict and starts at 0, so prices of zero or below
                        ' never replace the start value. With equal prices, the first one found is
                        ' kept.
                        If rDataRowView.Item("VKPreisNetto") > decPreis Then
                            decPreis = rDataRowView.Item("VKPreisNetto")
                        End If
                    End If
                End If
            Next

            frm.Standardpreis = decPreis

            frm.ShowDialog(Me)
            frm.Dispose()

        Catch ex As Exception
            ' fctShowMessageError receives five fields in fixed order: form name, method name,
            ' error number, error text and a context line.
            Dim strMessage(4) As String

            Dim strTitel As String = "Preis-Vorschau"

            strMessage(0) = Name
            strMessage(1) = "cmstArtikelRabatte_miPreisVorschau_Click"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Ermitteln der Daten"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Handled stops the grid's own Enter and Delete handling, such as moving to the next row, so
    ''' the key only opens the discount dialog with the matching action.
    ''' </summary>
    Private Sub dgvArtikelRabatte_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvArtikelRabatte.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowArtikelRabatte("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowArtikelRabatte("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowArtikelRabatte("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Availability is settled first and rights second, so a missing right always wins over a
    ''' non-empty list. The preview item depends only on the row count, not on a right.
    ''' </summary>
    Private Sub cmstArtikelRabatte_Opening(sender As Object, e As CancelEventArgs) Handles cmstArtikelRabatte.Opening
        If bsArtikelRabatteMulti.Count = 0 Then
            cmstArtikelRabatte_miBearbeiten.Enabled = False
            cmstArtikelRabatte_miKopieren.Enabled = False
            cmstArtikelRabatte_miLoeschen.Enabled = False
            cmstArtikelRabatte_miPreisVorschau.Enabled = False
        Else
            cmstArtikelRabatte_miBearbeiten.Enabled = True
            cmstArtikelRabatte_miKopieren.Enabled = True
            cmstArtikelRabatte_miLoeschen.Enabled = True
            cmstArtikelRabatte_miPreisVorschau.Enabled = True
        End If

        If ZRAlle("ART_ARTR", "NEW") = False Then cmstArtikelRabatte_miNeu.Enabled = False
        If ZRAlle("ART_ARTR", "EDIT") = False Then cmstArtikelRabatte_miBearbeiten.Enabled = False
        If ZRAlle("ART_ARTR", "COPY") = False Then cmstArtikelRabatte_miKopieren.Enabled = False
        If ZRAlle("ART_ARTR", "DEL") = False Then cmstArtikelRabatte_miLoeschen.Enabled = False
    End Sub

#End Region

#Region "Artikel-Varianten"

    ''' <summary>
    ''' Opens the variant dialog for the given action. For NEW, the dialog gets ident 0 and supplier
    ''' 0 plus the current article. Otherwise it gets the idents of the current variant row. After
    ''' the dialog closes, stock positions and the variant pool are reloaded, whatever the user did
    ''' in it.
    ''' </summary>
    Private Sub subShowArtikelVarianten(strAktion As String)
        Try
            Using frm As New frmArtikelVariantenSng

                ' The Using block still disposes the dialog when the sub exits early here or in
                ' the NEW checks below.
                If ZRAlle("ART_VAR", strAktion) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Exit Sub
                End If

                If strAktion = "NEW" Then
                    frm.ArtikelVariantenSng_ArtikelVariantenIdent = 0
                    frm.ArtikelVariantenSng_ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                    frm.ArtikelVariantenSng_LieferantenIdent = 0
                Else
                    frm.ArtikelVariantenSng_ArtikelVariantenIdent = dgvArtikelVarianten.CurrentRow.Cells.Item("AV_ArtikelvariantenIdent").Value
                    frm.ArtikelVariantenSng_ArtikelIdent = dgvArtikelVarianten.CurrentRow.Cells.Item("AV_ArtikelIdent").Value
                    frm.ArtikelVariantenSng_LieferantenIdent = dgvArtikelVarianten.CurrentRow.Cells.Item("AV_LieferantenIdent").Value
                End If

                frm.ArtikelVariantenSng_Gruppe = "Artikel"
                frm.ArtikelVariantenSng_Aktion = strAktion

                ' fctMeAlle returns the unit idents as an array. Index 0 is the sales unit, 1 the
                ' purchase unit and 3 the stock unit. Index 2 is not read here.
                Dim avMeAlle As Object = fctMeAlle(dsArtikelSng, dsMeStaffel)
                frm.ArtikelVariantenSng_VKMe = avMeAlle(0)
                frm.ArtikelVariantenSng_EKMe = avMeAlle(1)
                frm.ArtikelVariantenSng_LagerMe = avMeAlle(3)

                frm.ArtikelVariantenSng_MwstSatz = fctUmsatzsteuersatz(bsArtikel.Current("UmsatzsteuerNummer"), Date.Now)

                frm.ArtikelVariantenSng_Artikelnummer = _01txbArtikelnummer.Text
                frm.ArtikelVariantenSng_ArtikelBez1 = txbArtikelbezeichnung1.Text
                frm.ArtikelVariantenSng_ArtikelBez2 = txbArtikelbezeichnung2.Text

                ' The NEW checks run after the dialog fields are filled but before ShowDialog. A
                ' failed check leaves the dialog unshown and skips the reload after it.
                If strAktion = "NEW" Then
                    ' Whitespace-only text counts as empty because of Trim. Or evaluates both
                    ' sides, which is harmless here.
                    If _01txbArtikelnummer.Text.Trim.Length = 0 Or txbArtikelbezeichnung1.Text.Trim.Length = 0 Then
                        MessageBox.Show("Bevor Artikel-Varianten angelegt werden," & vbNewLine &
                                        "bitte die Daten für Artikelnummer" & vbNewLine &
                                        "und/oder Artikelbezeichnung 1 erfassen!", "Datenanpassung")
                        Exit Sub
                    End If

                    ' A unit ident of 0 means the unit is not set. Both the purchase unit and the
                    ' stock unit must be non-zero before a variant can be created.
                    If avMeAlle(1) = 0 Or avMeAlle(3) = 0 Then
                        MessageBox.Show("Bitte zunächst die Felder Lager-Mengeneinheit" & vbNewLine &
                                        "und Einkaufs-Mengeneinheit setzen" & vbNewLine & vbNewLine &
                                        "Hinweis:" & vbNewLine &
                                        "Wird die Verkaufs-Mengeneinheit belegt, so wird diese," & vbNewLine &
                                        "sofern die anderen Mengengeneinheiten leer sein sollten, " & vbNewLine &
                                        "automatisch übernommen!", "Datenanpassung ME")
                        Exit Sub
                    End If
                End If

                frm.ShowDialog()

                ' This runs after every completed dialog, including a cancelled one, so the stock
                ' grid always reflects the variant table again.
                AktualisierenLagerPositionen()
                ' The stock overview's single view takes the variants (Güte) from the pool.
                subDatenPool("ARTIKELVARIANTEN", True, False)
            End Using

        Catch ex As Exception
            ' The message shows only the form name and a fixed text. The exception details are not
            ' displayed.
            MessageBox.Show(Name & " cmstProjekt_miAANeu", "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' A RowIndex below 0 is a header click and is ignored. An empty list calls fctLeeresDGV
    ''' instead of opening an edit. Any exception is swallowed without a message.
    ''' </summary>
    Private Sub dgvArtikelVarianten_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvArtikelVarianten.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsZusatzArtikelVarianten.Count = 0 Then
                fctLeeresDGV("ArtikelVarianten")
                Exit Sub
            End If

            subShowArtikelVarianten("EDIT")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstArtikelVarianten_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstArtikelVarianten_miBearbeiten.Click
        subShowArtikelVarianten("EDIT")
    End Sub

    Private Sub cmstArtikelVarianten_miNeu_Click(sender As Object, e As EventArgs) Handles cmstArtikelVarianten_miNeu.Click
        subShowArtikelVarianten("NEW")
    End Sub

    Private Sub cmstArtikelVarianten_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstArtikelVarianten_miLoeschen.Click
        subShowArtikelVarianten("DEL")
    End Sub

    Private Sub cmstArtikelVarianten_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstArtikelVarianten_miKopieren.Click
        subShowArtikelVarianten("COPY")
    End Sub

    Private Sub dgvArtikelVarianten_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvArtikelVarianten.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowArtikelVarianten("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowArtikelVarianten("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowArtikelVarianten("NEW")
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the discount menu: row count first, then the ART_VAR rights
    ''' override.
    ''' </summary>
    Private Sub cmstArtikelVarianten_Opening(sender As Object, e As CancelEventArgs) Handles cmstArtikelVarianten.Opening
        If bsZusatzArtikelVarianten.Count = 0 Then
            cmstArtikelVarianten_miBearbeiten.Enabled = False
            cmstArtikelVarianten_miKopieren.Enabled = False
            cmstArtikelVarianten_miLoeschen.Enabled = False
        Else
            cmstArtikelVarianten_miBearbeiten.Enabled = True
            cmstArtikelVarianten_miKopieren.Enabled = True
            cmstArtikelVarianten_miLoeschen.Enabled = True
        End If

        If ZRAlle("ART_VAR", "NEW") = False Then cmstArtikelVarianten_miNeu.Enabled = False
        If ZRAlle("ART_VAR", "EDIT") = False Then cmstArtikelVarianten_miBearbeiten.Enabled = False
        If ZRAlle("ART_VAR", "COPY") = False Then cmstArtikelVarianten_miKopieren.Enabled = False
        If ZRAlle("ART_VAR", "DEL") = False Then cmstArtikelVarianten_miLoeschen.Enabled = False
    End Sub

#End Region

#Region "Lager"

    ''' <summary>
    ''' Opens the stock dialog. A new stock entry needs at least one variant whose Sperre is not
    ''' True. For example, three variants with two blocked give one active, so the dialog opens.
    ''' With all three blocked, it stops with a message.
    ''' </summary>
    Private Sub subShowLager(strAktion As String)
        Dim avMeAlle As Object
        Dim avArtikelVarianten As DataView
        Dim intVariantenAktiv As Integer
        Dim intVariantenInaktiv As Integer

        Dim rDataRowView As DataRowView

        Try
            Using frm As New frmLagerSng

                ' Zugriffsrecht checken
                If ZRAlle("ART_LAG", strAktion) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Exit Sub
                End If

                If strAktion = "NEW" Then

                    intVariantenInaktiv = 0
                    intVariantenAktiv = 0

                    ' The count runs over the whole ArtikelVarianten table, not over the filtered
                    ' rows of the variant grid.
                    avArtikelVarianten = New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                    For Each rDataRowView In avArtikelVarianten
                        If rDataRowView.Item("Sperre") = True Then
                            intVariantenInaktiv += 1
                        Else
                            intVariantenAktiv += 1
                        End If
                    Next

                    If intVariantenAktiv = 0 And strAktion = "NEW" Then
                        MessageBox.Show("Bevor Sie Veränderungen am Lager vornehmen," & vbNewLine &
                                        "muss eine Variante aufgenommen werden!", "Variante fehlt",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    frm.LagerSng_LagerIdent = 0
                    frm.LagerSng_ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                Else
                    ' For anything other than NEW, the stock and article idents come from the
                    ' current stock row.
                    frm.LagerSng_LagerIdent = dgvLager.CurrentRow.Cells.Item("LAG_LagerIdent").Value
                    frm.LagerSng_ArtikelIdent = dgvLager.CurrentRow.Cells.Item("LAG_ArtikelIdent").Value
                End If

                frm.LagerSng_Aktion = strAktion
                frm.LagerSng_AusBuchung = False

                ' Only the sales unit (index 0) and the stock unit (index 3) of fctMeAlle's array
                ' are passed to the stock dialog.
                avMeAlle = fctMeAlle(dsArtikelSng, dsMeStaffel)
                frm.LagerSng_VKMe = avMeAlle(0)
                frm.LagerSng_LagerMe = avMeAlle(3)

                ' For every action, the variant and its supplier come from the current row of the
                ' variant grid, not the stock grid. That grid therefore needs a current row, or
                ' the exception message is shown.
                frm.LagerSng_ArtikelvariantenIdent = dgvArtikelVarianten.CurrentRow.Cells.Item("AV_ArtikelvariantenIdent").Value
                frm.LagerSng_LieferantenIdent = dgvArtikelVarianten.CurrentRow.Cells.Item("AV_LieferantenIdent").Value

                frm.LagerSng_DirektAnzeige = False
                frm.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard as the variant grid: header clicks are ignored, an empty list goes to
    ''' fctLeeresDGV, and exceptions are dropped.
    ''' </summary>
    Private Sub dgvLager_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLager.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsZusatzLager.Count = 0 Then
                fctLeeresDGV("Lager")
                Exit Sub
            End If

            subShowLager("EDIT")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstLager_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstLager_miBearbeiten.Click
        subShowLager("EDIT")
    End Sub

    Private Sub cmstLager_miNeu_Click(sender As Object, e As EventArgs) Handles cmstLager_miNeu.Click
        subShowLager("NEW")
    End Sub

    Private Sub cmstLager_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstLager_miLoeschen.Click
        subShowLager("DEL")
    End Sub

    Private Sub cmstLager_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstLager_miKopieren.Click
        subShowLager("COPY")
    End Sub

    ''' <summary>
    ''' The report takes its article ident from the current stock row. The Opening handler disables
    ''' this item when there are no stock rows.
    ''' </summary>
    Private Sub cmstLager_miLagerDrucken_Click(sender As Object, e As EventArgs) Handles cmstLager_miLagerDrucken.Click
        If ZRAlle("ART_LAG", "REPORT") = False Then
            subZRMeldundNoAccessAlle("REPORT")
            Exit Sub
        End If

        Using frm As New repLagerSng

            frm.ArtikelIdent = dgvLager.CurrentRow.Cells.Item("LAG_ArtikelIdent").Value
            frm.ShowDialog()
        End Using

        Return

    End Sub

    Private Sub dgvLager_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvLager.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowLager("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowLager("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowLager("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the discount and variant menus, printing here has its own REPORT right on top of the
    ''' row-count check.
    ''' </summary>
    Private Sub cmstLager_Opening(sender As Object, e As CancelEventArgs) Handles cmstLager.Opening
        If bsZusatzLager.Count = 0 Then
            cmstLager_miBearbeiten.Enabled = False
            cmstLager_miKopieren.Enabled = False
            cmstLager_miLoeschen.Enabled = False
            cmstLager_miLagerDrucken.Enabled = False
        Else
            cmstLager_miBearbeiten.Enabled = True
            cmstLager_miKopieren.Enabled = True
            cmstLager_miLoeschen.Enabled = True
            cmstLager_miLagerDrucken.Enabled = True
        End If

        If ZRAlle("ART_LAG", "NEW") = False Then cmstLager_miNeu.Enabled = False
        If ZRAlle("ART_LAG", "EDIT") = False Then cmstLager_miBearbeiten.Enabled = False
        If ZRAlle("ART_LAG", "COPY") = False Then cmstLager_miKopieren.Enabled = False
        If ZRAlle("ART_LAG", "DEL") = False Then cmstLager_miLoeschen.Enabled = False
        If ZRAlle("ART_LAG", "REPORT") = False Then cmstLager_miLagerDrucken.Enabled = False
    End Sub

#End Region

#Region "[] - Listboxen"
    ''' <summary>
    ''' Fills two list boxes with unit names. lbxVon lists the available units and lbxZu the units
    ''' already in the article's quantity tiers. Each assigned unit is moved out of lbxVon, and
    ''' subMeFelderAktiv runs last.
    ''' </summary>
    Public Sub subListBoxen(intArtikelIdent As Integer)
        Dim strBezeichnung As String
        Dim strData As String
        Dim dt, dtZu As DataTable
        Dim i, j As Integer
        Dim intMe As Integer

        Try
            ' Bezeichnungen der Mengeneinheiten
            dt = dsCrossRefArtikel.Tables("MeAlleLBox")
            ' Column index 2 of MeAlleLBox holds the text shown for each unit. The same table is
            ' searched later by fctLookupMeBezeichnung.
            With lbxVon
                .BeginUpdate()
                For i = 0 To dsCrossRefArtikel.Tables("MeAlleLBox").Rows.Count - 1
                    .Items.Add(dsCrossRefArtikel.Tables("MeAlleLBox").Rows(i).Item(2).ToString)
                Next
                .EndUpdate()
            End With

            ' A new dataset, adapter, command builder and binding source are created on every
            ' call. This replaces the tier data that fctMeAlle reads in the variant and stock
            ' dialogs.
            dsMeStaffel = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectMeStaffelMulti"
            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            End With

            daMeStaffel = New SqlDataAdapter(cmd)
            ' AddWithKey loads the table's primary key along with the rows. SqlCommandBuilder
            ' needs that key to generate update and delete commands for this adapter.
            daMeStaffel.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints are off during Fill and back on afterwards. Turning them on checks the
            ' loaded rows and throws a ConstraintException into the Catch if any row violates
            ' them.
            dsMeStaffel.EnforceConstraints = False
            j = daMeStaffel.Fill(dsMeStaffel, "MeStaffel")
            dsMeStaffel.EnforceConstraints = True
            cmbMeStaffel = New SqlCommandBuilder(daMeStaffel)
            bsMeStaffel = New BindingSource
            With bsMeStaffel
                .DataMember = "MeStaffel"
                .DataSource = dsMeStaffel
            End With

            dtZu = dsMeStaffel.Tables("MeStaffel")

            If dtZu.Rows.Count > 0 Then
                intMe = 0
                With lbxZu
                    .BeginUpdate()
                    For i = 0 To dtZu.Rows.Count - 1
                        ' MeIdent is read as text and converted implicitly to Integer for the
                        ' lookup.
                        intMe = dtZu.Rows(i).Item("MeIdent").ToString
                        strBezeichnung = fctLookupMeBezeichnung(dt, intMe)
                        ' If no name is found, the raw ident is shown in lbxZu so the tier still
                        ' appears, and lbxVon is left unchanged for that entry.
                        If Not strBezeichnung Is Nothing Then
                            .Items.Add(strBezeichnung)
                            lbxVon.Items.Remove(strBezeichnung)
                        Else
                            .Items.Add(dtZu.Rows(i).Item("MeIdent").ToString)
                        End If

                    Next
                    .EndUpdate()
                    ' Selecting index 0 only happens when at least one tier was loaded, so it
                    ' never points at an empty list.
                    lbxZu.SelectedIndex = 0
                End With
            End If

            ' This second pass removes every lbxZu entry from lbxVon again. Items.Remove only
            ' removes the first equal entry and does nothing when the entry is missing.
            For Each strData In lbxZu.Items
                lbxVon.Items.Remove(strData)
            Next

            subMeFelderAktiv()

        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Laden / Zuweisung der Staffel-Mengeneinheiten"

            strMessage(0) = Name
            strMessage(1) = "subListBoxen"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Laden / Zuweisung der Staffel-Mengeneinheiten"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

End Class
