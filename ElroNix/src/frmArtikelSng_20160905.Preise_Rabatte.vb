' Opens modal editor dialogs for an article's three price lists: standard tiered prices, special
' prices and discounts. It also opens a net-price preview for a discount row. Each list's grid
' double-click, context menu and keys all call one sub per list with an action string "NEW",
' "EDIT", "DEL" or "COPY". That sub reads the selected row's idents, checks the access right for
' the list and action, and fills the dialog's properties and a semicolon-separated Tag. It opens
' the dialog only if fctVKMeVorhanden succeeds and the variant rule allows it. Option Compare Text
' makes every string "=" here case-insensitive, including the action and QualID1 tests.
Option Compare Text

Imports FaktLib.modDatum
Imports FaktLib.modFunktionen
Imports FaktLib.modMain
Imports FaktLib.modDB
Imports FaktLib.modZugriffsrechte
Imports FaktLib.modDialoge
Imports FaktLib.modFile
Imports FaktLib.modApplication
Imports FaktLib.modReports
Imports FaktLib.modErrors
Imports FaktLib.modNumeric

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form


#Region "Artikel Staffelpreise Standard"

    ''' <summary>
    ''' Builds and shows the standard-price dialog for one action. The dialog is created before the
    ''' rights check, so a denied user gets subZRMeldundNoAccessAlle and the unused instance is
    ''' dropped. Any exception, for example a missing current row on EDIT, is caught at the end and
    ''' only its message is shown.
    ''' </summary>
    Private Sub subShowArtikelPreiseStd(ByVal strAktion As String)
        Try
            Dim intArtikelvariantenIdent As Integer
            Dim oShowArtikelPreiseStd As frmArtikelPreiseStdSng
            Dim XMeStaffel As Object
            Dim intArtikelIdentStd As String = Nothing
            Dim strArtikelPreisStdIdentStd As String = Nothing

            ' NEW takes the article from this form and leaves intArtikelvariantenIdent at 0. All other actions
            ' read the current grid row, which must exist.
            If strAktion = "NEW" Then
                intArtikelIdentStd = intArtikelIdent
            Else
                intArtikelIdentStd = dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelIdent").Value.ToString
                strArtikelPreisStdIdentStd = dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelPreisStdIdent").Value.ToString
                intArtikelvariantenIdent = dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelvariantenIdent").Value
            End If


            ' The dialog instance is created before the rights check runs.
            oShowArtikelPreiseStd = New frmArtikelPreiseStdSng

            If Not ZRAlle("ART_STDP", strAktion, False) Then
                subZRMeldundNoAccessAlle(strAktion)
                Exit Sub
            End If

            ' The first element of fctMeAlle's result is converted to Short for the dialog; CShort
            ' throws if that element is not numeric, which the Catch reports.
            XMeStaffel = fctMeAlle(dsArtikelSng, dsMeStaffel)
            oShowArtikelPreiseStd.ArtikelPreiseStdSng_VKMe = CShort(XMeStaffel(0))

            ' The tax rate comes from the article's UmsatzsteuerNummer as of today. Of the three
            ' editors, only the standard-price dialog receives it here.
            oShowArtikelPreiseStd.ArtikelPreiseStdSng_MwstSatz =
                CDec(fctUmsatzsteuersatz(bsArtikel.Current("UmsatzsteuerNummer"), Date.Now))
            ' The Tag layout is action;price ident;article ident. For NEW on article 17 the price
            ' ident is Nothing and concatenates as empty, giving "NEW;;17".
            oShowArtikelPreiseStd.Tag = strAktion & ";" &
                strArtikelPreisStdIdentStd & ";" & intArtikelIdentStd


            ' Without the check passing, neither the variant scan nor the dialog runs, whatever
            ' the action.
            If fctVKMeVorhanden() Then

                Dim ZusatzsperreEmpfaengerStd As Boolean = False
                Dim intAnzSperre As Integer = 0
                Dim intAnzNotSperre As Integer = 0

                ' An unfiltered view over every row of ArtikelVarianten is used. It counts rows
                ' with and without a lock, and sets the lock flag if the row's variant ident is
                ' among the locked ones. Example: rows (5 locked), (6 unlocked), edited variant 5
                ' gives intAnzNotSperre 1 and flag True.
                Dim dvZusatzStd As New Data.DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                For Each drvZusatzStd As DataRowView In dvZusatzStd
                    If drvZusatzStd("Sperre") = True Then
                        intAnzSperre += 1
                    Else
                        intAnzNotSperre += 1
                    End If
                    ' "And" evaluates both comparisons on every row, so an ident column value that
                    ' cannot be compared raises even on unlocked rows.
                    If drvZusatzStd("Sperre") = True And
                        drvZusatzStd("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
                        ZusatzsperreEmpfaengerStd = True
                    End If
                Next
                oShowArtikelPreiseStd.VariantenSperre = ZusatzsperreEmpfaengerStd


                ' Only NEW is refused when every variant is locked or none exist. EDIT, DEL and
                ' COPY still open the dialog and pass the lock flag instead. Example: two locked
                ' variants, NEW shows the hint; EDIT on one of them opens with VariantenSperre
                ' True.
                If intAnzNotSperre = 0 And strAktion = "NEW" Then
                    MessageBox.Show("Bevor Sie Veränderungen an den Standardpreisen vornehmen," & vbNewLine &
                                    "muss eine Variante aufgenommen werden!", "Variante fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    oShowArtikelPreiseStd.ShowDialog(Me)
                End If
            Else
                MessageBox.Show("Preis (Standard) kann nicht aufgerufen werden," & vbNewLine &
                                "da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbNewLine & vbNewLine &
                                "Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' A negative row index means the header was double-clicked and is ignored. An empty binding
    ''' source shows fctLeeresDGV's notice instead of opening an edit.
    ''' </summary>
    Private Sub dgvArtikelPreiseStd_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelPreiseStd.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsArtikelPreiseStd.Count = 0 Then
                fctLeeresDGV("Artikelpreise Standard")
                Exit Sub
            End If

            subShowArtikelPreiseStd("EDIT")

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each context-menu item maps to one action string; which items are clickable is decided in
    ''' cmstArtikelPreiseStd_Opening.
    ''' </summary>
    Private Sub cmstArtikelPreiseStd_miBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miBearbeiten.Click
        subShowArtikelPreiseStd("EDIT")
    End Sub

    Private Sub cmstArtikelPreiseStd_miNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miNeu.Click
        subShowArtikelPreiseStd("NEW")
    End Sub

    Private Sub cmstArtikelPreiseStd_miLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miLoeschen.Click
        subShowArtikelPreiseStd("DEL")
    End Sub

    Private Sub cmstArtikelPreiseStd_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miKopieren.Click
        subShowArtikelPreiseStd("COPY")
    End Sub

    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW; COPY has no key. Setting Handled stops
    ''' the grid's own handling, such as Enter moving to the next row. There is no empty-grid test
    ''' on this path, so the sub's Catch handles a missing row.
    ''' </summary>
    Private Sub dgvArtikelPreiseStd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArtikelPreiseStd.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowArtikelPreiseStd("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowArtikelPreiseStd("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowArtikelPreiseStd("NEW")
        End If
    End Sub


    ''' <summary>
    ''' Items are first enabled by row count, then rights may only switch them off. This order keeps
    ''' a right from re-enabling an item on an empty grid. miNeu is never set back to True in this
    ''' handler, so once disabled it stays disabled on later openings.
    ''' </summary>
    Private Sub cmstArtikelPreiseStd_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstArtikelPreiseStd.Opening
        If bsArtikelPreiseStd.Count = 0 Then
            cmstArtikelPreiseStd_miBearbeiten.Enabled = False
            cmstArtikelPreiseStd_miKopieren.Enabled = False
            cmstArtikelPreiseStd_miLoeschen.Enabled = False
        Else
            cmstArtikelPreiseStd_miBearbeiten.Enabled = True
            cmstArtikelPreiseStd_miKopieren.Enabled = True
            cmstArtikelPreiseStd_miLoeschen.Enabled = True
        End If

        If Not ZRAlle("ART_STDP", "NEW", False) Then cmstArtikelPreiseStd_miNeu.Enabled = False
        If Not ZRAlle("ART_STDP", "EDIT", False) Then cmstArtikelPreiseStd_miBearbeiten.Enabled = False
        If Not ZRAlle("ART_STDP", "COPY", False) Then cmstArtikelPreiseStd_miKopieren.Enabled = False
        If Not ZRAlle("ART_STDP", "DEL", False) Then cmstArtikelPreiseStd_miLoeschen.Enabled = False
    End Sub


#End Region

#Region "Sonderpreise"

    ''' <summary>
    ''' Same flow as the standard-price sub with rights code ART_SOP, but without a tax rate and
    ''' without its own Try. Exceptions reach the caller, and of the callers here only the
    ''' double-click handler catches them. A missing current row is caught explicitly with
    ''' fctLeeresDGV.
    ''' </summary>
    Private Sub subShowSonderPreise(ByVal strAktion As String)
        Dim oShowArtikelPreise As frmArtikelPreiseSng
        Dim XMeStaffel As Object
        Dim intArtikelvariantenIdent As Integer = 0
        Dim intArtikelIdentSonder As String = Nothing
        Dim strArtikelPreisSonderIdentSonder As String = Nothing

        ' On NEW intArtikelvariantenIdent stays 0, so the lock flag is only set if a locked variant has ident
        ' 0.
        If strAktion = "NEW" Then
            intArtikelIdentSonder = intArtikelIdent
        Else
            If dgvSonderPreise.CurrentRow Is Nothing Then
                fctLeeresDGV("Sonderpreise")
                Exit Sub
            End If
            intArtikelIdentSonder = dgvSonderPreise.CurrentRow.Cells("SP_ArtikelIdent").Value.ToString
            strArtikelPreisSonderIdentSonder = dgvSonderPreise.CurrentRow.Cells("SP_ArtikelPreisIdent").Value.ToString
            intArtikelvariantenIdent = dgvSonderPreise.CurrentRow.Cells("SP_ArtikelvariantenIdent").Value
        End If

        ' The dialog is created before the rights check, so a denial discards it unused.
        oShowArtikelPreise = New frmArtikelPreiseSng

        If Not ZRAlle("ART_SOP", strAktion, False) Then
            subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        XMeStaffel = fctMeAlle(dsArtikelSng, dsMeStaffel)
        oShowArtikelPreise.ArtikelPreiseSng_VKMe = CShort(XMeStaffel(0))

        ' Same Tag layout as the standard prices, e.g. "EDIT;42;17" for special price 42 of
        ' article 17.
        oShowArtikelPreise.Tag = strAktion & ";" &
            strArtikelPreisSonderIdentSonder & ";" & intArtikelIdentSonder

        If fctVKMeVorhanden() Then

            Dim ZusatzsperreEmpfaengerStd As Boolean = False
            Dim intAnzSperre As Integer = 0
            Dim intAnzNotSperre As Integer = 0

            ' The same variant scan as for standard prices: count unlocked rows and flag a lock on
            ' the row's variant.
            Dim dvZusatzStd As New Data.DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

            For Each drvZusatzStd As DataRowView In dvZusatzStd
                If drvZusatzStd("Sperre") = True Then
                    intAnzSperre += 1
                Else
                    intAnzNotSperre += 1
                End If
                If drvZusatzStd("Sperre") = True And
                    drvZusatzStd("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
                    ZusatzsperreEmpfaengerStd = True
                End If
            Next
            oShowArtikelPreise.VariantenSperre = ZusatzsperreEmpfaengerStd

            ' NEW is blocked when no unlocked variant exists; other actions open the dialog with
            ' the lock flag.
            If intAnzNotSperre = 0 And strAktion = "NEW" Then
                MessageBox.Show("Bevor Sie Veränderungen an den Sonderpreisen vornehmen," & vbNewLine &
                                "muss eine Variante aufgenommen werden!", "Variante fehlt",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                oShowArtikelPreise.ShowDialog(Me)
            End If
        Else
            MessageBox.Show("Sonderpreis kann nicht aufgerufen werden," & vbNewLine &
                            "da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbNewLine & vbNewLine &
                            "Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub


    ''' <summary>
    ''' Header double-clicks are ignored, and an empty bsSonderPreiseMulti shows the empty-grid
    ''' notice. Exceptions thrown by subShowSonderPreise end in this Catch.
    ''' </summary>
    Private Sub dgvSonderPreise_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSonderPreise.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsSonderPreiseMulti.Count = 0 Then
                fctLeeresDGV("Sonderpreise")
                Exit Sub
            End If
            subShowSonderPreise("EDIT")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstSonderPreise_miBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miBearbeiten.Click
        subShowSonderPreise("EDIT")
    End Sub

    Private Sub cmstSonderPreise_miNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miNeu.Click
        subShowSonderPreise("NEW")
    End Sub

    Private Sub cmstSonderPreise_miLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miLoeschen.Click
        subShowSonderPreise("DEL")
    End Sub

    Private Sub cmstSonderPreise_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miKopieren.Click
        subShowSonderPreise("COPY")
    End Sub

    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW without a Try. An exception from
    ''' subShowSonderPreise leaves this handler unhandled.
    ''' </summary>
    Private Sub dgvSonderPreise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSonderPreise.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowSonderPreise("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowSonderPreise("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowSonderPreise("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Row count enables or disables the row-dependent items first, then each missing ART_SOP right
    ''' disables its item. Again miNeu is only ever switched off here.
    ''' </summary>
    Private Sub cmstSonderPreise_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstSonderPreise.Opening
        If bsSonderPreiseMulti.Count = 0 Then
            cmstSonderPreise_miBearbeiten.Enabled = False
            cmstSonderPreise_miKopieren.Enabled = False
            cmstSonderPreise_miLoeschen.Enabled = False
        Else
            cmstSonderPreise_miBearbeiten.Enabled = True
            cmstSonderPreise_miKopieren.Enabled = True
            cmstSonderPreise_miLoeschen.Enabled = True
        End If

        If Not ZRAlle("ART_SOP", "NEW", False) Then cmstSonderPreise_miNeu.Enabled = False
        If Not ZRAlle("ART_SOP", "EDIT", False) Then cmstSonderPreise_miBearbeiten.Enabled = False
        If Not ZRAlle("ART_SOP", "COPY", False) Then cmstSonderPreise_miKopieren.Enabled = False
        If Not ZRAlle("ART_SOP", "DEL", False) Then cmstSonderPreise_miLoeschen.Enabled = False
    End Sub

#End Region

#Region "Rabatte"

    ''' <summary>
    ''' Opens the discount dialog only when basis, procedure and type are all chosen. The rights
    ''' code is ART_ARTR, and the dialog also gets the article's discount type in the Tag and the
    ''' chosen basis.
    ''' </summary>
    Private Sub subShowArtikelRabatte(ByVal strAktion As String)

        ' SelectedValue is compared late-bound against 0, so each combo must carry a numeric value
        ' above 0 for the dialog path.
        If cbRabattBasis.SelectedValue > 0 And
            cbRabattVerfahren.SelectedValue > 0 And
            cbRabattArt.SelectedValue > 0 Then
            Dim oShowArtikelRabatte As frmArtikelRabatteSng
            Dim XMeRabatt As Object
            Dim intArtikelvariantenIdent As Integer
            Dim intArtikelIdentRabatt As String = Nothing
            Dim strArtikelRabattIdentRabatt As String = Nothing

            ' On NEW intArtikelvariantenIdent keeps its default 0. Other actions take the variant of the
            ' selected discount row.
            If strAktion = "NEW" Then
                intArtikelIdentRabatt = intArtikelIdent
            Else
                If dgvArtikelRabatte.CurrentRow Is Nothing Then
                    fctLeeresDGV("Artikelrabatte")
                    Exit Sub
                End If
                intArtikelIdentRabatt = dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelIdent").Value.ToString
                strArtikelRabattIdentRabatt = dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelRabattIdent").Value.ToString
                ' The cell value is converted implicitly to Integer and later compared with each
                ' variant's ident.
                intArtikelvariantenIdent = dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelvariantenIdent").Value
            End If

            oShowArtikelRabatte = New frmArtikelRabatteSng

            If Not ZRAlle("ART_ARTR", strAktion, False) Then
                subZRMeldundNoAccessAlle(strAktion)
                Exit Sub
            End If

            ' The Tag adds a fourth field, the article's ArtikelrabattArt. For NEW on article 17
            ' with type 3 this gives "NEW;;17;3".
            oShowArtikelRabatte.Tag = strAktion & ";" &
                strArtikelRabattIdentRabatt & ";" & intArtikelIdentRabatt & ";" &
                CStr(bsArtikel.Current("ArtikelrabattArt"))

            XMeRabatt = fctMeAlle(dsArtikelSng, dsMeStaffel)
            oShowArtikelRabatte.ArtikelRabatteSng_VKMe = CShort(XMeRabatt(0))

            ' The basis goes to the dialog as a Short from the combo, not from the article row.
            oShowArtikelRabatte.ArtikelRabatteSng_RabattBasis = CShort(cbRabattBasis.SelectedValue)

            If fctVKMeVorhanden() Then

                Dim ZusatzsperreEmpfaengerStd As Boolean = False
                Dim intAnzSperre As Integer = 0
                Dim intAnzNotSperre As Integer = 0

                Dim dvZusatzStd As New Data.DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                ' Same variant counting and lock flag as in the two price subs.
                For Each drvZusatzStd As DataRowView In dvZusatzStd
                    If drvZusatzStd("Sperre") = True Then
                        intAnzSperre += 1
                    Else
                        intAnzNotSperre += 1
                    End If
                    If drvZusatzStd("Sperre") = True And
                        drvZusatzStd("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
                        ZusatzsperreEmpfaengerStd = True
                    End If
                Next
                oShowArtikelRabatte.VariantenSperre = ZusatzsperreEmpfaengerStd


                ' As with prices, NEW is blocked without an unlocked variant while other actions
                ' proceed.
                If intAnzNotSperre = 0 And strAktion = "NEW" Then
                    MessageBox.Show("Bevor Sie Veränderungen an den Artikelrabatten vornehmen," & vbNewLine &
                                    "muss eine Variante aufgenommen werden!", "Variante fehlt",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    oShowArtikelRabatte.ShowDialog(Me)
                End If
            Else
                MessageBox.Show("Artikelrabatt kann nicht aufgerufen werden," & vbNewLine &
                                "da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbNewLine & vbNewLine &
                                "Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Else
            MessageBox.Show("Bitte zunächst die Daten für die" & vbNewLine &
                            "Rabatt-Steuerung vervollständigen!", "Rabattsteuerung unvollständig",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Focus goes to the first incomplete combo in the order basis, procedure, type.
            ' Example: basis 2, procedure 0, type 0 focuses the procedure combo.
            If cbRabattBasis.SelectedValue <= 0 Then
                cbRabattBasis.Focus()
            ElseIf cbRabattVerfahren.SelectedValue <= 0 Then
                cbRabattVerfahren.Focus()
            ElseIf cbRabattArt.SelectedValue <= 0 Then
                cbRabattArt.Focus()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Header clicks are ignored, an empty bsArtikelRabatteMulti shows the notice, and exceptions
    ''' from the sub end in this Catch.
    ''' </summary>
    Private Sub dgvArtikelRabatte_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelRabatte.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsArtikelRabatteMulti.Count = 0 Then
                fctLeeresDGV("Artikelrabatte")
                Exit Sub
            End If
            subShowArtikelRabatte("EDIT")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstArtikelRabatte_miBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miBearbeiten.Click
        subShowArtikelRabatte("EDIT")
    End Sub

    Private Sub cmstArtikelRabatte_miNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miNeu.Click
        subShowArtikelRabatte("NEW")
    End Sub

    Private Sub cmstArtikelRabatte_miLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miLoeschen.Click
        subShowArtikelRabatte("DEL")
    End Sub

    Private Sub cmstArtikelRabatte_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miKopieren.Click
        subShowArtikelRabatte("COPY")
    End Sub

    ''' <summary>
    ''' Fills the preview dialog from the three combos and the current discount row, then looks for
    ''' a reference net price. It picks the highest VKPreisNetto among this article's standard
    ''' prices that share the row's QualID1 and that fctAktivPreiseRabatte accepts. A missing
    ''' current row or a failed conversion lands in the Catch and is reported through
    ''' fctShowMessageError.
    ''' </summary>
    Private Sub cmstArtikelRabatte_miPreisVorschau_Click(sender As Object, e As EventArgs) Handles cmstArtikelRabatte_miPreisVorschau.Click
        Try
            Dim oShowArtikelRabattPreise As New frmArtikelRabatte_PreisVorschauSng
            Dim bsArtikelPreiseStdFiltered As DataView
            Dim strQualID1 As String

            oShowArtikelRabattPreise.RabattArt =
                CShort(cbRabattArt.SelectedValue)
            oShowArtikelRabattPreise.RabattBasis =
                CShort(cbRabattBasis.SelectedValue)
            oShowArtikelRabattPreise.RabattVerfahren =
                CShort(cbRabattVerfahren.SelectedValue)
            oShowArtikelRabattPreise.QualID1 =
                    dgvArtikelRabatte.CurrentRow.Cells("AR_QualID1").Value.ToString
            oShowArtikelRabattPreise.ArtikelIdent =
               dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelIdent").Value
            oShowArtikelRabattPreise.VKMe =
                CShort(dgvArtikelRabatte.CurrentRow.Cells("AR_MeIdent").Value)
            oShowArtikelRabattPreise.UmsatzsteuerSatz =
                fctUmsatzsteuersatz(bsArtikel.Current("UmsatzsteuerNummer"), Date.Now)

            ' Assigning Nothing to a Decimal gives 0, so only prices above 0 can win. If none
            ' qualifies, the preview gets 0.
            Dim intPreisPP_Nto As Decimal = Nothing

            bsArtikelPreiseStdFiltered = New DataView(dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
            ' The ident goes through CInt and then CStr, so the filter is a plain number such as
            ' "ArtikelIdent = 17".
            bsArtikelPreiseStdFiltered.RowFilter = "ArtikelIdent = " &
                CStr(CInt(dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelIdent").Value))

            For Each drv As DataRowView In bsArtikelPreiseStdFiltered
                ' A DBNull QualID1 becomes "", and an empty discount cell also reads as "" through
                ' ToString. So rows without a quality match a discount row without one.
                strQualID1 = If(IsDBNull(drv("QualID1")),
                                   "",
                                   drv("QualID1"))

                ' AndAlso calls fctAktivPreiseRabatte only for rows whose QualID1 matches.
                ' Example: for QualID1 "A", active 10.00, active 12.50 and inactive 15.00 give
                ' 12.50.
                If strQualID1 = oShowArtikelRabattPreise.QualID1 _
                    AndAlso fctAktivPreiseRabatte(drv("GueltigVon"), drv("GueltigBis"), drv("Sperre")) = True _
                    AndAlso drv("VKPreisNetto") > intPreisPP_Nto Then

                    intPreisPP_Nto = drv("VKPreisNetto")
                End If

            Next drv

            oShowArtikelRabattPreise.Standardpreis = intPreisPP_Nto

            oShowArtikelRabattPreise.ShowDialog(Me)
        Catch ex As Exception
            ' Inside the Catch the VB Err object reflects the caught exception, so its number and
            ' description fill slots 2 and 3.
            Dim strErrMsg(4) As String

            strErrMsg(0) = Me.Name
            strErrMsg(1) = "cmstArtikelRabatte_miPreisVorschau_Click"
            strErrMsg(2) = CStr(Err.Number)
            strErrMsg(3) = Err.Description
            strErrMsg(4) = "Fehler beim Ermitteln der Daten"

            fctShowMessageError(strErrMsg, _
                                "Preis-Vorschau", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Discount keys follow the price grids: Enter, Delete and Insert give EDIT, DEL and NEW.
    ''' Setting Handled suppresses the grid's own handling of those keys.
    ''' </summary>
    Private Sub dgvArtikelRabatte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArtikelRabatte.KeyDown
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

#End Region


End Class
