Option Compare Text
Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the form must stay open, and the caller then cancels closing; it
    ''' returns False after a normal save and in every case not handled below.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") Then
                daArtikelSng.Update(dsArtikelSng, "Artikel")
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateArtikelMulti("")
                    Case "COPY"
                        subUpdateArtikelMulti("")
                    Case "DEL"
                        subUpdateArtikelMulti("")
                End Select
            End If
        Catch e As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' Zero rows on refill is taken to mean another user already deleted the
                    ' record.
                    If fctdsArtikelSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateArtikelMulti("")
                    Else
                        ' Yes keeps the dialog open on the reloaded record.
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            subUpdateArtikelMulti("EDIT")
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            subUpdateArtikelMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    If fctdsArtikelSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateArtikelMulti("")
                    Else
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            subUpdateArtikelMulti("")
                        End If
                    End If
            End Select
        End Try
    End Function

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub frmArtikelSng_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Select Case strClose
                Case "CANCEL"
                    ' EndEdit pushes the pending edit into the DataSet first, otherwise
                    ' fctHatGeaendert would not see it.
                    bsArtikel.EndEdit()
                    If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") Then
                        If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            bsArtikel.CancelEdit()
                        Else
                            ' True from fctValidierung keeps the form open.
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                ' strClose is set only by the two buttons, so a close from elsewhere is handled as
                ' OK unless an earlier click left "CANCEL".
                Case Else '"OK"
                    bsArtikel.EndEdit()
                    If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") Then
                        If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        Else
                            bsArtikel.CancelEdit()
                        End If
                    Else
                        ' No article change, but a changed discount table still has to pass
                        ' validation.
                        If MeStaffel_Update Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
            End Select
            ' Reached only when closing goes ahead, because every path that cancels closing exits
            ' first.
            subSchreibenSettings()
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, Me.Text, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            e.Cancel = True

        End Try
    End Sub

    Private Sub cbRabattArt_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cbRabattArt.SelectedValueChanged
        subArtikelRabatte_Aktiv()
        '20.03.2019
        subSettingsAlleDGV()
    End Sub

    Private Sub cbRabattBasis_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cbRabattBasis.SelectedValueChanged
        '20.03.2019
        subSettingsAlleDGV()


        ' The quantity column gets the header "ME" only for basis 1 and is blank for any other
        ' basis.
        If cbRabattBasis.SelectedValue <> 1 Then
            dgvArtikelRabatte.Columns("AR_ME").HeaderText = ""
        Else
            dgvArtikelRabatte.Columns("AR_ME").HeaderText = "ME"
        End If
    End Sub


End Class
