' Restores a saved DataGridView state for the data center form and prepares its column search
' controls. For a given group name, the layout routine reads a stored string of column names,
' display positions and widths and applies it to dgvDaten. The last-view routine reads a stored
' record ident and column index, moves bsDaten to that record and makes that cell current. Both
' build their settings keys from the group name, and FENBETO keys also include intFENBETOIdent.
' The search-column routine then lists the visible columns in on-screen order in cbSpaltenname and
' fills htSpaltennamen to map header text back to column names. Option Compare Text makes the
' file's string comparisons case-insensitive, including the Select Case on group names.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region " DEFINITIONEN "

#End Region


#Region " SUBROUTINEN / FUNKTIONEN "

    ''' <summary>
    ''' Reads the saved column layout for strGruppe and applies it to dgvDaten. The stored value is
    ''' a semicolon-separated list of entries of the form name:displayIndex:width. An empty stored
    ''' value or an unknown group leaves the grid exactly as it is, and any exception is reported
    ''' once through fctShowMessageError.
    ''' </summary>
    Public Sub subOverview_SetSpaltenEigenschaften(ByVal strGruppe As String)
        Dim strMyArray As String()
        Dim strTemp As String
        Dim strMyHelpArray As String()
        Dim strMyErrorText As String()

        Dim strKeyForReading As String

        Try

            ' Every branch of the Select either fills strMyArray or exits, and Case Else exits
            ' too, so the loop below never runs on Nothing.
            strMyArray = Nothing

            ' Each case picks the settings key for one group. When that key holds an empty string,
            ' the method returns before touching the grid, so a group without a saved layout keeps
            ' its default column order and widths.
            Select Case strGruppe.ToUpper
                Case "ARTIKEL"
                    If fctReadString("frmDataCenter_Artikel_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Artikel_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "ADRESSEN"
                    If fctReadString("frmDataCenter_Adressen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Adressen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "LIEFERANTEN"
                    If fctReadString("frmDataCenter_Lieferanten_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Lieferanten_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "FENBETO"
                    ' The key contains intFENBETOIdent, so each FENBETO list keeps its own layout;
                    ' intFENBETOIdent must be set before this is called. Example: ident 3 reads
                    ' "frmDataCenter_FENBETO_3_DGV_SI".
                    strKeyForReading = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_DGV_SI"
                    If fctReadString(strKeyForReading).Length > 0 Then
                        strMyArray = fctReadString(strKeyForReading).Split(";")
                    Else
                        Exit Sub
                    End If

                Case "ANSPRECHPARTNER"
                    If fctReadString("frmDataCenter_Ansprechpartner_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Ansprechpartner_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "NOTIZEN"
                    If fctReadString("frmDataCenter_Notizen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Notizen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "ALTERNATIVADRESSEN"
                    If fctReadString("frmDataCenter_AlternativAdressen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_AlternativAdressen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "LAGER"
                    If fctReadString("frmDataCenter_Lager_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Lager_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "WIEDERVORLAGEN"
                    If fctReadString("frmDataCenter_Wiedervorlagen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Wiedervorlagen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "OFFENEPOSTEN"
                    If fctReadString("frmDataCenter_OffenePosten_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_OffenePosten_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "MAHNUNGEN"
                    If fctReadString("frmDataCenter_Mahnungen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Mahnungen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "RECHNUNGEN"
                    If fctReadString("frmDataCenter_Rechnungen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Rechnungen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "GUTSCHRIFTEN"
                    If fctReadString("frmDataCenter_Gutschriften_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Gutschriften_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "ANGEBOTE"
                    If fctReadString("frmDataCenter_Angebote_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Angebote_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "LIEFERSCHEINE"
                    If fctReadString("frmDataCenter_Lieferscheine_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Lieferscheine_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "BESTELLUNGEN"
                    If fctReadString("frmDataCenter_Bestellungen_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_Bestellungen_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                Case "AUFTBEST"
                    If fctReadString("frmDataCenter_AuftBest_DGV_SI").Length > 0 Then
                        strMyArray = fctReadString("frmDataCenter_AuftBest_DGV_SI").Split(";")
                    Else
                        Exit Sub
                    End If

                ' A group name not listed above has no saved layout here and returns without
                ' changes.
                Case Else
                    Exit Sub
            End Select

            ' Example: a stored value "ColA:2:150;ColB:0:80" puts ColA at display position 2 with
            ' width 150 and then ColB at position 0 with width 80. Entries are applied in stored
            ' order, and each DisplayIndex assignment shifts the other columns, so the final order
            ' depends on that sequence.
            For Each strTemp In strMyArray
                ' Field 0 is the column name, field 1 the display index and field 2 the width. An
                ' entry with fewer fields raises an index error, which ends the loop in the Catch,
                ' so later entries are not applied.
                strMyHelpArray = strTemp.Split(":")

                ' A lookup by name returns Nothing for a name the grid does not have, so entries
                ' for columns that no longer exist are skipped.
                If dgvDaten.Columns(strMyHelpArray(0)) IsNot Nothing Then
                    ' The display index text is converted to a number for this comparison. An
                    ' index past the last column (ColumnCount - 1) is skipped, because
                    ' DataGridView rejects a DisplayIndex outside its column range.
                    If strMyHelpArray(1) <= dgvDaten.ColumnCount - 1 Then
                        With dgvDaten.Columns(strMyHelpArray(0))
                            .DisplayIndex = strMyHelpArray(1)
                            ' Width is restored only for columns that are not auto-sized. For
                            ' other AutoSizeMode values, the grid determines the width itself.
                            If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                .Width = strMyHelpArray(2)
                            End If
                        End With
                    End If
                End If
            Next


        Catch ex As Exception
            Dim strMsgTitel As String
            Dim strMsgText As String

            strMsgTitel = "Setzen der Spalten-Eigenschaften"
            strMsgText = "Fehler beim Setzen der Spalten-Eigenschaften"

            ' The error array carries the form name, routine name, error number, error description
            ' and user text, in that order, for fctShowMessageError; the other handlers here use
            ' the same layout.
            strMyErrorText = {Me.Name, "subOverview_SetSpaltenEigenschaften", Err.Number.ToString, Err.Description, strMsgText}

            fctShowMessageError(strMyErrorText, strMsgTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'subOverview_SetSpaltenEigenschaften -- ENDE

    Public Sub subOverview_LastView(ByVal strGruppe As String)
        ' Reselects the record and column the user last had for strGruppe. Each group has a
        ' _LetzteIdent key holding the record's ident and an _AktiveSpalte key holding a column
        ' index. The record is located in bsDaten by the group's ident field, and the current cell
        ' is placed on that row and column, with the column header tinted LightSteelBlue.
        Dim strMyErrorText As String()
        Dim strMsgTitel As String
        Dim strMsgText As String

        Dim intPositionArtikel As Integer
        Dim intPositionAdressen As Integer
        Dim intPositionLieferanten As Integer
        Dim intPositionFENBETO As Integer
        Dim intPositionAnsprechpartner As Integer
        Dim intPositionNotizen As Integer
        Dim intPositionAlternativAdressen As Integer
        Dim intPositionLager As Integer
        Dim intPositionOffenePosten As Integer
        Dim intPositionMahnungen As Integer
        Dim intPositionLieferscheine As Integer
        Dim intPositionBestellungen As Integer
        Dim intPositionAuftBest As Integer
        Dim intPositionAngebote As Integer
        Dim intPositionGutschriften As Integer
        Dim intPositionRechnungen As Integer

        Dim strKeyForReading As String
        Dim strKeyForWriting_Spalte As String

        Try

            ' With the frmDataCenter_LastView setting off, nothing is restored. Groups without a
            ' case below, such as WIEDERVORLAGEN, keep their current position even though they
            ' have a layout case above.
            If subReadBoolean("frmDataCenter_LastView") = True Then
                Select Case strGruppe.ToUpper

                    Case "ARTIKEL"
                        intPositionArtikel = -1
                        ' A stored ident of 0 or less means there is no record to restore.
                        ' Otherwise Find returns the record's index in bsDaten, or -1 when it is
                        ' no longer in the list, and only a found index moves the position.
                        ' Example: stored ident 42 found at index 5 sets Position to 5 and
                        ' CurrentCell to the stored column in row 5.
                        If fctReadInt32("frmDataCenter_Artikel_LetzteIdent") > 0 Then
                            intPositionArtikel = bsDaten.Find("ArtikelIdent", fctReadInt32("frmDataCenter_Artikel_LetzteIdent"))
                            If intPositionArtikel >= 0 Then
                                bsDaten.Position = intPositionArtikel
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Artikel_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                ' The bsDaten index is used directly as the grid row index, so
                                ' this relies on the grid rows being in the same order as bsDaten.
                                ' The stored column value is a collection index, not a display
                                ' position, and an index outside the grid's columns raises an
                                ' error that goes to the Catch.
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Artikel_AktiveSpalte"), intPositionArtikel)
                            End If
                        End If

                    Case "ADRESSEN"
                        intPositionAdressen = -1
                        If fctReadInt32("frmDataCenter_Adressen_LetzteIdent") > 0 Then
                            intPositionAdressen = bsDaten.Find("AdressenIdent", fctReadInt32("frmDataCenter_Adressen_LetzteIdent"))
                            If intPositionAdressen >= 0 Then
                                bsDaten.Position = intPositionAdressen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Adressen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Adressen_AktiveSpalte"), intPositionAdressen)
                            End If
                        End If

                    Case "LIEFERANTEN"
                        intPositionLieferanten = -1
                        If fctReadInt32("frmDataCenter_Lieferanten_LetzteIdent") > 0 Then
                            intPositionLieferanten = bsDaten.Find("LieferantenIdent", fctReadInt32("frmDataCenter_Lieferanten_LetzteIdent"))
                            If intPositionLieferanten >= 0 Then
                                bsDaten.Position = intPositionLieferanten
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Lieferanten_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Lieferanten_AktiveSpalte"), intPositionLieferanten)
                            End If
                        End If

                    Case "FENBETO"
                        ' Same per-ident key scheme as the layout, one stored record and column
                        ' per FENBETO list.
                        strKeyForReading = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_LetzteIdent"
                        strKeyForWriting_Spalte = "frmDataCenter_FENBETO_" & intFENBETOIdent.ToString & "_AktiveSpalte"

                        If IsDBNull(fctReadInt32(strKeyForReading)) Then
                            Exit Sub
                        End If

                        intPositionFENBETO = -1
                        If fctReadInt32(strKeyForReading) > 0 Then
                            ' FENBETO records are searched by FENBETODataIdent, under the keys
                            ' built above from intFENBETOIdent.
                            intPositionFENBETO = bsDaten.Find("FENBETODataIdent", fctReadInt32(strKeyForReading))
                            If intPositionFENBETO >= 0 Then
                                bsDaten.Position = intPositionFENBETO
                                dgvDaten.Columns(fctReadInt32(strKeyForWriting_Spalte)).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32(strKeyForWriting_Spalte), intPositionFENBETO)
                            End If
                        End If

                    Case "ANSPRECHPARTNER"
                        intPositionAnsprechpartner = -1
                        If fctReadInt32("frmDataCenter_Ansprechpartner_LetzteIdent") > 0 Then
                            intPositionAnsprechpartner = bsDaten.Find("AnsprechpartnerIdent", fctReadInt32("frmDataCenter_Ansprechpartner_LetzteIdent"))
                            If intPositionAnsprechpartner >= 0 Then
                                bsDaten.Position = intPositionAnsprechpartner
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Ansprechpartner_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Ansprechpartner_AktiveSpalte"), intPositionAnsprechpartner)
                            End If
                        End If

                    Case "NOTIZEN"
                        intPositionNotizen = -1
                        If fctReadInt32("frmDataCenter_Notizen_LetzteIdent") > 0 Then
                            intPositionNotizen = bsDaten.Find("NotizenIdent", fctReadInt32("frmDataCenter_Notizen_LetzteIdent"))
                            If intPositionNotizen >= 0 Then
                                bsDaten.Position = intPositionNotizen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Notizen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Notizen_AktiveSpalte"), intPositionNotizen)
                            End If
                        End If

                    Case "ALTERNATIVADRESSEN"
                        intPositionAlternativAdressen = -1
                        If fctReadInt32("frmDataCenter_AlternativAdressen_LetzteIdent") > 0 Then
                            intPositionAlternativAdressen = bsDaten.Find("AlternativAdressenIdent", fctReadInt32("frmDataCenter_AlternativAdressen_LetzteIdent"))
                            If intPositionAlternativAdressen >= 0 Then
                                bsDaten.Position = intPositionAlternativAdressen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_AlternativAdressen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_AlternativAdressen_AktiveSpalte"), intPositionAlternativAdressen)
                            End If
                        End If

                    Case "LAGER"
                        intPositionLager = -1
                        If fctReadInt32("frmDataCenter_Lager_LetzteIdent") > 0 Then
                            intPositionLager = bsDaten.Find("LagerIdent", fctReadInt32("frmDataCenter_Lager_LetzteIdent"))
                            If intPositionLager >= 0 Then
                                bsDaten.Position = intPositionLager
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Lager_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Lager_AktiveSpalte"), intPositionLager)
                            End If
                        End If

                    ' This group and the remaining ones all search the BuchungsIdent field, each
                    ' with its own stored ident key and column key.
                    Case "OFFENEPOSTEN"
                        intPositionOffenePosten = -1
                        If fctReadInt32("frmDataCenter_OffenePosten_LetzteIdent") > 0 Then
                            intPositionOffenePosten = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_OffenePosten_LetzteIdent"))
                            If intPositionOffenePosten >= 0 Then
                                bsDaten.Position = intPositionOffenePosten
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_OffenePosten_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_OffenePosten_AktiveSpalte"), intPositionOffenePosten)
                            End If
                        End If

                    Case "MAHNUNGEN"
                        intPositionMahnungen = -1
                        If fctReadInt32("frmDataCenter_Mahnungen_LetzteIdent") > 0 Then
                            intPositionMahnungen = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Mahnungen_LetzteIdent"))
                            If intPositionMahnungen >= 0 Then
                                bsDaten.Position = intPositionMahnungen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Mahnungen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Mahnungen_AktiveSpalte"), intPositionMahnungen)
                            End If
                        End If

                    Case "LIEFERSCHEINE"
                        intPositionLieferscheine = -1
                        If fctReadInt32("frmDataCenter_Lieferscheine_LetzteIdent") > 0 Then
                            intPositionLieferscheine = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Lieferscheine_LetzteIdent"))
                            If intPositionLieferscheine >= 0 Then
                                bsDaten.Position = intPositionLieferscheine
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Lieferscheine_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Lieferscheine_AktiveSpalte"), intPositionLieferscheine)
                            End If
                        End If

                    Case "BESTELLUNGEN"
                        intPositionBestellungen = -1
                        If fctReadInt32("frmDataCenter_Bestellungen_LetzteIdent") > 0 Then
                            intPositionBestellungen = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Bestellungen_LetzteIdent"))
                            If intPositionBestellungen >= 0 Then
                                bsDaten.Position = intPositionBestellungen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Bestellungen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Bestellungen_AktiveSpalte"), intPositionBestellungen)
                            End If
                        End If

                    Case "AUFTBEST"
                        intPositionAuftBest = -1
                        If fctReadInt32("frmDataCenter_AuftBest_LetzteIdent") > 0 Then
                            intPositionAuftBest = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_AuftBest_LetzteIdent"))
                            If intPositionAuftBest >= 0 Then
                                bsDaten.Position = intPositionAuftBest
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_AuftBest_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_AuftBest_AktiveSpalte"), intPositionAuftBest)
                            End If
                        End If

                    Case "ANGEBOTE"
                        intPositionAngebote = -1
                        If fctReadInt32("frmDataCenter_Angebote_LetzteIdent") > 0 Then
                            intPositionAngebote = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Angebote_LetzteIdent"))
                            If intPositionAngebote >= 0 Then
                                bsDaten.Position = intPositionAngebote
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Angebote_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Angebote_AktiveSpalte"), intPositionAngebote)
                            End If
                        End If

                    Case "GUTSCHRIFTEN"
                        intPositionGutschriften = -1
                        If fctReadInt32("frmDataCenter_Gutschriften_LetzteIdent") > 0 Then
                            intPositionGutschriften = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Gutschriften_LetzteIdent"))
                            If intPositionGutschriften >= 0 Then
                                bsDaten.Position = intPositionGutschriften
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Gutschriften_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Gutschriften_AktiveSpalte"), intPositionGutschriften)
                            End If
                        End If

                    Case "RECHNUNGEN"
                        intPositionRechnungen = -1
                        If fctReadInt32("frmDataCenter_Rechnungen_LetzteIdent") > 0 Then
                            intPositionRechnungen = bsDaten.Find("BuchungsIdent", fctReadInt32("frmDataCenter_Rechnungen_LetzteIdent"))
                            If intPositionRechnungen >= 0 Then
                                bsDaten.Position = intPositionRechnungen
                                dgvDaten.Columns(fctReadInt32("frmDataCenter_Rechnungen_AktiveSpalte")).HeaderCell.Style.BackColor = Color.LightSteelBlue
                                dgvDaten.CurrentCell = dgvDaten.Item(fctReadInt32("frmDataCenter_Rechnungen_AktiveSpalte"), intPositionRechnungen)
                            End If
                        End If

                End Select
            End If

        Catch ex As Exception
            ' The raw exception text is shown first and the formatted error dialog after it, so
            ' the user sees two messages for one failure.
            MessageBox.Show(ex.ToString)

            strMsgTitel = "Letzte Position herstellen"
            strMsgText = "Fehler beim Herstellen der letzten Position"

            strMyErrorText = {Me.Name, "subOverview_LastView", Err.Number.ToString, Err.Description, strMsgText}

            fctShowMessageError(strMyErrorText, strMsgTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'subOverview_LastView -- ENDE

    Public Sub subOverviewFENBETO_LastView(ByVal intFENBETO As Integer)
        Dim strMyErrorText As String()
        Dim strMsgTitel As String
        Dim strMsgText As String

        Try

        Catch ex As Exception
            strMsgTitel = "Letzten Zustand herstellen"
            strMsgText = "Fehler beim Herstellen des letzten Zustandes"

            strMyErrorText = {Me.Name, "subOverviewFENBETO_LastView", Err.Number.ToString, Err.Description, strMsgText}

            fctShowMessageError(strMyErrorText, strMsgTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'subOverviewFENBETO_LastView -- ENDE

    Public Sub subOverview_SetSearchColumn()
        ' Rebuilds the search controls from dgvDaten. cbSpaltenname gets a placeholder followed by
        ' the visible column headers in display order, htSpaltennamen maps each header text to its
        ' column name, cbOption gets the fixed match modes, and the search text is cleared. The
        ' array has one slot for each display position from 0 to 100.
        Dim strMyArray(100) As String

        Dim cCol As System.Windows.Forms.DataGridViewColumn
        Dim strTemp As String

        Dim strMyErrorText As String()
        Dim strMsgTitel As String
        Dim strMsgText As String

        Try

            ' Both lists are cleared first, so repeated calls after the grid's columns change
            ' leave no stale headers or mappings behind.
            htSpaltennamen.Clear()

            cbSpaltenname.Items.Clear()

            ' BeginUpdate suspends redrawing while the items are added. EndUpdate sits in the
            ' Finally, so the combo box redraws again even when filling fails part way.
            cbSpaltenname.BeginUpdate()
            Try
            cbSpaltenname.Items.Add(" -- Bitte auswählen -- ")

            For Each cCol In dgvDaten.Columns
                If cCol.Visible = True Then
                    ' Writing at DisplayIndex puts the headers in on-screen order without a
                    ' separate sort. Hidden columns leave their slots Nothing, and a visible
                    ' column with a DisplayIndex above 100 raises an index error that ends in the
                    ' Catch.
                    strMyArray(cCol.DisplayIndex) = cCol.HeaderText.ToString

                    ' The header text is the key, so the text chosen in cbSpaltenname can be
                    ' mapped back to the grid column's name when filtering.
                    htSpaltennamen.Add(cCol.HeaderText, cCol.Name)
                End If
            Next

            For Each strTemp In strMyArray
                ' In Visual Basic, Nothing compares equal to an empty string, so unused slots and
                ' columns with an empty header text are both skipped.
                If strTemp <> "" Then
                    cbSpaltenname.Items.Add(strTemp)
                End If
            Next
            Finally
                cbSpaltenname.EndUpdate()
            End Try

            ' Index 0 is the placeholder, so no column is preselected after a rebuild.
            cbSpaltenname.SelectedIndex = 0

            With cbOption
                .Items.Clear()
                ' With Sorted on, the items are kept in alphabetical order. The placeholder's
                ' leading space sorts it ahead of the options that start with a letter, so
                ' SelectedIndex 0 below still selects the placeholder.
                .Sorted = True
                .BeginUpdate()
                .Items.Add(" -- Bitte auswählen -- ")
                .Items.Add("ist identisch mit")
                .Items.Add("enthält")
                .Items.Add("endet mit")
                .Items.Add("beginnt mit")
                .EndUpdate()
                .SelectedIndex = 0
            End With

            ' The search term is cleared together with both selections, so the filter controls
            ' start from an empty state after every rebuild.
            txbSuchbegriff.Text = ""

        Catch ex As Exception
            strMsgTitel = "Filter Felder erzeugen"
            strMsgText = "Fehler beim Setzen der Filterfelder"

            strMyErrorText = {Me.Name, "subOverview_SetSearchColumn", Err.Number.ToString, Err.Description, strMsgText}

            fctShowMessageError(strMyErrorText, strMsgTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'subOverview_SetSearchColumn -- ENDE

#End Region

End Class
