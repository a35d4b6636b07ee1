' Applies display settings to the booking form's position grid and to its revenue number field,
' drawing on stored settings and on decimal-place values in the current record of bsBuchungenSng.
' The grid routine shows or hides and captions the two quality-ID columns from settings. It
' right-aligns the numeric columns, gives them "N" formats whose digit count comes from the
' record, and left-aligns the text column headers. Both routines pick net or gross price digits by
' BuchungsBasisIdent, so both need a current record. Any exception is swallowed silently.
Option Compare Text

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole body is one Try block, so an exception at any step leaves every later column
    ''' setting unapplied.
    ''' </summary>
    Public Sub subSettingsDGV()
        Try
            'COLUMN-SETTINGS [DataGridView "dgvPositionen"]
            With Me.dgvPositionen
                'Column "Qualitäts-ID1"
                With .Columns("BD_QualID1")
                    ' Visibility and caption of each quality column come from settings keyed per
                    ' column, so the columns can be switched on and renamed without code changes.
                    .Visible = modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                    .HeaderText = modSettings.fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                End With
                'Column "Qualitäts-ID2"
                With .Columns("BD_QualID2")
                    .Visible = modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                    .HeaderText = modSettings.fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                End With
                'Column "Umsatzsteuer %"
                With .Columns("BD_UmsatzsteuerSatz")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Builds a standard numeric format from the record's digit count. For example,
                    ' ADSUStProz = 2 gives "N2", so 19 displays as 19.00 with the current
                    ' culture's separators.
                    .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSUStProz"))
                End With
                'Column "Preis / Basis"
                With .Columns("BD_PreisStd")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' A basis of exactly 1 takes the net price digit count, and any other value
                    ' takes the gross count. For example, ADSPreisNetto = 4 yields "N4", so 1.5
                    ' displays as 1.5000.
                    If bsBuchungenSng.Current("BuchungsBasisIdent") = 1 Then
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisNetto"))
                    Else
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisBrutto"))
                    End If
                End With
                'Column "Preis"
                With .Columns("BD_Preis")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Uses the same net/gross rule as the base-price column, so unit prices and
                    ' base prices show the same precision.
                    If bsBuchungenSng.Current("BuchungsBasisIdent") = 1 Then
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisNetto"))
                    Else
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisBrutto"))
                    End If
                End With
                'Column "Preis Gesamt"
                With .Columns("BD_PreisGesamt")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Totals follow the same rule, so they line up digit for digit with the unit
                    ' price column above them.
                    If bsBuchungenSng.Current("BuchungsBasisIdent") = 1 Then
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisNetto"))
                    Else
                        .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSPreisBrutto"))
                    End If
                End With
                'Column "Menge"
                With .Columns("BD_Menge")
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Quantity precision is independent of the price basis and comes only from
                    ' ADSMenge.
                    .DefaultCellStyle.Format = "N" & CStr(bsBuchungenSng.Current("ADSMenge"))
                End With
                'COLUMN-ALIGNMENT [DataGridView "dgvPositionen"]
                'Column "ArtikelNr."
                With .Columns("BD_ArtikelNummer")
                    ' The text columns get only header alignment here. Their cell alignment is
                    ' left at the grid's defaults.
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "HG-POS."
                With .Columns("BD_HG_POS")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Qualitäts-ID1"
                With .Columns("BD_QualID1")
                    ' This sets header alignment even when the setting above hid the column, so it
                    ' is already in place if the column becomes visible.
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Qualitäts-ID2"
                With .Columns("BD_QualID2")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Lieferant"
                With .Columns("BD_Lieferant")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "ME"
                With .Columns("BD_MeIdent")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Bezeichnung 1"
                With .Columns("BD_Artikelbezeichnung1")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Bezeichnung 2"
                With .Columns("BD_Artikelbezeichnung2")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "A/P"
                With .Columns("BD_Alternativ_Produkt")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
                'Column "Art.Nr.Lieferant"
                With .Columns("BD_ArtikelNrLieferant")
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                End With
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the revenue field's Decimale to the same net/gross digit count used by the grid's price
    ''' columns, so the field and the grid agree on precision.
    ''' </summary>
    Public Sub subSettingsNumFields()
        Try
            If bsBuchungenSng.Current("BuchungsBasisIdent") = 1 Then
                ' CInt converts the record's digit-count value to an integer. For example, 2
                ' becomes 2.
                _03nbUmsatz.Decimale = CInt(bsBuchungenSng.Current("ADSPreisNetto"))
            Else
                _03nbUmsatz.Decimale = CInt(bsBuchungenSng.Current("ADSPreisBrutto"))
            End If
            ' If both controls can take focus, the revenue field is entered and then left, which
            ' raises its focus events, and focus finally rests on cbBuchungsBasis.
            _03nbUmsatz.Focus()
            cbBuchungsBasis.Focus()
        Catch ex As Exception
        End Try
    End Sub

End Class
