' Saves and restores the size, position and splitter distances of this article-variant form
' through settings keys in scope "A"c, and keeps net and gross purchase (EK) and sales (VK) prices
' in step with their VAT rates while the user edits them. A failed read sets bolSizeReset, which
' makes the later save skip writing. strNettoBruttoToggle is set by the GotFocus handlers and
' decides which direction the TextChanged handlers convert. Start must equal 1 before any price is
' recalculated. Right-clicking the supplier or article combo box opens a picker dialog.
Option Compare Text

Partial Public Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

    Public Sub subLesenSettings()

        Try
            ' Restoring happens only when the stored size is non-empty, so after a reset to
            ' Size(0,0) the form keeps its designer layout.
            Dim sizSetting As Size = fctReadSize("frmArtikelVariantenSng_Size", "A"c, Nothing)
            If sizSetting.IsEmpty = False Then
                Size = fctReadSize("frmArtikelVariantenSng_Size", "A"c, Nothing)
                Location = fctReadPoint("frmArtikelVariantenSng_Location", "A"c, Nothing)
                ' A stored distance of 0 keeps the designer value. Each key is read twice: once
                ' for the test and once for the value.
                scQualID1__VKMe.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_scQualID1__VKMe_SD", "A"c, Nothing) _
                = 0, _
                scQualID1__VKMe.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_scQualID1__VKMe_SD", "A"c, Nothing))
                scEKNetto__Mwst.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_scEKNetto__Mwst_SD", "A"c, Nothing) _
                = 0, _
                scEKNetto__Mwst.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_scEKNetto__Mwst_SD", "A"c, Nothing))
                scMwst__EKBrutto.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_scMwst__EKBrutto_SD", "A"c, Nothing) _
                = 0, _
                scMwst__EKBrutto.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_scMwst__EKBrutto_SD", "A"c, Nothing))
                scVKNetto__Mwst.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_scVKNetto__Mwst_SD", "A"c, Nothing) _
                = 0, _
                scVKNetto__Mwst.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_scVKNetto__Mwst_SD", "A"c, Nothing))
                scMwst__VKBrutto.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_scMwst__VKBrutto_SD", "A"c, Nothing) _
                = 0, _
                scMwst__VKBrutto.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_scMwst__VKBrutto_SD", "A"c, Nothing))
                ' This key starts with "frmArtikelVarianten_" rather than
                ' "frmArtikelVariantenSng_", and it must match the key written for scArtNr__EAN in
                ' subSchreibenSettings.
                scArtNr__EAN.SplitterDistance = If(fctReadInt32("frmArtikelVarianten_scArtNr__EAN_SD", "A"c, Nothing) _
                = 0, _
                scArtNr__EAN.SplitterDistance, _
                fctReadInt32("frmArtikelVarianten_scArtNr__EAN_SD", "A"c, Nothing))
                ' This key has no "sc" before "MengeBestand", and it must stay identical to the
                ' key written in subSchreibenSettings.
                scMengeBestand__ME.SplitterDistance = If(fctReadInt32("frmArtikelVariantenSng_MengeBestand__ME_SD", "A"c, Nothing) _
                = 0, _
                scMengeBestand__ME.SplitterDistance, _
                fctReadInt32("frmArtikelVariantenSng_MengeBestand__ME_SD", "A"c, Nothing))

            End If

        Catch ex As Exception
            ' If any read fails, the stored size is overwritten with an empty size so the next
            ' call restores nothing. bolSizeReset then stops subSchreibenSettings from writing
            ' over that reset.
            fctShowMessageError({Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            subWriteSize("frmArtikelVariantenSng_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

    Public Sub subSchreibenSettings()

        Try
            ' Exit Try leaves the method without saving anything, so the reset from a failed read
            ' survives.
            If bolSizeReset = True Then
                Exit Try
            End If

            ' The keys and scope must mirror those in subLesenSettings, or the saved values are
            ' never read back.
            subWriteSize("frmArtikelVariantenSng_Size", Size, "A"c, Nothing)
            subWritePoint("frmArtikelVariantenSng_Location", Location, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_scQualID1__VKMe_SD", scQualID1__VKMe.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_scEKNetto__Mwst_SD", scEKNetto__Mwst.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_scMwst__EKBrutto_SD", scMwst__EKBrutto.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_scVKNetto__Mwst_SD", scVKNetto__Mwst.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_scMwst__VKBrutto_SD", scMwst__VKBrutto.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVarianten_scArtNr__EAN_SD", scArtNr__EAN.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelVariantenSng_MengeBestand__ME_SD", scMengeBestand__ME.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            fctShowMessageError({Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


#Region "cbAdressennummer_MouseDown"

    ''' <summary>
    ''' A right-click opens the supplier picker modally. Only an OK result copies the chosen ident
    ''' into SelectedValue, and the Using block disposes the dialog either way.
    ''' </summary>
    Private Sub cbAdressennummer_MouseDown(sender As Object, e As MouseEventArgs) _
    Handles cbLieferantennummer.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Using frmLieferantenAuswahl As New frmLieferantenSMMulti()
                    If frmLieferantenAuswahl.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        cbLieferantennummer.SelectedValue = frmLieferantenAuswahl.LieferantenSMMulti_LieferantenIdent
                    End If
                End Using

            Catch ex As Exception
                Windows.Forms.MessageBox.Show(Name + " cbLieferantennummer_MouseDown")
            End Try

        End If

    End Sub

#End Region


#Region "Artikelnummer MouseDown"

    ''' <summary>
    ''' This works like the supplier handler, but it fills cbArtikelnummer from the article picker.
    ''' </summary>
    Private Sub cbArtikelnummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbArtikelnummer.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Using frmArtikelAuswahl As New frmArtikelSMMulti()
                    If frmArtikelAuswahl.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        cbArtikelnummer.SelectedValue = _
                        frmArtikelAuswahl.ArtikelSMMulti_ArtikelIdent
                    End If
                End Using

            Catch ex As Exception
                Windows.Forms.MessageBox.Show(Name + " cbArtikelnummer_MouseDown")
            End Try

        End If
    End Sub


#End Region


#Region "subCompBrutto"

    ''' <summary>
    ''' Gross equals net times (100 + rate) / 100, formatted with the box's Decimale digits. For
    ''' example, net 10 at rate 19 gives 10 * 119 / 100 = 11.9, shown as "11.90" when Decimale is 2.
    ''' Both the EK and VK pairs are recomputed on every call. Non-numeric text makes CDbl throw;
    ''' the empty Catch then leaves the remaining gross values unchanged.
    ''' </summary>
    Public Sub subCompBrutto()

        Try
            ' Writing the gross Text raises the gross TextChanged handler, but the toggle is "N"
            ' there, so no back-conversion loop starts.
            nbEKPreisBrutto.Text = (CDbl(nbEKPreisNetto.Text) * (100 + CDbl(nbEKMwst.Text)) / 100).ToString("F" & nbEKPreisBrutto.Decimale)
            nbVKPreisBrutto.Text = (CDbl(nbVKPreisNetto.Text) * (100 + CDbl(nbVKMwst.Text)) / 100).ToString("F" & nbVKPreisBrutto.Decimale)

        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "nbEK/VKPreisNetto"

    Private Sub nbEK_VKPreisNetto_TextChanged(sender As Object, e As EventArgs) _
    Handles nbEKPreisNetto.TextChanged, nbVKPreisNetto.TextChanged
        ' set price base on netto

        Try
            ' Recalculation runs only when Start is 1 and a net box was the last price box to get
            ' focus.
            If Start = 1 Then
                If strNettoBruttoToggle = "N" Then
                    subCompBrutto()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub nbEK_VKPreisNetto_GotFocus(sender As Object, e As EventArgs) _
    Handles nbEKPreisNetto.GotFocus, nbVKPreisNetto.GotFocus

        ' Focusing a net box makes net the source of the conversion.
        strNettoBruttoToggle = "N"

    End Sub

#End Region


#Region "nbEK/VKPreisBrutto"

    Private Sub nbEK_VKPreisBrutto_GotFocus(sender As Object, e As EventArgs) _
    Handles nbEKPreisBrutto.GotFocus, nbVKPreisBrutto.GotFocus

        ' Focusing a gross box makes gross the source, so edits flow gross-to-net.
        strNettoBruttoToggle = "B"

    End Sub

    Private Sub nbEK_VKPreisBrutto_TextChanged(sender As Object, e As EventArgs) _
    Handles nbEKPreisBrutto.TextChanged, nbVKPreisBrutto.TextChanged

        Try
            If Start = 1 Then

                ' Net equals gross divided by (100 + rate) / 100. For example, 11.90 / 1.19 gives
                ' 10.00. Writing the net Text raises the net TextChanged handler, which skips
                ' subCompBrutto because the toggle is "B".
                If strNettoBruttoToggle = "B" Then
                    nbEKPreisNetto.Text = (CDbl(nbEKPreisBrutto.Text) / ((100 + CDbl(nbEKMwst.Text)) / 100)).ToString("F" & nbEKPreisNetto.Decimale)
                    nbVKPreisNetto.Text = (CDbl(nbVKPreisBrutto.Text) / ((100 + CDbl(nbVKMwst.Text)) / 100)).ToString("F" & nbVKPreisNetto.Decimale)
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
