' Closes, saves and deletes one article variant edited through bsArtikelVariantenSng and
' dsArtikelVariantenSng. On closing, the form reads strAktion and strClose to decide whether to
' ask the user, validate, and then save through fctDatenaktualisierung or fctIncludeRecord, and it
' cancels the close when either step reports a problem. fctDatenaktualisierung sends the row
' through daArtikelVariantenSng and refreshes the multi list. When QualID1 changed or the variant
' was deleted, it passes that on to the price, discount, special-price and customer-price tables
' held by frmArtikelSng and recomputes the article's PreisText in dsDatenPool.
' fctdsArtikelVariantenSngFill reloads the row; its count in intAnzahlArtikelVarianten is what the
' close handler checks first. Option Compare Text makes every string comparison here
' case-insensitive, so "edit" matches "EDIT".
Option Compare Text

Partial Public Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

    'Standarddeklarationen***************************************************************

    'Formularspezifische Deklarationen**************************************************



    Private Sub frmArtikelVariantenSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A count of zero from the last fill means the variant no longer exists in the database.
        ' In that case nothing is saved, the list is refreshed as after a delete, and settings are
        ' not written. After a failed read (-1) the dialog only closes and the list stays.
        If intAnzahlArtikelVarianten < 0 And strAktion <> "NEW" Then Exit Sub
        If intAnzahlArtikelVarianten = 0 And strAktion <> "NEW" Then
            ' Every action except NEW reaches this branch, including COPY.
            fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        ' Pushes pending values from the bound controls into the row, so
                        ' fctHatGeaendert sees edits not yet committed.
                        bsArtikelVariantenSng.EndEdit()
                        If fctHatGeaendert(dsArtikelVariantenSng, "ArtikelVarianten", strAktion, "") = True Then
                            ' On Cancel, Yes discards the edits. Any other answer saves anyway,
                            ' and a True result from validation or saving sets e.Cancel, which
                            ' keeps the dialog open and skips the settings write.
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                bsArtikelVariantenSng.CancelEdit()
                            Else
                                If fctValidierung("Schaltfläche") = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ' fctDatenaktualisierung returns True only from its concurrency
                                ' branches, when the user answers Yes for EDIT or DEL. A normal
                                ' save returns False and lets the form close.
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsArtikelVariantenSng.EndEdit()
                        If fctHatGeaendert(dsArtikelVariantenSng, "ArtikelVarianten", strAktion, "") = True Then
                            ' On OK the logic is reversed: Yes validates and saves, and any other
                            ' answer throws the edits away.
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                If fctValidierung("Schaltfläche") = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                bsArtikelVariantenSng.CancelEdit()
                            End If
                        End If
                    End If
                ' New and copied records skip EndEdit and fctHatGeaendert, so the question is
                ' always asked, and they are stored through fctIncludeRecord rather than the
                ' adapter update.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' On Cancel, anything but Yes keeps the new record: it is validated and
                        ' then included.
                        If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            fctIncludeRecord()
                        End If
                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            fctIncludeRecord()
                        End If
                    End If
            End Select
        End If

        ' Reached only when the close was not cancelled and the variant count was positive, or the
        ' action is NEW.
        subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' Only DBConcurrencyException is caught, so any other error from the adapter reaches the
    ''' caller. Without changes nothing runs and False is returned.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try

            If fctHatGeaendert(dsArtikelVariantenSng, "ArtikelVarianten", strAktion, "") = True Then
                'Ab .NET Doku:SQL Doku:Speichern des Satzes**************************************
                daArtikelVariantenSng.Update(dsArtikelVariantenSng, "ArtikelVarianten")
                ' Each listed action refreshes the list the same way. Any other strAktion value
                ' skips the refresh.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti("")
                    Case "COPY"
                        subUpdateMulti("")
                    Case "DEL"
                        subUpdateMulti("")
                End Select

                Dim bln_qualId1_geaendert As Boolean
                bln_qualId1_geaendert = False

                ' A null QualID1 counts as "". Because of Option Compare Text, a change only in
                ' letter case, such as "ab" to "AB", is not seen as a change. Dependent rows are
                ' found by the variant ident from before the edit.
                If strQualID1_Old <> If(Not IsDBNull(bsArtikelVariantenSng.Current("QualID1")), bsArtikelVariantenSng.Current("QualID1"), "") Then
                    'ArtikelPreiseStd **************************************************************
                    Dim dvArtikelPreiseStd As DataView = New DataView(frmArtikelSng.dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
                    ' The sort is required so that FindRows searches ArtikelvariantenIdent. With
                    ' no match it returns an empty array and the loop does nothing.
                    dvArtikelPreiseStd.Sort = "ArtikelvariantenIdent"
                    Dim drvArtikelPreiseStd() As DataRowView = dvArtikelPreiseStd.FindRows(intArtikelvariantenIdent_Old)
                    For Each drv_ArtPreiseStd As DataRowView In drvArtikelPreiseStd
                        ' Rows are rewritten only for EDIT. For other actions with a differing
                        ' QualID1, the rows are left alone, but the flag below is still set.
                        If strAktion = "EDIT" Then
                            drv_ArtPreiseStd.BeginEdit()
                            ' The new value comes from the text box txbQualID1, not from the bound
                            ' row.
                            drv_ArtPreiseStd("QualID1") = txbQualID1.Text
                            drv_ArtPreiseStd.EndEdit()
                        End If
                    Next

                    ' ArtikelRabatte *************************************************************

                    Dim dv_ArtikelRabatte = New DataView(frmArtikelSng.dsArtikelRabatteMulti.Tables("ArtikelRabatte"))
                    dv_ArtikelRabatte.Sort = "ArtikelvariantenIdent"
                    Dim drvArtikelRabatte() As DataRowView = dv_ArtikelRabatte.FindRows(intArtikelvariantenIdent_Old)
                    For Each drv_ArtikelRabatte As DataRowView In drvArtikelRabatte
                        If strAktion = "EDIT" Then
                            drv_ArtikelRabatte.BeginEdit()
                            drv_ArtikelRabatte("QualID1") = txbQualID1.Text
                            drv_ArtikelRabatte.EndEdit()
                        End If
                    Next

                    ' Sonderpreise  ****************************************************************

                    Dim dv_SonderPreise = New DataView(frmArtikelSng.dsSonderPreiseMulti.Tables("SonderPreise"))
                    dv_SonderPreise.Sort = "ArtikelvariantenIdent"
                    Dim drv_SonderPreise() As DataRowView = dv_SonderPreise.FindRows(intArtikelvariantenIdent_Old)
                    For Each drvSonder As DataRowView In drv_SonderPreise
                        If strAktion = "EDIT" Then

                            drvSonder.BeginEdit()
                            drvSonder("QualID1") = txbQualID1.Text
                            drvSonder.EndEdit()
                        End If
                    Next

                    ' KundenPreise *****************************************************************

                    Dim dv_KundenPreise = New DataView(frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("KundenPreise"))
                    dv_KundenPreise.Sort = "ArtikelvariantenIdent"
                    Dim drv_KundenPreise() As DataRowView = dv_KundenPreise.FindRows(intArtikelvariantenIdent_Old)
                    For Each drv_Kunde As DataRowView In drv_KundenPreise
                        If strAktion = "EDIT" Then

                            drv_Kunde.BeginEdit()
                            drv_Kunde("QualID1") = txbQualID1.Text
                            drv_Kunde.EndEdit()
                        End If
                    Next

                    ' Marks that the article's PreisText must be recomputed further down.
                    bln_qualId1_geaendert = True
                End If

                ' Löschen

                If strAktion = "DEL" Then

                    'ArtikelPreiseStd **************************************************************
                    Dim dvArtikelPreiseStd As DataView = New DataView(frmArtikelSng.dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
                    ' When deleting, the same lookup by the old ident marks every matching
                    ' dependent row as Deleted in the in-memory tables of frmArtikelSng.
                    dvArtikelPreiseStd.Sort = "ArtikelvariantenIdent"
                    Dim drvArtikelPreiseStd() As DataRowView = dvArtikelPreiseStd.FindRows(intArtikelvariantenIdent_Old)
                    For Each drv_ArtPreiseStd As DataRowView In drvArtikelPreiseStd

                        drv_ArtPreiseStd.BeginEdit()
                        drv_ArtPreiseStd.Delete()
                        drv_ArtPreiseStd.EndEdit()

                    Next
                    'ArtikelRabatte *************************************************************
                    Dim dv_ArtikelRabatte = New DataView(frmArtikelSng.dsArtikelRabatteMulti.Tables("ArtikelRabatte"))
                    dv_ArtikelRabatte.Sort = "ArtikelvariantenIdent"
                    Dim drvArtikelRabatte() As DataRowView = dv_ArtikelRabatte.FindRows(intArtikelvariantenIdent_Old)

                    For Each drv_ArtikelRabatte As DataRowView In drvArtikelRabatte
                        drv_ArtikelRabatte.BeginEdit()
                        drv_ArtikelRabatte.Delete()
                        drv_ArtikelRabatte.EndEdit()
                    Next
                    'Sonderpreise  ****************************************************************

                    Dim dv_SonderPreise = New DataView(frmArtikelSng.dsSonderPreiseMulti.Tables("SonderPreise"))
                    dv_SonderPreise.Sort = "ArtikelvariantenIdent"
                    Dim drv_SonderPreise() As DataRowView = dv_SonderPreise.FindRows(intArtikelvariantenIdent_Old)
                    For Each drvSonder As DataRowView In drv_SonderPreise

                        drvSonder.BeginEdit()
                        drvSonder.Delete()
                        drvSonder.EndEdit()

                    Next
                    'KundenPreise *****************************************************************

                    Dim dv_KundenPreise = New DataView(frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("KundenPreise"))
                    dv_KundenPreise.Sort = "ArtikelvariantenIdent"
                    Dim drv_KundenPreise() As DataRowView = dv_KundenPreise.FindRows(intArtikelvariantenIdent_Old)
                    For Each drv_Kunde As DataRowView In drv_KundenPreise

                        drv_Kunde.BeginEdit()
                        drv_Kunde.Delete()
                        drv_Kunde.EndEdit()

                    Next
                    ' Deleting always triggers the PreisText refresh, even when QualID1 did not
                    ' change.
                    bln_qualId1_geaendert = True

                End If

                If bln_qualId1_geaendert Then

                    '15.05.2021  neue Procedure fctDBFormatPreiseDC
                    ' Update Preis in Artikeldaten-Pool
                    Dim dv_artikel_allgem As New DataView(dsDatenPool.Tables("Artikel"))
                    ' Find needs the sort on ArtikelIdent.
                    dv_artikel_allgem.Sort = "ArtikelIdent"
                    Dim int_posi As Integer = dv_artikel_allgem.Find(bsArtikelVariantenSng.Current("ArtikelIdent"))
                    ' Find returns -1 when the article is not in the pool, and the refresh is then
                    ' skipped.
                    If int_posi <> -1 Then
                        dv_artikel_allgem(int_posi).BeginEdit()
                        ' PreisText is rebuilt for the whole article by fctDBFormatPreiseDC, using
                        ' the dependent rows as changed above.
                        dv_artikel_allgem(int_posi)("PreisText") = fctDBFormatPreiseDC(bsArtikelVariantenSng.Current("ArtikelIdent"))
                        dv_artikel_allgem(int_posi).EndEdit()
                    End If
                End If

            End If

        Catch zkex As DBConcurrencyException
            ' The conflict handling depends on the action; every path that does not return True
            ' ends in False.
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' A refill that returns 0 rows means another user already removed the variant,
                    ' so the delete is reported and the list refreshed.
                    If fctdsArtikelVariantenSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti("")
                    Else
                        Dim intReturn As Integer = fctDeleteChangeRecordMonitoring()

                        ' With Yes the list is refreshed and True keeps the dialog open on the
                        ' reloaded row. With any other answer the list is refreshed the same way
                        ' and False lets it close.
                        If intReturn = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        End If
                        subUpdateMulti("EDIT")
                    End If
                Case "EDIT"
                    Dim intReturnEdit As Integer
                    ' The refill also overwrites intAnzahlArtikelVarianten and replaces the row
                    ' being edited with the database version.
                    If fctdsArtikelVariantenSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("")
                    Else
                        intReturnEdit = fctEditChangeRecordMonitoring()

                        ' Yes returns True without refreshing the list, so the close handler keeps
                        ' the form open for another attempt.
                        If intReturnEdit = DialogResult.Yes Then
                            Return True
                        End If
                        subUpdateMulti("")
                    End If
            End Select
            ' Ends with the default False, which for NEW and the remaining branches lets the close
            ' continue.
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Reloads the variant from the database into a freshly cleared dataset and returns how many
    ''' rows Fill added, usually 0 or 1.
    ''' </summary>
    Public Function fctdsArtikelVariantenSngFill() As Integer

        'Ab .NET:DS leeren und EasterEgg ausschalten in Kopfzeile*********************************
        dsArtikelVariantenSng.Clear()
        ' Constraint checks are suspended while loading, and switching them back on checks all
        ' rows, throwing ConstraintException if any row breaks a constraint.
        dsArtikelVariantenSng.EnforceConstraints = False
        'SQL Server:Füllen des Datasets************************************************************
        intAnzahlArtikelVarianten = daArtikelVariantenSng.Fill(dsArtikelVariantenSng, "ArtikelVarianten")

        'Ab .NET Doku:EasterEgg wieder einschalten****************************************************************
        dsArtikelVariantenSng.EnforceConstraints = True

        ' The count is also kept in intAnzahlArtikelVarianten, which FormClosing reads to detect a
        ' variant that no longer exists.
        Return intAnzahlArtikelVarianten
    End Function

End Class
