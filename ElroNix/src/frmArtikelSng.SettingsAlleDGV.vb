' Formats the grids of the article form. For each grid it looks up columns by name and sets cell
' and header alignment. For selected columns it also sets header text, visibility, a placeholder
' for empty cells and a numeric format, taking those values from application settings read through
' fctReadString, subReadBoolean and fctReadByte. It works in one pass, grid after grid, and keeps
' no state of its own beyond the column properties it writes. The grids must already hold the
' named columns. The discount grid's headers follow the current selection in cbRabattBasis and
' cbRabattArt, so those combo boxes should be set before this runs.
Imports FaktLib.modMain
Imports FaktLib.modTypes
Imports FaktLib.modDBQuery
Imports FaktLib.modInitApp
Imports FaktLib.modSettings
Imports FaktLib.modAssistSql

Partial Public Class frmArtikelSng
    Inherits Form

#Region "Sub und Functions zur Einstellungen und Formatierung der Daten in den DataGridViews"

    ''' <summary>
    ''' Applies display settings to every column it names and changes nothing but column properties.
    ''' Calling it again overwrites those properties with freshly read setting values, except where
    ''' a branch below sets nothing. If a name is missing from a grid, the lookup yields no column
    ''' and the first property access in that With block fails, so the names here must match the
    ''' grids' column names exactly.
    ''' </summary>
    Sub subSettingsAlleDGV()

        'DataGridView dgvArtikelVarianten
        With dgvArtikelVarianten
            ' This column and AV_QualID1 are both Fill columns. They share the width left over by
            ' the non-fill columns in proportion to their FillWeight, so with equal weights and no
            ' other fill column each gets half. Frozen is cleared for both, so they scroll with
            ' the rest of the grid.
            With .Columns("AV_AdressenKK")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Frozen = False
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            ' The header text and visibility come from the same settings keys used for every
            ' QualID1 column on this form, so renaming or switching off the first quality level
            ' changes all grids alike. NullValue is what a cell shows when its value is null or
            ' DBNull, so rows without a quality show the configured text instead of a blank.
            With .Columns("AV_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                ' When subReadBoolean returns False the column is hidden, so this grid does not
                ' show a quality level that the settings have switched off.
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
                .Frozen = False
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns("AV_Mwst")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("AV_PreisEKNetto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format is built as "N" followed by a decimal count from settings. A stored 2
                ' gives "N2", which shows 1234.5 as 1,234.50 under an English culture; separators
                ' follow the current culture. Purchase and sales net prices both use
                ' DefAnzDezPreisNetto, and gross prices use DefAnzDezPreisBrutto.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            With .Columns("AV_PreisEKBrutto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Gross columns take their decimal count from a separate key. With 2 stored for
                ' net and 3 for gross, 10.5 shows as 10.50 in a net column and 10.500 in a gross
                ' column.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)
            End With
            With .Columns("AV_PreisVKNetto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            With .Columns("AV_PreisVKBrutto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)
            End With
            With .Columns("AV_MindestBestand")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            ' Flag-like columns are centred. No format is set, so the column's cell type decides
            ' how the value looks.
            With .Columns("AV_Favorit")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AV_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AV_EKMe")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        End With

        'Datagrid dgvLager
        With dgvLager
            ' The stock grid's columns for two quality levels and five location levels all follow
            ' one pattern: header text from a Name key, visibility from an Aktiv key, and an
            ' empty-cell text. Quality levels share DefQualitaetOhneAngabeText and location levels
            ' share DefPositionOhneAngabeText. Adding a level means adding a column and a matching
            ' key pair with the same numbering.
            With .Columns("LAG_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LagerMe")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' LID1 to LID5 each read their own Name and Aktiv keys. If levels 4 and 5 are switched
            ' off in settings, three location columns stay visible while the grid still holds all
            ' five columns.
            With .Columns("LAG_LID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID3")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID3Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID4")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID4Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID5")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID5Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            ' Stock quantity, exception value and exception count are right aligned with no Format
            ' set, so they show with the default formatting of the bound value's type.
            With .Columns("LAG_LagerBestand")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("LAG_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("LAG_AusnahmeWert")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("LAG_AusnahmeAnzahl")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With

        'DataGridView dgvLagerAusnahmen
        With dgvLagerAusnahmen
            ' The exceptions grid gets only alignment here. Its headers, visibility and formats
            ' stay as they were before this call.
            With .Columns("AUS_Gruppe")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With .Columns("AUS_BuchungsIdent")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' Both date columns are centred, and no date format is set here.
            With .Columns("AUS_Datum1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AUS_Datum2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AUS_LagerWert")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With

        'DataGridView dgvArtikelRabatte
        With dgvArtikelRabatte
            ' The discount grid shows only the first quality level. Its header, visibility and
            ' empty-cell text match the QualID1 columns of the other grids.
            With .Columns("AR_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            ' The placeholder is set before the branches, so it applies whichever discount basis
            ' is selected.
            With .Columns("AR_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = fctReadString("DefRabatteOhneMengeText", "S"c, Nothing)

                ' The selected discount basis decides what this column's upper bound means. Index
                ' 1 treats it as a quantity with DefAnzDezBestandMenge decimals, 2 as a net price,
                ' and 3 as a turnover sum, each with its own decimal key. For any other index,
                ' including -1 when nothing is selected, neither header nor format is touched, so
                ' both keep whatever they held before this call. For the header to follow a
                ' changed selection, this sub has to run again.
                If cbRabattBasis.SelectedIndex = 1 Then
                    .HeaderText = "Menge bis"
                    .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezBestandMenge", "S"c, Nothing)

                ElseIf cbRabattBasis.SelectedIndex = 2 Then
                    .HeaderText = "Preis bis"
                    .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                ElseIf cbRabattBasis.SelectedIndex = 3 Then
                    .HeaderText = "Umsatz bis"
                    ' Turnover uses DefAnzDezSumPreisNetto rather than the unit price key, so sums
                    ' can show a different number of decimals than unit prices. For example, a
                    ' stored 0 gives "N0" and shows 1520.75 as 1,521.
                    .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezSumPreisNetto", "S"c, Nothing)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                End If
            End With

            ' Unit columns are left aligned like text in every grid here, while amounts are right
            ' aligned so their digits line up.
            With .Columns("AR_ME")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' As with the basis column, the discount kind picks the header and format: index 1
            ' means percent with DefAnzDezRabattProzent decimals, and index 2 means an amount in
            ' euro with DefAnzDezRabattEuro decimals. Any other index sets only the neutral header
            ' "Rabatt" and leaves the format alone. If this sub runs again after the selection is
            ' cleared, a column formatted for percent keeps that format.
            With .Columns("AR_ArtikelRabatt")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                If cbRabattArt.SelectedIndex = 1 Then
                    .HeaderText = "Rabatt in %"
                    .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezRabattProzent", "S"c, Nothing)

                ElseIf cbRabattArt.SelectedIndex = 2 Then
                    .HeaderText = "Rabatt in €"
                    .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezRabattEuro", "S"c, Nothing)
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                Else
                    .HeaderText = "Rabatt"
                End If
            End With

            ' Validity date columns are shown or hidden per grid, using the AR-suffixed keys here
            ' and the APS, SP and KP keys in the grids below. Each price or discount list can
            ' therefore switch its date columns independently.
            With .Columns("AR_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigVonAktivAR", "S"c, Nothing)
            End With
            With .Columns("AR_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigBisAktivAR", "S"c, Nothing)
            End With
            With .Columns("AR_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AR_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With

        ' The standard price grid shows one quality level and a single net sales price, formatted
        ' with the net price decimal count.
        With dgvArtikelPreiseStd
            With .Columns("APS_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("APS_ME")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With .Columns("APS_VKPreisNetto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            With .Columns("APS_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigVonAktivAPS", "S"c, Nothing)
            End With
            With .Columns("APS_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigBisAktivAPS", "S"c, Nothing)
            End With
            With .Columns("APS_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("APS_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With

        'DataGridView dgvSonderPreise
        With dgvSonderPreise
            ' Special and customer prices carry both quality levels, each controlled by the same
            ' keys as the stock grid. A level switched off in settings therefore disappears from
            ' every grid that shows it.
            With .Columns("SP_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("SP_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            ' Special and customer prices share DefPreiseOhneMengeText for rows without an upper
            ' quantity. The discount grid uses DefRabatteOhneMengeText instead, so the two
            ' placeholder texts can differ.
            With .Columns("SP_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            End With
            With .Columns("SP_ME")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' The special price is formatted with the net price decimals, like the customer price
            ' below. Neither of these two grids formats a gross price column.
            With .Columns("SP_ArtikelPreis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            With .Columns("SP_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigVonAktivSP", "S"c, Nothing)
            End With
            With .Columns("SP_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigBisAktivSP", "S"c, Nothing)
            End With
            With .Columns("SP_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("SP_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With

        'DataGridView dgvKundenPreise
        With dgvKundenPreise
            With .Columns("KP_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("KP_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("KP_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            End With
            With .Columns("KP_Me")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With .Columns("KP_KundenPreis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            ' Customer price validity columns use the KP keys. With StrgGueltigVonAktivKP False
            ' and StrgGueltigBisAktivKP True, only the end date shows.
            With .Columns("KP_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigVonAktivKP", "S"c, Nothing)
            End With
            With .Columns("KP_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigBisAktivKP", "S"c, Nothing)
            End With
            With .Columns("KP_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            ' Active flags are centred like the lock flags. As in every grid here, nothing sets
            ' their cell type or format.
            With .Columns("KP_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With

    End Sub

#End Region
End Class
