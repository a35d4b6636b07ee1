' Keeps the Rabatt, Skonto and Provision date ranges in step across three places: text boxes, date
' pickers and the current row of bsArtikel. A picker change writes to both of the others, and a
' text box pushes its date into its picker when it loses focus, so every edit reaches the row
' through the picker. Right-clicks in the grids move the matching binding source to the clicked
' row. The lookup buttons open reference dialogs after a rights check, then reload cross-reference
' data and rebind the combos. The VK unit decides which EK and Lager units are offered, through
' the shared views dvEK and dvLager.
Option Compare Text
Option Explicit On
Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each checkbox enables only its own four controls. Copying text box dates into the pickers
    ''' raises ValueChanged wherever the date differs, and those handlers then write the date back
    ''' into bsArtikel.Current, so calling this also updates the row.
    ''' </summary>
    Sub subRabatt_Skonto_Provision()
        dtxbRabattVon.Enabled = chbRabatt.Checked
        dtxbRabattBis.Enabled = chbRabatt.Checked
        dtpRabattVon.Enabled = chbRabatt.Checked
        dtpRabattBis.Enabled = chbRabatt.Checked

        dtxbSkontoVon.Enabled = chbSkonto.Checked
        dtxbSkontoBis.Enabled = chbSkonto.Checked
        dtpSkontoVon.Enabled = chbSkonto.Checked
        dtpSkontoBis.Enabled = chbSkonto.Checked

        dtxbProvisionVon.Enabled = chbProvision.Checked
        dtxbProvisionBis.Enabled = chbProvision.Checked
        dtpProvisionVon.Enabled = chbProvision.Checked
        dtpProvisionBis.Enabled = chbProvision.Checked

        ' IsDate keeps empty or unparseable text from reaching the picker, which then keeps its
        ' previous value. A parseable date outside the picker's MinDate/MaxDate would still make
        ' the Value setter throw.
        If IsDate(dtxbRabattVon.Text) Then dtpRabattVon.Value = dtxbRabattVon.DBValue
        If IsDate(dtxbRabattBis.Text) Then dtpRabattBis.Value = dtxbRabattBis.DBValue
        If IsDate(dtxbSkontoVon.Text) Then dtpSkontoVon.Value = dtxbSkontoVon.DBValue
        If IsDate(dtxbSkontoBis.Text) Then dtpSkontoBis.Value = dtxbSkontoBis.DBValue
        If IsDate(dtxbProvisionVon.Text) Then dtpProvisionVon.Value = dtxbProvisionVon.DBValue
        If IsDate(dtxbProvisionBis.Text) Then dtpProvisionBis.Value = dtxbProvisionBis.DBValue
    End Sub

    ''' <summary>
    ''' A right-click does not move the current row by itself, so this sets Position to the clicked
    ''' row. Any code that acts on the binding source's current row after a right-click then sees
    ''' that row. RowIndex -1 is the column header row and is skipped.
    ''' </summary>
    Private Sub dgvArtikelVarianten_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvArtikelVarianten.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsZusatzArtikelVarianten.Position = e.RowIndex
    End Sub

    Private Sub dgvLager_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvLager.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsZusatzLager.Position = e.RowIndex
    End Sub

    Private Sub dgvNotizen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvNotizen.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsNotizenMultiArtikel.Position = e.RowIndex
    End Sub

    Private Sub dgvArtikelPreiseStd_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvArtikelPreiseStd.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsArtikelPreiseStd.Position = e.RowIndex
    End Sub

    Private Sub dgvArtikelRabatte_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvArtikelRabatte.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsArtikelRabatteMulti.Position = e.RowIndex
    End Sub

    Private Sub dgvKundenpreise_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvKundenPreise.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsKundenPreiseMultiArtikel.Position = e.RowIndex
    End Sub

    Private Sub dgvSonderPreise_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvSonderPreise.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right _
            And e.RowIndex >= 0 Then bsSonderPreiseMulti.Position = e.RowIndex
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' This handler is the single point where a Rabatt start date enters the row, in column
    ''' ArtikelrabattVon. The text box is refreshed here so that it shows the picker's date.
    ''' </summary>
    Private Sub dtpRabattVon_TextChanged(sender As Object, e As EventArgs) Handles dtpRabattVon.ValueChanged
        dtxbRabattVon.DBValue = dtpRabattVon.Value
        bsArtikel.Current("ArtikelrabattVon") = dtpRabattVon.Value
    End Sub

    Private Sub dtpRabattBis_TextChanged(sender As Object, e As EventArgs) Handles dtpRabattBis.ValueChanged
        dtxbRabattBis.DBValue = dtpRabattBis.Value
        bsArtikel.Current("ArtikelrabattBis") = dtpRabattBis.Value
    End Sub

    ''' <summary>
    ''' Valid typed text only reaches the row indirectly: the picker assignment raises ValueChanged,
    ''' and that handler stores the date. Invalid text is left in the box and not stored.
    ''' </summary>
    Private Sub dtxbRabattVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbRabattVon.LostFocus
        If IsDate(dtxbRabattVon.Text) Then dtpRabattVon.Value = dtxbRabattVon.DBValue
    End Sub

    Private Sub dtxbRabattBis_LostFocus(sender As Object, e As EventArgs) Handles dtxbRabattBis.LostFocus
        If IsDate(dtxbRabattBis.Text) Then dtpRabattBis.Value = dtxbRabattBis.DBValue
    End Sub

    ''' <summary>
    ''' This is the same round trip as for Rabatt, but for the columns SkontoVon and SkontoBis.
    ''' </summary>
    Private Sub dtpSontoVon_TextChanged(sender As Object, e As EventArgs) Handles dtpSkontoVon.ValueChanged
        dtxbSkontoVon.DBValue = dtpSkontoVon.Value
        bsArtikel.Current("SkontoVon") = dtpSkontoVon.Value
    End Sub

    Private Sub dtpSkontoBis_TextChanged(sender As Object, e As EventArgs) Handles dtpSkontoBis.ValueChanged
        dtxbSkontoBis.DBValue = dtpSkontoBis.Value
        bsArtikel.Current("SkontoBis") = dtpSkontoBis.Value
    End Sub

    Private Sub dtxbSkontoVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbSkontoVon.LostFocus
        If IsDate(dtxbSkontoVon.Text) Then dtpSkontoVon.Value = dtxbSkontoVon.DBValue
    End Sub

    Private Sub dtxbSkontoBis_LostFocus(sender As Object, e As EventArgs) Handles dtxbSkontoBis.LostFocus
        If IsDate(dtxbSkontoBis.Text) Then dtpSkontoBis.Value = dtxbSkontoBis.DBValue
    End Sub

    ''' <summary>
    ''' This is the same round trip again, for the columns ProvisionVon and ProvisionBis.
    ''' </summary>
    Private Sub dtpProvisionVon_TextChanged(sender As Object, e As EventArgs) Handles dtpProvisionVon.ValueChanged
        dtxbProvisionVon.DBValue = dtpProvisionVon.Value
        bsArtikel.Current("ProvisionVon") = dtpProvisionVon.Value
    End Sub

    Private Sub dtpProvisionBis_TextChanged(sender As Object, e As EventArgs) Handles dtpProvisionBis.ValueChanged
        dtxbProvisionBis.DBValue = dtpProvisionBis.Value
        bsArtikel.Current("ProvisionBis") = dtpProvisionBis.Value
    End Sub

    Private Sub dtxbProvisionVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbProvisionVon.LostFocus
        If IsDate(dtxbProvisionVon.Text) Then dtpProvisionVon.Value = dtxbProvisionVon.DBValue
    End Sub

    Private Sub dtxbProvisionBis_LostFocus(sender As Object, e As EventArgs) Handles dtxbProvisionBis.LostFocus
        If IsDate(dtxbProvisionBis.Text) Then dtpProvisionBis.Value = dtxbProvisionBis.DBValue
    End Sub

    Sub subArtikel_Changed(sender As Object, e As System.Data.DataColumnChangeEventArgs)

    End Sub

    ''' <summary>
    ''' The dialog only opens if the rights array for "WAG" allows Suchen. Exit Sub inside Using
    ''' still disposes the form. Only a Yes result reloads the data. The old bindings of
    ''' cbWarenGruppe are cleared before subDatenBindung binds it again, because a control cannot
    ''' hold two bindings for the same property.
    ''' </summary>
    Private Sub btnGruppe_Click(sender As Object, e As EventArgs) Handles btnGruppe.Click
        Try
            Using frm As New frmWarenGruppen
                Dim _ZR() As Boolean = ZRRef("WAG")
                If _ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = _ZR
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefArtikel()
                    cbWarenGruppe.DataBindings.Clear()
                    subDatenBindung("WARENGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Waren-Gruppen")
        End Try
    End Sub

    Private Sub btnFENBETO_Click(sender As Object, e As EventArgs) Handles btnFENBETO.Click
        ' Unlike the other lookup buttons, this one has no rights check. The reload after it runs
        ' whatever result the dialog returns.
        Using frm As New frmEinstellungen
            frm.TabNameLevel1 = "FENBETO"
            frm.ShowDialog()
        End Using
        ' The bars may have changed: the pool and the card's list of bars are read again.
        subCrossRefArtikel()
        cbFENBETO.DataBindings.Clear()
        subDatenBindung("SMLARTIKEL")
    End Sub

    ''' <summary>
    ''' Finds the MeGruppe of the selected VK unit and limits dvEK and dvLager to that group plus
    ''' the group 'VB'. For example, a VK unit in group "KG" gives the filter "MeGruppe = 'KG' OR
    ''' MeGruppe = 'VB'". If the unit is not found, MeGruppe stays Nothing and the filter compares
    ''' with an empty string, so only 'VB' rows and rows with an empty group pass. Errors are shown
    ''' only as a message box.
    ''' </summary>
    Sub subEKLager_MeGruppe(Setzen As Boolean)
        Try
            Dim MeGruppe As String = Nothing

            If cbVKMe.SelectedValue > 0 Then
                Dim dv As New DataView(dsCrossRefArtikel.Tables("MeVK"))
                dv.Sort = "MeIdent"


                ' DataView.Find searches the Sort column, so the sort on MeIdent set above is
                ' required. Find returns -1 when no row matches.
                Dim indRow As Integer = dv.Find(cbVKMe.SelectedValue)
                If indRow <> -1 Then MeGruppe = dv(indRow)("MeGruppe")
                ' The EK and Lager selections are read before the filters change, because
                ' refiltering a bound view can change a combo's selection. With Setzen True they
                ' are written back afterwards. If a saved value is no longer in the filtered list,
                ' it cannot be selected again.
                Dim EK_ME As Integer = CInt(cbEKMe.SelectedValue)
                Dim LAGER_ME As Integer = CInt(cbLagerMe.SelectedValue)

                dvEK.RowFilter = "MeGruppe = '" & MeGruppe & "' OR MeGruppe = 'VB'"
                dvLager.RowFilter = "MeGruppe = '" & MeGruppe & "' OR MeGruppe = 'VB'"

                If Setzen = True Then
                    cbEKMe.SelectedValue = EK_ME
                    cbLagerMe.SelectedValue = LAGER_ME
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cbVKMe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVKMe.SelectedIndexChanged
        ' This runs only after start-up (intStart = 1) and only when the index really differs from
        ' the one recorded on focus, so rebinding or repeated events do not clear the selections.
        ' EK and Lager are reset to 0 because their old units may not belong to the new group.
        If intStart = 1 AndAlso cbVKMe_Index <> cbVKMe.SelectedIndex Then
            subEKLager_MeGruppe(False)
            cbEKMe.SelectedValue = 0
            cbLagerMe.SelectedValue = 0
            cbVKMe_Index = cbVKMe.SelectedIndex
        End If
    End Sub

    Private Sub cbVKMe_GotFocus(sender As Object, e As EventArgs) Handles cbVKMe.GotFocus
        ' Records the index when the combo gains focus, so that the change handler can tell a real
        ' user change apart. Note that this checks Start, not intStart.
        If Start = 1 Then cbVKMe_Index = cbVKMe.SelectedIndex
    End Sub

    ''' <summary>
    ''' One handler serves all three unit buttons, so a Yes result rebinds all three unit combos
    ''' whichever button was used. The filter is then reapplied from the newly bound VK unit,
    ''' without restoring the EK and Lager selections.
    ''' </summary>
    Private Sub btnMe_Click(sender As Object, e As EventArgs) Handles btnEKMe.Click, btnLagerMe.Click, btnVKMe.Click
        Try
            Using frm As New frmMe
                Dim _ZR() As Boolean = ZRRef("ME")
                If _ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = _ZR
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefArtikel()
                    cbVKMe.DataBindings.Clear()
                    subDatenBindung("VKME")
                    cbEKMe.DataBindings.Clear()
                    subDatenBindung("EKME")
                    cbLagerMe.DataBindings.Clear()
                    subDatenBindung("LAGERME")
                    subEKLager_MeGruppe(False)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Mengeneinheiten")
        End Try
    End Sub


    ''' <summary>
    ''' A right-click on the VK or EK unit combos or checkboxes opens the unit conversion overview
    ''' for this article.
    ''' </summary>
    Private Sub Uebersicht_Me(sender As Object, e As MouseEventArgs) Handles cbVKMe.MouseDown, chbVKMe.MouseDown, chbEKMe.MouseDown, cbEKMe.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' While strAktion is "NEW" the article is not saved yet, so the dialog is refused
                ' with a message.
                If strAktion = "NEW" Then
                    MessageBox.Show("Die Übersicht Staffelmengeneinheit kann beim Einfügen" & vbCrLf & "nicht angezeigt werden!" & vbCrLf & vbCrLf & "Bitte zunächst die Daten speichern!", "Übersicht StaffelMe anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' EndEdit commits pending edits on both sources, so the dialog reads current
                ' values from the row and from dsMeStaffel. Woher receives the late-bound name of
                ' the clicked control.
                bsArtikel.EndEdit()
                bsMeStaffel.EndEdit()
                Using frm As New frmUmrechnungMe
                    frm.MeStaffelDataset = dsMeStaffel
                    frm.ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                    frm.Woher = sender.name
                    frm.MeStaffelAktiv = bsArtikel.Current("MeStaffelAktiv")
                    frm.bs = bsArtikel
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
