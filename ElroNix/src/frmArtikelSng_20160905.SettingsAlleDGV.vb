' Applies display settings to the columns of the form's seven grids in one pass, looking each
' column up by name, so every named column must already exist in its grid before
' subSettingsAlleDGV runs. Alignment is set on both the cell style and the header cell so captions
' line up with values: left for text-like columns, right for amounts and counts, centred for the
' rest. Captions, visibility, placeholder text for empty cells and decimal places come from
' fctReadString, subReadBoolean and fctReadByte, each called with a key, "S"c and Nothing. Reusing
' the same key in several grids keeps a shared column such as the first quality column captioned
' and shown identically everywhere. The discount grid also reads cbRabattBasis and cbRabattArt, so
' two of its columns follow the combo selections as they stand at the moment of the call.
Partial Public Class frmArtikelSng_20160905
    Inherits Form

    ''' <summary>
    ''' The method only assigns properties and keeps no state of its own, so calling it again is
    ''' harmless. A second call re-reads every setting and both discount combos and overwrites the
    ''' earlier values. The one exception is the discount header and format branches, which leave
    ''' their properties untouched when no branch matches.
    ''' </summary>
    Public Sub subSettingsAlleDGV()
        ' Variant grid: fixed alignments plus number formats on the four price columns; apart from
        ' AV_QualID1, nothing here is hidden or renamed.
        With dgvArtikelVarianten
            With .Columns("AV_AdressenKK") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            ' The caption, visibility and empty-cell text of the first quality column come from
            ' settings rather than the designer. The same three keys recur below for every other
            ' *_QualID1 column, so changing one key affects all grids at once.
            With .Columns("AV_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                ' NullValue is the text the grid shows for a cell whose value is null or DBNull.
                ' It alters only the display; the bound value stays null.
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("AV_Mwst") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With
            ' The format string is "N" followed by the byte returned for the key; for example, 2
            ' gives "N2", so 1234.5 shows as 1,234.50 or 1.234,50 depending on the current
            ' culture. A 0 gives whole numbers that still carry group separators.
            With .Columns("AV_PreisEKNetto") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing) : End With
            ' Gross prices take their decimals from a separate key, so net and gross columns may
            ' show a different number of places. The two purchase and the two sales columns pair
            ' up by net and gross.
            With .Columns("AV_PreisEKBrutto") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing) : End With
            With .Columns("AV_PreisVKNetto") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing) : End With
            With .Columns("AV_PreisVKBrutto") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing) : End With
            ' No Format is set on AV_MindestBestand, so its values use the column's existing or
            ' default formatting.
            With .Columns("AV_MindestBestand") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With
            With .Columns("AV_Favorit") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("AV_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
        End With

        ' Stock grid: two quality columns and five position columns, each with its own caption and
        ' visibility key, followed by right-aligned amounts.
        With dgvLager
            With .Columns("LAG_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            ' The second quality column has its own caption and visibility keys. Its empty-cell
            ' text, though, shares DefQualitaetOhneAngabeText with the first, so both show the
            ' same placeholder.
            With .Columns("LAG_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LagerMe") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With

            ' The five position columns use DefPositionOhneAngabeText as their empty-cell text
            ' instead of the quality placeholder. Each still has a separately named caption key
            ' and visibility key, numbered 1 to 5.
            With .Columns("LAG_LID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID3")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID3Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID4")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID4Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID5")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID5Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With

            ' These three numeric columns are only right-aligned; none gets a decimal format here,
            ' unlike the price columns.
            With .Columns("LAG_LagerBestand") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With
            With .Columns("LAG_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("LAG_AusnahmeWert") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With
            With .Columns("LAG_AusnahmeAnzahl") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With

        End With

        ' Exception grid: alignment only, with no caption, visibility or format read from
        ' settings.
        With dgvLagerAusnahmen
            With .Columns("AUS_Gruppe") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            With .Columns("AUS_BuchungsIdent") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            With .Columns("AUS_Datum1") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("AUS_Datum2") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("AUS_LagerWert") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : End With
        End With

        ' Discount grid: besides settings, two of its columns depend on the current selections of
        ' cbRabattBasis and cbRabattArt.
        With dgvArtikelRabatte
            With .Columns("AR_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            ' Alignment and empty-cell text are set before the branches, so they apply whatever
            ' the combo shows. Caption and number format are set only inside a matching branch.
            With .Columns("AR_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = fctReadString("DefRabatteOhneMengeText", "S"c, Nothing)
                ' The selected index picks both the caption and the decimals key. For example,
                ' index 2 gives "Preis bis" and "N" plus the DefAnzDezPreisNetto byte, while index
                ' 1 uses DefAnzDezBestandMenge and index 3 uses DefAnzDezSumPreisNetto. For index
                ' 0 or -1 (nothing selected), no branch runs, and the header and format keep
                ' whatever they held before.
                If cbRabattBasis.SelectedIndex = 1 Then
                    .HeaderText = "Menge bis" : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezBestandMenge", "S"c, Nothing)
                ElseIf cbRabattBasis.SelectedIndex = 2 Then
                    .HeaderText = "Preis bis" : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
                    ' Re-assigns the same right alignment the header got a few lines above, so
                    ' this branch leaves the alignment as it already was.
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf cbRabattBasis.SelectedIndex = 3 Then
                    .HeaderText = "Umsatz bis" : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezSumPreisNetto", "S"c, Nothing)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            End With
            With .Columns("AR_ME") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            ' Same scheme as AR_MengeBis, driven by cbRabattArt. Index 1 formats with the percent
            ' decimals key and index 2 with the euro decimals key.
            With .Columns("AR_ArtikelRabatt")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                If cbRabattArt.SelectedIndex = 1 Then
                    .HeaderText = "Rabatt in %" : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezRabattProzent", "S"c, Nothing)
                ElseIf cbRabattArt.SelectedIndex = 2 Then
                    .HeaderText = "Rabatt in €" : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezRabattEuro", "S"c, Nothing)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Else
                    ' The Else branch covers index 0 and no selection. It sets only the neutral
                    ' caption, so any Format from an earlier call with index 1 or 2 stays on the
                    ' column.
                    .HeaderText = "Rabatt"
                End If
            End With
            ' Each grid has its own pair of validity-date visibility keys (suffix AR here, APS, SP
            ' and KP below). Hiding the from-date and the to-date columns can therefore be set per
            ' grid.
            With .Columns("AR_GueltigVon") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigVonAktivAR", "S"c, Nothing) : End With
            With .Columns("AR_GueltigBis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigBisAktivAR", "S"c, Nothing) : End With
            With .Columns("AR_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("AR_Aktiv") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
        End With

        ' Standard price grid: one quality column, unit, net sales price and the validity columns.
        With dgvArtikelPreiseStd
            With .Columns("APS_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("APS_ME") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            ' Uses the net-price decimals key, so this column shows the same number of places as
            ' AV_PreisEKNetto and AV_PreisVKNetto.
            With .Columns("APS_VKPreisNetto") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing) : End With
            With .Columns("APS_GueltigVon") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigVonAktivAPS", "S"c, Nothing) : End With
            With .Columns("APS_GueltigBis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigBisAktivAPS", "S"c, Nothing) : End With
            With .Columns("APS_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("APS_Aktiv") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
        End With

        ' Special price grid: both quality columns, a quantity limit with placeholder text, and a
        ' net-formatted price.
        With dgvSonderPreise
            With .Columns("SP_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("SP_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            ' Unlike AR_MengeBis, this column has a fixed caption and no Format. Its empty-cell
            ' text comes from DefPreiseOhneMengeText rather than the discount placeholder key.
            With .Columns("SP_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            End With
            With .Columns("SP_ME") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            ' The special price takes the net-price decimals key; for example, a byte of 3 gives
            ' "N3" and shows 9.5 as 9.500.
            With .Columns("SP_ArtikelPreis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing) : End With
            With .Columns("SP_GueltigVon") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigVonAktivSP", "S"c, Nothing) : End With
            With .Columns("SP_GueltigBis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigBisAktivSP", "S"c, Nothing) : End With
            With .Columns("SP_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("SP_Aktiv") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
        End With

        ' The customer price grid repeats the special price layout column for column, with
        ' KP-suffixed visibility keys for its date columns.
        With dgvKundenPreise
            With .Columns("KP_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("KP_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("KP_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shares DefPreiseOhneMengeText with SP_MengeBis, so both grids show the same text
                ' for a missing quantity limit.
                .DefaultCellStyle.NullValue = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            End With
            With .Columns("KP_ME") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft : End With
            ' Formatted with the net-price decimals key, like the other net price columns, so a
            ' change to that key reformats all of them together.
            With .Columns("KP_KundenPreis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight : .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing) : End With
            With .Columns("KP_GueltigVon") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigVonAktivKP", "S"c, Nothing) : End With
            With .Columns("KP_GueltigBis") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : .Visible = subReadBoolean("StrgGueltigBisAktivKP", "S"c, Nothing) : End With
            With .Columns("KP_Sperre") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
            With .Columns("KP_Aktiv") : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : End With
        End With

    End Sub

End Class
