' Mirrors the booking detail edited in this form into the multi-row overview held by
' frmBuchungenSng, so that the overview matches a new, copied, edited or deleted detail.
' subUpdateMulti picks the action, copies one fixed set of columns from bsDetailsSng.Current into
' a new overview row or into the overview's current row, or removes the current row. Except on
' delete, it then re-sorts the overview by HG_POS_SORT and moves to the row for
' intBuchDetailIdent. Text comparison makes the action checks case-insensitive, so "new" matches
' "NEW".
Option Compare Text

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Sub Update Multiübersicht"

    ''' <summary>
    ''' Needs a current row in bsDetailsSng. For EDIT and DEL, frmBuchungenSng.bsBuchDetailsMulti
    ''' must already be positioned on the overview row that belongs to this detail, because that row
    ''' is the one changed or removed.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Try
            ' A non-empty argument overrides the form's strAktion, so callers can force an action;
            ' the empty default falls back to strAktion.
            Dim strAktionAktuell As String = IIf(strWert.Length > 0, strWert, strAktion)

            Dim bsCrossRefArtikel As New BindingSource
            bsCrossRefArtikel.DataSource = dsCrossRefArtikel
            bsCrossRefArtikel.DataMember = "MeAlle"
            ' Places a temporary binding source over the unit table on the row matching the
            ' detail's MEIdent, so that the short unit name can be read for the "Me" column below.
            bsCrossRefArtikel.Position = bsCrossRefArtikel.Find("MeIdent", bsDetailsSng.Current("MEIdent"))

            Select Case strAktionAktuell
                Case "NEW", "COPY"

                    '** no break, da beide Sicherungen identisch
                    Dim newbuchDetailRecord As DataRow
                    Dim dtNew As DataTable
                    dtNew = Nothing

                    ' The row is created from the overview table itself, so it carries that
                    ' table's schema and defaults.
                    dtNew = frmBuchungenSng.dsBuchDetailsMulti.Tables("BuchDetails")
                    newbuchDetailRecord = dtNew.NewRow

                    With newbuchDetailRecord

                        .Item("BuchDetailIdent") = bsDetailsSng.Current("BuchDetailIdent")
                        .Item("BuchungsIdent") = bsDetailsSng.Current("BuchungsIdent")
                        .Item("BuchungsDetailHGIdent") = bsDetailsSng.Current("BuchungsDetailHGIdent")
                        .Item("PositionsNummer") = bsDetailsSng.Current("PositionsNummer")
                        .Item("ArtikelNummer") = bsDetailsSng.Current("ArtikelNummer")
                        .Item("HGKennung") = IIf(IsDBNull(cbHGKennung.Text), "", Trim(cbHGKennung.Text))
                        ' Without a main group (ident 0) this is the bare position number.
                        ' Otherwise it is the trimmed group code, then the separator from setting
                        ' "DefPosTZ", then the position number; with code "A", separator s and
                        ' position 3 it becomes "A" & s & "3".
                        .Item("HG_POS") = IIf((bsDetailsSng.Current("BuchungsDetailHGIdent") = 0), bsDetailsSng.Current("Positionsnummer"), Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & bsDetailsSng.Current("Positionsnummer"))
                        ' Numeric positions are left-padded to five characters so that text
                        ' sorting follows numeric order: "0000" & "12" = "000012", and the last
                        ' five characters give "00012". Non-numeric positions are kept as they
                        ' are. Rows in a group get the same group-code and separator prefix as
                        ' HG_POS.
                        .Item("HG_POS_SORT") = If(bsDetailsSng.Current("BuchungsDetailHGIdent") = 0, _
                            If(IsNumeric(bsDetailsSng.Current("Positionsnummer")), ("0000" & bsDetailsSng.Current("Positionsnummer")).substring(("0000" & bsDetailsSng.Current("Positionsnummer")).length - 5), bsDetailsSng.Current("Positionsnummer")), _
                            If(IsNumeric(bsDetailsSng.Current("Positionsnummer")), Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & ("0000" & bsDetailsSng.Current("Positionsnummer")).substring(("0000" & bsDetailsSng.Current("Positionsnummer")).length - 5), _
                                Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & bsDetailsSng.Current("Positionsnummer")))
                        .Item("QualID1") = bsDetailsSng.Current("QualID1")
                        .Item("QualID2") = bsDetailsSng.Current("QualID2")

                        ' The supplier comes from the form's text box, not from the detail row.
                        .Item("Lieferant") = txbAdressenKK.Text
                        .Item("Menge") = bsDetailsSng.Current("Menge")
                        .Item("Me") = bsCrossRefArtikel.Current("MeBezeichnungKurz")
                        .Item("Artikelbezeichnung1") = bsDetailsSng.Current("Artikelbezeichnung1")
                        .Item("Artikelbezeichnung2") = bsDetailsSng.Current("Artikelbezeichnung2")
                        .Item("Umsatzsteuersatz") = bsDetailsSng.Current("Umsatzsteuersatz")
                        .Item("PreisStd") = bsDetailsSng.Current("PreisSTD")
                        .Item("Preis") = bsDetailsSng.Current("Preis")
                        .Item("PreisGesamt") = bsDetailsSng.Current("PreisGesamt")
                        .Item("Skonto") = bsDetailsSng.Current("Skonto")
                        .Item("Provision") = bsDetailsSng.Current("Provision")
                        ' The Copy columns start equal to the current prices, so both sets match
                        ' when the row is written.
                        .Item("PreisSTDCopy") = bsDetailsSng.Current("PreisSTD")
                        .Item("PreisCopy") = bsDetailsSng.Current("Preis")
                        .Item("PreisGesamtCopy") = bsDetailsSng.Current("Preisgesamt")
                        .Item("AlternativProdukt") = bsDetailsSng.Current("AlternativProdukt")
                        .Item("ArtikelNrLieferant") = bsDetailsSng.Current("ArtikelNrLieferant")

                        ' The row joins the table first; EndEdit then closes any pending edit on
                        ' it.
                        dtNew.Rows.Add(newbuchDetailRecord)
                        .EndEdit()
                    End With

                Case "EDIT"
                    Dim buchDetailsEDIT As DataRowView
                    buchDetailsEDIT = Nothing

                    ' Edits go through the overview's current row view, not a lookup by ident, so
                    ' a wrong position would overwrite another row.
                    buchDetailsEDIT = frmBuchungenSng.bsBuchDetailsMulti.Current

                    '  ** die relevanten Einträge aktualisieren
                    With buchDetailsEDIT

                        ' Same column mapping as the NEW/COPY branch; any change to one branch has
                        ' to be made in the other as well.
                        .Item("BuchDetailIdent") = bsDetailsSng.Current("BuchDetailIdent")
                        .Item("BuchungsIdent") = bsDetailsSng.Current("BuchungsIdent")
                        .Item("BuchungsDetailHGIdent") = bsDetailsSng.Current("BuchungsDetailHGIdent")
                        .Item("PositionsNummer") = bsDetailsSng.Current("PositionsNummer")
                        .Item("ArtikelNummer") = bsDetailsSng.Current("ArtikelNummer")
                        .Item("HGKennung") = IIf(IsDBNull(cbHGKennung.Text), "", Trim(cbHGKennung.Text))
                        .Item("HG_POS") = IIf((bsDetailsSng.Current("BuchungsDetailHGIdent") = 0), bsDetailsSng.Current("Positionsnummer"), Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & bsDetailsSng.Current("Positionsnummer"))
                        .Item("HG_POS_SORT") = If(bsDetailsSng.Current("BuchungsDetailHGIdent") = 0, _
                            If(IsNumeric(bsDetailsSng.Current("Positionsnummer")), ("0000" & bsDetailsSng.Current("Positionsnummer")).substring(("0000" & bsDetailsSng.Current("Positionsnummer")).length - 5), bsDetailsSng.Current("Positionsnummer")), _
                            If(IsNumeric(bsDetailsSng.Current("Positionsnummer")), Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & ("0000" & bsDetailsSng.Current("Positionsnummer")).substring(("0000" & bsDetailsSng.Current("Positionsnummer")).length - 5), _
                                Trim(cbHGKennung.Text) & modSettings.fctReadString("DefPosTZ", "S"c, Nothing) & bsDetailsSng.Current("Positionsnummer")))
                        .Item("QualID1") = bsDetailsSng.Current("QualID1")
                        .Item("QualID2") = bsDetailsSng.Current("QualID2")

                        .Item("Lieferant") = txbAdressenKK.Text
                        .Item("Menge") = bsDetailsSng.Current("Menge")
                        .Item("Me") = bsCrossRefArtikel.Current("MeBezeichnungKurz")
                        .Item("Artikelbezeichnung1") = bsDetailsSng.Current("Artikelbezeichnung1")
                        .Item("Artikelbezeichnung2") = bsDetailsSng.Current("Artikelbezeichnung2")
                        .Item("Umsatzsteuersatz") = bsDetailsSng.Current("Umsatzsteuersatz")
                        .Item("PreisStd") = bsDetailsSng.Current("PreisSTD")
                        .Item("Preis") = bsDetailsSng.Current("Preis")
                        .Item("PreisGesamt") = bsDetailsSng.Current("PreisGesamt")
                        .Item("Skonto") = bsDetailsSng.Current("Skonto")
                        .Item("Provision") = bsDetailsSng.Current("Provision")
                        .Item("PreisSTDCopy") = bsDetailsSng.Current("PreisSTD")
                        .Item("PreisCopy") = bsDetailsSng.Current("Preis")
                        .Item("PreisGesamtCopy") = bsDetailsSng.Current("Preisgesamt")
                        .Item("AlternativProdukt") = bsDetailsSng.Current("AlternativProdukt")
                        .Item("ArtikelNrLieferant") = bsDetailsSng.Current("ArtikelNrLieferant")

                        ' Commits the proposed values of the row view to the underlying row.
                        .EndEdit()
                    End With

                Case "DEL"
                    ' ** den relevanten Eintrag löschen
                    frmBuchungenSng.bsBuchDetailsMulti.RemoveCurrent()
                    ' Ends the pending removal on the binding source before the position moves.
                    frmBuchungenSng.bsBuchDetailsMulti.EndEdit()
                    '** Löschposition -1 gehen
                    frmBuchungenSng.bsBuchDetailsMulti.MovePrevious()
                    ' AcceptChanges applies to the whole overview DataSet. It drops the deleted
                    ' row and also marks every other pending change in the overview as unchanged.
                    frmBuchungenSng.dsBuchDetailsMulti.AcceptChanges()
            End Select

            'getIndex des Records in bsBUCHDETAILSMULTI DataRowView suchen
            If strAktionAktuell <> "DEL" Then
                ' Sorting after the insert or edit places the row by its HG_POS_SORT value.
                frmBuchungenSng.bsBuchDetailsMulti.Sort = "HG_POS_SORT Asc"
                ' Find returns -1 when no row has this ident. The index is taken after the sort
                ' is applied.
                Dim RowNr As Double = frmBuchungenSng.bsBuchDetailsMulti.Find("BuchDetailIdent", intBuchDetailIdent)
                ' The position is looked up from the form's intBuchDetailIdent, not from the
                ' BuchDetailIdent column just written.
                frmBuchungenSng.bsBuchDetailsMulti.Position = RowNr
            End If
            ' Only reached when nothing threw, so the caller sees OK only after a successful
            ' update.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On any failure the error is shown and DialogResult is left unset; changes already
            ' written to the overview before the exception stay in place.
            modDialoge.fctShowMessageError(New String() {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

End Class
