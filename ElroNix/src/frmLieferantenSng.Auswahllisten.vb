' Option Compare Text makes string comparisons in this file case-insensitive. Right-clicking a
' grid row moves the matching binding source to that row. Each button opens a lookup editor form,
' but only if the rights array returned by ZRRef grants searching. When the editor closes with
' DialogResult.Yes, subCrossRefAdressen reloads the cross-reference data and the affected combo
' boxes are rebound through subDatenBindung. Picking an entry in cbAnrede also fills in the
' default cbBriefanrede and cbBriefgruss values, and only does so while bolStart is True.
Option Compare Text

Partial Public Class frmLieferantenSng
    Inherits System.Windows.Forms.Form

#Region "Methoden Posis"
    ''' <summary>
    ''' On a right click, the binding source position follows the clicked row, so code that reads
    ''' bsAlternativAdressenMulti.Current afterwards sees that row. Header clicks have RowIndex -1
    ''' and leave the position unchanged.
    ''' </summary>
    Private Sub dgvAlternativAdressen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvAlternativAdressen.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsAlternativAdressenMulti.Position = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' This follows the same rule as the handler above, applied to bsKundenPreiseMultiAdressen; it
    ''' has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub dgvKundenPreise_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsKundenPreiseMultiAdressen.Position = e.RowIndex
        End If
    End Sub
#End Region

#Region "Zugriff auf ComboboxInhaltsVerwaltung"
    ''' <summary>
    ''' One handler serves three buttons, since all three open frmOrte. After a Yes result, all four
    ''' place-related combos are rebound, whichever button was pressed.
    ''' </summary>
    Private Sub btnOrt_Click(sender As Object, e As EventArgs) Handles btnPostleitzahl.Click, btnOrt.Click, btnPFPlz.Click
        Try
            Using frm As New frmOrte
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("ORT")
                ' ZRRef returns a Boolean rights array indexed by GetZR members. Without the
                ' search right, the user sees the no-access message and no editor opens; Exit Sub
                ' inside Using still disposes frm.
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                ' The editor receives the same rights array, so it can apply the remaining rights
                ' itself.
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                ' Only Yes triggers a reload; any other result, such as closing the window, leaves
                ' the combos and their data untouched.
                If frm.DialogResult = DialogResult.Yes Then
                    ' The cross-reference data is reloaded before rebinding, so the new bindings
                    ' attach to the refreshed lists.
                    subCrossRefAdressen()
                    ' Each binding collection is cleared before subDatenBindung adds bindings
                    ' again. Adding a second binding for a property that is already bound makes
                    ' WinForms throw an ArgumentException.
                    cbPostleitzahl.DataBindings.Clear()
                    subDatenBindung("POSTLEITZAHL")
                    cbOrt.DataBindings.Clear()
                    subDatenBindung("ORT")
                    _05cbLand.DataBindings.Clear()
                    subDatenBindung("LAND")
                    cbPFPostleitzahl.DataBindings.Clear()
                    subDatenBindung("PFPOSTLEITZAHL")
                End If
            End Using
        Catch ex As Exception
            ' Any exception from the rights lookup, the editor or the rebinding ends here, and
            ' only a fixed message is shown; ex is not reported.
            MessageBox.Show("Fehler beim Aufruf der Orte")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence as btnOrt_Click, using right key "TIT", frmTitel and a rebind of
    ''' cbTitel only.
    ''' </summary>
    Private Sub btnTitel_Click(sender As Object, e As EventArgs) Handles btnTitel.Click
        Try
            Using frm As New frmTitel
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("TIT")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbTitel.DataBindings.Clear()
                    subDatenBindung("TITEL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Titel")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence with right key "BB" and frmBerufsbezeichnungen; only cbBB is
    ''' rebound.
    ''' </summary>
    Private Sub btnBB_Click(sender As Object, e As EventArgs) Handles btnBB.Click
        Try
            Using frm As New frmBerufsbezeichnungen
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("BB")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBB.DataBindings.Clear()
                    subDatenBindung("BB")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Berufsbezeichnungen")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence with right key "BAR"; only cbBriefanrede is rebound.
    ''' </summary>
    Private Sub btnBriefanrede_Click(sender As Object, e As EventArgs) Handles btnBriefanrede.Click
        Try
            Using frm As New frmBriefanreden
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("BAR")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBriefanrede.DataBindings.Clear()
                    subDatenBindung("BRIEFANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefanreden")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence with right key "BGR"; only cbBriefgruss is rebound.
    ''' </summary>
    Private Sub btnBriefgruss_Click(sender As Object, e As EventArgs) Handles btnBriefgruss.Click
        Try
            Using frm As New frmBriefgruesse
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("BGR")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBriefgruss.DataBindings.Clear()
                    subDatenBindung("BRIEFGRUSS")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence with right key "ADG"; only cbAdressGruppe is rebound.
    ''' </summary>
    Private Sub btnAdressGruppen_Click(sender As Object, e As EventArgs) Handles btnAdressGruppen.Click
        Try
            Using frm As New frmAdressGruppen
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("ADG")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbAdressGruppe.DataBindings.Clear()
                    subDatenBindung("ADRESSGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Adress-Gruppen")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same sequence with right key "AR". Rebinding cbAnrede can raise
    ''' SelectedIndexChanged, and that runs the defaulting logic below when bolStart is True.
    ''' </summary>
    Private Sub btnAnrede_Click(sender As Object, e As EventArgs) Handles btnAnrede.Click
        Try
            Using frm As New frmAnreden
                Dim ZReinstellungen() As Boolean
                ZReinstellungen = ZRRef("AR")
                If Not ZReinstellungen(GetZR.Suchen) Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If
                frm.ZR = ZReinstellungen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbAnrede.DataBindings.Clear()
                    subDatenBindung("ANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Anreden")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Changes are ignored while bolStart is False, so filling the combo boxes does not trigger
    ''' default assignments.
    ''' </summary>
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(sender As Object, e As EventArgs) Handles cbAnrede.SelectedIndexChanged
        Try
            If bolStart Then
                ' A selected value of 0 counts as no choice and takes the Else branch, which
                ' clears both dependent combos.
                If cbAnrede.SelectedValue <> 0 Then
                    Dim dv As New DataView(dsCrossRefAdressen.Tables("Anreden"))
                    ' DataView.Find works only on a sorted view, so Sort must be set to the key
                    ' column before the lookup.
                    dv.Sort = "AnredeIdent"
                    Dim index As Integer = dv.Find(cbAnrede.SelectedValue)
                    ' Find returns -1 when no row has that AnredeIdent; both dependent combos then
                    ' stay as they are.
                    If index <> -1 Then
                        ' Defaults go only into combos still at 0, so an earlier manual choice
                        ' survives. For example, choosing an entry whose row holds
                        ' StdBriefanredeIdent 5 sets cbBriefanrede to 5 if it was 0, but keeps 2
                        ' if 2 was already chosen.
                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue = dv(index)("StdBriefanredeIdent")
                        End If
                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue = dv(index)("StdBriefgrussIdent")
                        End If
                    End If
                Else
                    ' Clearing cbAnrede resets both dependent combos to 0, even if they were
                    ' chosen by hand.
                    cbBriefanrede.SelectedValue = CByte(0)
                    cbBriefgruss.SelectedValue = CByte(0)
                End If

            End If
        Catch ex As Exception
            ' A failure in the lookup or in the assignment shows this message, and any defaults
            ' already assigned stay in place.
            MessageBox.Show("Fehler bei der Zuweisung der" & vbCrLf & _
                            "Standard-Briefanrede und -Briefgruss")
        End Try

    End Sub

End Class
