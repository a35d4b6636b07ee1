' Saves this form's layout and keeps its net and gross price fields in step. subSchreibenSettings
' writes the size, location and splitter positions, and in edit mode also the grid column layouts,
' under keys that depend on whether strAktion is "NEW". subEKSperre and subVKSperre set lock flags
' that decide which side subBerechnenEK and subBerechnenVK recompute. Those two methods only act
' while intStart is 1. Option Compare Text makes the string comparisons here, such as strAktion =
' "NEW" and the sender name checks, case-insensitive.
Option Compare Text

Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form


    'Zusatzdaten1 Control bei Bedarf

    'Zusatzdaten2 Control bei Bedarf

    Sub subSchreibenSettings()
        Try
            ' While bolSizeReset is set, no setting at all is written.
            If bolSizeReset Then Exit Sub
            ' New-record mode keeps its size, location and header splitters under separate NEW
            ' keys. The six scDyn splitter keys carry no NEW suffix.
            If strAktion = "NEW" Then
                subWriteSize("frmArtikelQuickSngNEW_Size", Me.Size)
                subWritePoint("frmArtikelQuickSngNEW_Location", Me.Location)
                subWriteInt32("frmArtikelQuickSngNEW_scKopf__Links_Rechts_SD", Me.scKopf__Links_Rechts.SplitterDistance)
                subWriteInt32("frmArtikelQuickSngNEW_scKopf__Adr_MatchCode_SD", Me.scKopf__AdrNr_MatchCode.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynLieferant__QualID1_SD", Me.scDynLieferant__QualID1.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynMwst__EKPreisBrutto_SD", Me.scDynMwst__EKPreisBrutto.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynEKPreisNetto__Mwst_SD", Me.scDynEKPreisNetto__Mwst.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynMwst__VKPreisBrutto_SD", Me.scDynMwst__VKPreisBrutto.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynVKPreisNetto__Mwst_SD", Me.scDynVKPreisNetto__Mwst.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scDynQualID2__Bestand_SD", Me.scDynQualID2__Bestand.SplitterDistance)

            Else
                ' Only this branch saves the scZusatzdaten splitters and the column layouts of the
                ' three grids.
                subWriteSize("frmArtikelQuickSng_Size", Me.Size)
                subWritePoint("frmArtikelQuickSng_Location", Me.Location)
                subWriteInt32("frmArtikelQuickSng_scKopf__Links_Rechts_SD", Me.scKopf__Links_Rechts.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scKopf__Adr_Matchcode_SD", Me.scKopf__AdrNr_MatchCode.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scZusatzdaten2_SD", Me.scZusatzdaten2.SplitterDistance)
                subWriteInt32("frmArtikelQuickSng_scZusatzdaten1_SD", Me.scZusatzdaten1.SplitterDistance)
                ' Each grid is stored as Name:DisplayIndex:Width entries joined by ";". Two
                ' columns, colA shown second at width 80 and colB shown first at width 120, give
                ' "colA:1:80;colB:0:120". A grid with no columns stores an empty string.
                Dim strSI As New Text.StringBuilder(2000)
                Dim idx As Integer = 0
                For Each col As DataGridViewColumn In dgvArtikelVarianten.Columns
                    idx += 1
                    ' idx starts at 0, so the separator goes only before the second and later
                    ' entries.
                    If idx <> 1 Then strSI.Append(";")
                    strSI.Append(col.Name.ToString() + ":" + col.DisplayIndex.ToString + ":" + col.Width.ToString)
                Next
                subWriteString("frmArtikelQuickSng_dgvArtikelVarianten_SI", strSI.ToString())

                Dim strSILager As New Text.StringBuilder(2000)
                idx = 0
                For Each col As DataGridViewColumn In dgvLager.Columns
                    idx += 1
                    If idx <> 1 Then strSILager.Append(";")
                    strSILager.Append(col.Name.ToString + ":" + col.DisplayIndex.ToString + ":" + col.Width.ToString)
                Next
                subWriteString("frmArtikelQuickSng_dgvLager_SI", strSILager.ToString())

                Dim strSIPreis As New Text.StringBuilder(2000)
                idx = 0
                For Each col As DataGridViewColumn In dgvArtikelPreiseStd.Columns
                    idx += 1
                    If idx <> 1 Then strSIPreis.Append(";")
                    strSIPreis.Append(col.Name.ToString + ":" + col.DisplayIndex.ToString + ":" + col.Width.ToString)
                Next
                subWriteString("frmArtikelQuickSng_dgvArtikelPreiseStd_SI", strSIPreis.ToString())

            End If
        Catch ex As Exception
            ' The legacy Err object, filled by the caught exception, supplies the number and text
            ' for the five-slot message array.
            Dim Meldung(4) As String
            Meldung(0) = Me.Name
            Meldung(1) = "subSchreibenSettings"
            Meldung(2) = Err.Number
            Meldung(3) = Err.Description
            Meldung(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            fctShowMessageError(Meldung, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub cbPostleitzahl_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cbPFPostleitzahl_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub cbPFPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BriefanredeAnpassung(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbTyp_Click(sender As Object, e As EventArgs)
        subTypSteuerung(True)
    End Sub
    Sub subTypSteuerung(bolWert As Boolean)

    End Sub
    Sub subEKSperre(Sender As Object, e As EventArgs)

        ' Editing the net price or the VAT rate clears EKNettoSperre, so net-side events
        ' recalculate gross. It also sets EKBruttoSperre, so the gross field changed by that write
        ' does not recalculate net in turn. Any other sender counts as the gross side and reverses
        ' both flags.
        If Sender.name = "nbPreisEKNetto" Or Sender.name = "cbMwstEK" Then
            EKBruttoSperre = True
            EKNettoSperre = False
        Else
            EKNettoSperre = True
            EKBruttoSperre = False
        End If
    End Sub
    Sub subVKSperre(Sender As Object, e As EventArgs)

        ' Same locking scheme for the sales prices, using the VK flags.
        If Sender.name = "nbPreisVKNetto" Or Sender.name = "cbMwstVK" Then
            VKBruttoSperre = True
            VKNettoSperre = False
        Else
            VKNettoSperre = True
            VKBruttoSperre = False
        End If
    End Sub
    Sub subBerechnenEK(sender As Object, e As EventArgs)
        Try
            ' Nothing is recalculated unless intStart equals 1.
            If intStart = 1 Then
                ' The net field and the VAT combo drive gross. Every other sender is treated as
                ' the gross field and drives net.
                If sender.name = "nbPreisEKNetto" Or sender.name = "cbMwstEK" Then
                    If Not EKNettoSperre Then

                        ' The rate text is compared with 0 through late-bound conversion. At zero
                        ' the value is only rounded and copied across.
                        If cbMwstEK.Text = 0 Then
                            nbPreisEKBrutto.Text = (Math.Round(CDec(nbPreisEKNetto.Text), nbPreisEKBrutto.Decimale)).ToString("N" & nbPreisEKBrutto.Decimale)
                        Else
                            ' Net 100 at rate 19 gives 100 * 1.19 = 119. With Decimale 2 this is
                            ' formatted "N2" as 119.00, with culture-specific separators.
                            nbPreisEKBrutto.Text = (Math.Round((nbPreisEKNetto.Text * (1 + (cbMwstEK.Text / 100))), nbPreisEKBrutto.Decimale).ToString("N" & nbPreisEKBrutto.Decimale))
                        End If

                    End If
                Else
                    If Not EKBruttoSperre Then
                        If cbMwstEK.Text = 0 Then
                            nbPreisEKNetto.Text = (Math.Round(CDec(nbPreisEKBrutto.Text), nbPreisEKNetto.Decimale)).ToString("N" & nbPreisEKNetto.Decimale)
                        Else
                            ' The reverse step divides: gross 119 at rate 19 gives 119 / 1.19 =
                            ' 100.00.
                            nbPreisEKNetto.Text = Math.Round((nbPreisEKBrutto.Text / (1 + (cbMwstEK.Text / 100))), nbPreisEKNetto.Decimale).ToString("N" & nbPreisEKNetto.Decimale)
                        End If

                    End If

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors subBerechnenEK for sales prices, gated by intStart and the VK lock flags.
    ''' </summary>
    Sub subBerechnenVK(sender As Object, e As EventArgs)
        Try
            If intStart = 1 Then
                If sender.name = "nbPreisVKNetto" Or sender.name = "cbMwstVK" Then
                    If Not VKNettoSperre Then

                        If cbMwstVK.Text = 0 Then
                            nbPreisVKBrutto.Text = (Math.Round(CDec(nbPreisVKNetto.Text), nbPreisVKBrutto.Decimale)).ToString("N" & nbPreisVKBrutto.Decimale)
                        Else
                            ' Net 50 at rate 7 gives 50 * 1.07 = 53.50 with two decimals.
                            nbPreisVKBrutto.Text = (Math.Round((nbPreisVKNetto.Text * (1 + (cbMwstVK.Text / 100))), nbPreisVKBrutto.Decimale).ToString("N" & nbPreisVKBrutto.Decimale))
                        End If

                    End If
                Else
                    If Not VKBruttoSperre Then

                        If cbMwstVK.Text = 0 Then
                            nbPreisVKNetto.Text = (Math.Round(CDec(nbPreisVKBrutto.Text), nbPreisVKNetto.Decimale)).ToString("N" & nbPreisVKNetto.Decimale)
                        Else
                            nbPreisVKNetto.Text = Math.Round((nbPreisVKBrutto.Text / (1 + (cbMwstVK.Text / 100))), nbPreisVKNetto.Decimale).ToString("N" & nbPreisVKNetto.Decimale)
                        End If

                    End If

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbVKMe_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbVKMe.SelectedValueChanged
        ' When intStart is 1, the purchase unit and stock unit on the current article record
        ' follow the chosen sales unit.
        If intStart = 1 Then
            bsArtikel.Current("EKMeIdent") = cbVKMe.SelectedValue
            bsArtikel.Current("LagerMeIdent") = cbVKMe.SelectedValue
        End If
    End Sub
End Class
