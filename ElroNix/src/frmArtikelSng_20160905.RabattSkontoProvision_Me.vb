' Keeps the discount (Skonto) and commission (Provision) date pickers in step with their date text
' boxes and with the current article row, opens the product-group, settings and unit dialogs, and
' limits the purchase and stock unit lists to the unit group of the chosen sales unit. A picker's
' ValueChanged handler writes to its text box and to bsArtikel. A text box's LostFocus handler
' writes only to its picker, so a typed date reaches the row through the picker's ValueChanged
' handler. Option Compare Text makes string comparisons in this file, such as strAktion = "NEW",
' ignore case.
Option Compare Text

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The value lands in the text box and in the row's SkontoBis column. This handler also runs
    ''' when dtxbSkontoBis_LostFocus sets the picker.
    ''' </summary>
    Private Sub dtpSkontoBis_TextChanged(sender As Object, e As EventArgs) Handles dtpSkontoBis.ValueChanged
        dtxbSkontoBis.DBValue = dtpSkontoBis.Value
        bsArtikel.Current("SkontoBis") = dtpSkontoBis.Value
    End Sub

    Private Sub dtxbSkontoVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbSkontoVon.LostFocus
        ' A text that does not parse as a date, such as an empty box, is not pushed on, so the
        ' picker and the row keep their previous date.
        If IsDate(dtxbSkontoVon.Text) Then
            dtpSkontoVon.Value = dtxbSkontoVon.DBValue
        End If
    End Sub

    Private Sub dtxbSkontoBis_LostFocus(sender As Object, e As EventArgs) Handles dtxbSkontoBis.LostFocus
        If IsDate(dtxbSkontoBis.Text) Then
            dtpSkontoBis.Value = dtxbSkontoBis.DBValue
        End If
    End Sub

    ''' <summary>
    ''' Uses the same picker-to-text-box-and-row pattern as SkontoBis, here for the ProvisionVon
    ''' column.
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
        If IsDate(dtxbProvisionVon.Text) Then
            dtpProvisionVon.Value = dtxbProvisionVon.DBValue
        End If
    End Sub

    Private Sub dtxbProvisionBis_LostFocus(sender As Object, e As EventArgs) Handles dtxbProvisionBis.LostFocus
        If IsDate(dtxbProvisionBis.Text) Then
            dtpProvisionBis.Value = dtxbProvisionBis.DBValue
        End If
    End Sub

    Public Sub subArtikel_Changed(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs)


    End Sub

    Private Sub btnGruppe_Click(sender As Object, e As EventArgs) Handles btnGruppe.Click
        Using frm As New frmWarenGruppen

            ' The Boolean array from ZRRef("WAG") is checked at index GetZR.Suchen. If that entry
            ' is False, subZRMeldungNoAccessRef runs and the dialog is never shown. Otherwise the
            ' same array is handed to the dialog.
            Dim ZR() As Boolean = ZRRef("WAG")
            If ZR(GetZR.Suchen) = False Then
                subZRMeldungNoAccessRef()
                Exit Sub
            End If
            frm.ZR = ZR
            frm.Aussensteuerung = True
            frm.ShowDialog()
            ' On Yes the cross-reference data is reloaded first. The old binding is cleared before
            ' subDatenBindung rebinds, because WinForms throws when a second binding is added to
            ' the same property.
            If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                subCrossRefArtikel()
                cbWarenGruppe.DataBindings.Clear()
                subDatenBindung("WARENGRUPPE")
            End If
        End Using


    End Sub

    Private Sub btnFENBETO_Click(sender As Object, e As EventArgs) Handles btnFENBETO.Click
        Using dlgFenbeto As New frmEinstellungen
            dlgFenbeto.TabNameLevel1 = "FENBETO"
            dlgFenbeto.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Looks up the unit group of the selected sales unit through Find on a view sorted by MeIdent,
    ''' since Find needs that Sort. It then filters the purchase and stock lists to that group plus
    ''' 'VB'. For a group "X" the filter is "MeGruppe = 'X' OR MeGruppe = 'VB'". If Find returns -1,
    ''' strSuch stays Nothing and only 'VB' rows match. Nothing happens unless SelectedValue is
    ''' above 0. Exceptions are shown in a message box.
    ''' </summary>
    Public Sub subEKLager_MeGruppe(Setzen As Boolean)
        Try
            Dim intEKTmp As Integer
            Dim intLagerTmp As Integer
            Dim strSuch As String = Nothing

            If cbVKMe.SelectedValue > 0 Then

                Dim dvTmp As New DataView(dsCrossRefArtikel.Tables("MeVK"))
                dvTmp.Sort = "MeIdent"

                Dim intIndex As Integer = dvTmp.Find(cbVKMe.SelectedValue)

                If intIndex <> -1 Then
                    strSuch = dvTmp.Item(intIndex)("MeGruppe")
                End If

                ' The selections are saved before the filters change, because a new RowFilter can
                ' move the combos' selection. With Setzen True they are restored afterwards.
                intEKTmp = cbEKMe.SelectedValue
                intLagerTmp = cbLagerMe.SelectedValue


                dvEK.RowFilter = "MeGruppe = '" & strSuch & "' OR MeGruppe = 'VB'"
                dvLager.RowFilter = "MeGruppe = '" & strSuch & "' OR MeGruppe = 'VB'"

                If Setzen Then
                    cbEKMe.SelectedValue = intEKTmp
                    cbLagerMe.SelectedValue = intLagerTmp
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when intStart = 1 and the index differs from the one remembered at focus. It
    ''' refilters without restoring and sets both dependent units to 0, so they must be chosen
    ''' again. It then stores the new index so repeated events for the same index do nothing.
    ''' </summary>
    Private Sub cbVKMe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVKMe.SelectedIndexChanged
        If intStart = 1 Then
            If cbVKMe_Index <> cbVKMe.SelectedIndex Then
                subEKLager_MeGruppe(False)
                cbEKMe.SelectedValue = 0
                cbLagerMe.SelectedValue = 0
                cbVKMe_Index = cbVKMe.SelectedIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Remembers the index on entry so the change handler can tell a real change from a repeat
    ''' event.
    ''' </summary>
    Private Sub cbVKMe_GotFocus(sender As Object, e As EventArgs) Handles cbVKMe.GotFocus
        If Start = 1 Then
            cbVKMe_Index = cbVKMe.SelectedIndex

        End If
    End Sub


    ''' <summary>
    ''' Shared by all three unit buttons. After Yes, all three unit combos are rebound and the group
    ''' filter is reapplied without restoring the earlier selections.
    ''' </summary>
    Private Sub btnMe_Click(sender As Object, e As EventArgs) Handles btnEKMe.Click, btnLagerMe.Click, btnVKMe.Click

        Try
            Using dlg As New frmMe
                dlg.Aussensteuerung = True
                dlg.ShowDialog()

                If dlg.DialogResult = Windows.Forms.DialogResult.Yes Then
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
    ''' Responds only to the right mouse button and is refused while a new article is being
    ''' inserted.
    ''' </summary>
    Private Sub Uebersicht_Me(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles chbEKMe.MouseDown,
                                                                                                    chbVKMe.MouseDown,
                                                                                                    cbEKMe.MouseDown,
                                                                                                    cbVKMe.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If strAktion = "NEW" Then
                    MessageBox.Show("Die Übersicht Staffelmengeneinheit kann beim Einfügen" & vbNewLine &
                            "nicht angezeigt werden!" & vbNewLine & vbNewLine &
                            "Bitte zunächst die Daten speichern!",
                            "Übersicht StaffelMe anzeigen",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Commits pending edits in both binding sources so the dialog reads current
                ' values, including ArtikelIdent and MeStaffelAktiv.
                bsArtikel.EndEdit()
                bsMeStaffel.EndEdit()


                Using frm As New frmUmrechnungMe
                    frm.MeStaffelDataset = dsMeStaffel
                    frm.ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                    ' Passes the name of the clicked control through a late-bound call.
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
