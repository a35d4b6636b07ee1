' Applies alignment, header captions, visibility, number formats and empty-cell text to named
' columns of three grids: dgvArtikelVarianten, dgvLager and dgvArtikelPreiseStd. Each value not
' fixed in the code comes from fctReadString, subReadBoolean or fctReadByte, always called with a
' key, "S"c and Nothing, so one key drives the same kind of column in every grid that uses it.
' Columns are looked up by name through the Columns indexer, which returns Nothing for an unknown
' name, so every named column must already exist when subSettingsAlleDGV runs, or the first
' property set on it throws. The method only writes grid properties, so calling it again reapplies
' the settings. Text columns are aligned left, numbers right, and flags and dates centred, with
' each header cell matching its cells.
Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    'Settings übernehmen: alle DataGridViews
    Public Sub subSettingsAlleDGV()

        ' Each column gets its cell alignment and its header alignment set separately, because the
        ' header cell has its own style that DefaultCellStyle does not reach.
        With dgvArtikelVarianten
            With .Columns("AV_AdressenKK")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With .Columns("AV_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Caption and visibility use the same StrgLagerQualID1 keys as LAG_QualID1 and
                ' APS_QualID1, so the three grids show or hide this column together once the
                ' method runs again.
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
            End With
            With .Columns("AV_Mwst")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("AV_PreisEKNetto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format string is "N" plus the byte read for the key. A value of 2 gives
                ' "N2", which shows 1234.5 as 1,234.50 under an English culture, and 0 gives "N0",
                ' which shows it rounded to a whole number.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            With .Columns("AV_PreisEKBrutto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Gross prices take their decimal count from DefAnzDezPreisBrutto and net prices
                ' from DefAnzDezPreisNetto, so purchase and sales prices of the same kind always
                ' show the same number of decimals.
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
            ' The minimum stock is numeric, so it is right aligned like the price columns, but no
            ' Format is set, so it keeps the grid's default display.
            With .Columns("AV_MindestBestand")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            ' The favourite and lock flags are centred in both cell and header.
            With .Columns("AV_Favorit")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("AV_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With 'dgvArtikelVarianten

        ' The storage grid has two quality columns and five location columns, and each one has its
        ' own name key and active key, so each level can be renamed or hidden on its own.
        With dgvLager
            With .Columns("LAG_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
            End With
            With .Columns("LAG_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
            End With
            With .Columns("LAG_LID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID1Aktiv", "S"c, Nothing)
                ' NullValue is what a cell displays when its value is Nothing or DBNull. Entries
                ' with no value at this location level therefore show the text from
                ' DefPositionOhneAngabeText instead of an empty cell. This changes only the
                ' display, not the bound value.
                .DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            End With
            With .Columns("LAG_LID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerLID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing)
                ' All five location columns share the DefPositionOhneAngabeText key, so every
                ' empty location level shows the same text.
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

            ' Stock and exception values are right aligned so the digits line up, and with no
            ' Format set they keep the grid's default display.
            With .Columns("LAG_LagerBestand")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("LAG_AusnahmeWert")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns("LAG_AusnahmeAnzahl")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With 'dgvLager

        ' In the standard price grid only the net sales price gets a decimal format. This grid has
        ' no gross price column among the columns styled here.
        With dgvArtikelPreiseStd
            With .Columns("APS_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
            End With
            ' The unit column holds text, so it is left aligned.
            With .Columns("APS_ME")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With .Columns("APS_VKPreisNetto")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' This uses the same key as the net price columns of dgvArtikelVarianten, so a net
                ' price shows the same number of decimals in both grids.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With
            ' The validity dates are centred. No Format is set, so they display in the grid's
            ' default form for their bound type.
            With .Columns("APS_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("APS_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With .Columns("APS_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            ' The lock and active flags are centred like the flag columns in dgvArtikelVarianten.
            With .Columns("APS_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With 'dgvArtikelPreiseStd
    End Sub 'subSettingsAlleDGV
End Class
