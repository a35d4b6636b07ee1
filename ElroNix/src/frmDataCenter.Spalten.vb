' Builds the column layout of the data-center grid dgvDaten for one overview area, picked by the
' string passed to subOverview_SetColumn. Each Case creates bound DataGridView columns and gives
' each one a Name for lookups and a DataPropertyName for binding. It adds them in one AddRange
' whose array fixes the display order, then switches on row autosizing. Several areas afterwards
' look a column up by Name to change its sort mode, so that step depends on the AddRange before
' it. The stock area first reads its header texts and visibility from the LagerStrg table in
' dsDatenPool, and any exception ends in the single Catch at the end, which reports it and
' returns.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form


#Region "grid"

    ''' <summary>
    ''' Adds the overview columns for one area to dgvDaten. The method only appends to
    ''' dgvDaten.Columns and never removes what is already there. The caller has to empty the
    ''' collection before switching areas, otherwise the new set is placed after the columns of the
    ''' previous area.
    ''' </summary>
    Public Sub subOverview_SetColumn(ByVal strGruppe As String)
        ' Setzen der Display und Eigenschaft-Spalten der Gruppe Übersicht

        Try
            ' Case is folded twice here: ToUpper, plus Option Compare Text at the top of the file,
            ' which Select Case honours. So "Artikel", "artikel" and "ARTIKEL" all select the same
            ' branch. A value that matches no Case adds no columns and raises no error. A Nothing
            ' argument fails on ToUpper and goes straight to the Catch block.
            Select Case strGruppe.ToUpper
                ' Twelve columns are added here: ArtikelIdent, SoundexID and DelFlag are hidden
                ' and nine are shown. Each of them is ReadOnly and each is top-aligned, so when a
                ' row grows from wrapped text, every cell of that row still starts at the same
                ' height.
                Case "ARTIKEL" ' Artikel
                    ' Erstellen der Spalten

                    With Me.dgvDaten.Columns

                        ' Hidden columns are still bound. With Visible False the column still
                        ' takes its value from DataPropertyName for every row, so the key can be
                        ' read through Cells("ArtikelIdent") on the current row without being
                        ' shown. The Name given here is the string such lookups must use.
                        Dim ArtikelIdent As New DataGridViewTextBoxColumn
                        ' Name, HeaderText and DataPropertyName are all "ArtikelIdent". The header
                        ' text is never seen while the column is hidden, but it is what appears if
                        ' code later sets Visible to True.
                        With ArtikelIdent
                            ' Binding happens only when the grid receives its data, not here. If
                            ' the bound source then has no field called ArtikelIdent, the column
                            ' stays unbound and its cells stay empty rather than raising an error
                            ' at this point.
                            .DataPropertyName = "ArtikelIdent"
                            .HeaderText = "ArtikelIdent"
                            .Name = "ArtikelIdent"
                            ' ReadOnly on the column blocks editing of its cells even when
                            ' dgvDaten itself allows editing. As each column of this area is
                            ' read-only, the article overview cannot change data through the grid.
                            .ReadOnly = True
                            ' A hidden column can never become the grid's CurrentCell. So the
                            ' Wahlfeld copy entries of the context menus, which copy CurrentCell,
                            ' cannot reach it, and its value is only available through Cells by
                            ' Name on a row.
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' The FENBETO context menu reads Cells("Artikelnummer") from the current
                        ' row, both to copy the article number and to hand it to the article
                        ' dialog. Any area it is used with therefore needs a column of this Name.
                        Dim Artikelnummer As New DataGridViewTextBoxColumn
                        With Artikelnummer
                            .DataPropertyName = "Artikelnummer"
                            ' The header text is display only. Changing it affects nothing that
                            ' looks the column up, because lookups go through Name and binding
                            ' goes through DataPropertyName.
                            .HeaderText = "Artikel Nr."
                            ' MinimumWidth 50 stops the user from dragging the column narrower
                            ' than 50 pixels. Width 213 is only the starting width and holds only
                            ' while no auto-size mode governs the column.
                            .MinimumWidth = 50
                            .Name = "Artikelnummer"
                            .ReadOnly = True
                            ' Artikelnummer and Artikelbezeichnung1 start at 213 pixels and
                            ' Artikelbezeichnung2 at 212, so the three text columns begin 638
                            ' pixels wide together. Serienbezeichnung adds another 213 further to
                            ' the right.
                            .Width = 213
                            ' Wrapping only changes the row height because AutoSizeRowsMode is set
                            ' after AddRange. Top alignment keeps the first line of a wrapped cell
                            ' level with the single-line cells beside it.
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' The two description columns share the same settings except for their
                        ' starting width. Both wrap, so a long description makes the row taller
                        ' under the autosizing set after AddRange rather than widening the column.
                        Dim Artikelbezeichnung1 As New DataGridViewTextBoxColumn
                        With Artikelbezeichnung1
                            .DataPropertyName = "Artikelbezeichnung1"
                            .HeaderText = "Artikel Bezeichnung 1"
                            .MinimumWidth = 50
                            ' The stock area uses the same Name and field for its description
                            ' column. There, however, it has neither a width nor wrapping, so the
                            ' same text is laid out differently in the two areas.
                            .Name = "Artikelbezeichnung1"
                            .ReadOnly = True
                            .Width = 213
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        Dim Artikelbezeichnung2 As New DataGridViewTextBoxColumn
                        With Artikelbezeichnung2
                            .DataPropertyName = "Artikelbezeichnung2"
                            .HeaderText = "Artikel Bezeichnung 2"
                            .MinimumWidth = 50
                            .Name = "Artikelbezeichnung2"
                            .ReadOnly = True
                            .Width = 212
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' Warengruppe gets the same floor of 50 pixels as the number and
                        ' description columns, but a much smaller starting width.
                        Dim Warengruppe As New DataGridViewTextBoxColumn
                        With Warengruppe
                            .DataPropertyName = "Warengruppe"
                            .HeaderText = "Waren Gruppe"
                            .MinimumWidth = 50
                            .Name = "Warengruppe"
                            .ReadOnly = True
                            ' At 70 pixels this is the smallest starting width among the shown
                            ' columns here. The others start at 212 or 213 or keep the default
                            ' column width of 100, which applies to Matchcode, MerkmalText,
                            ' PreisText and Status.
                            .Width = 70
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' No Width is set, so the column starts at the grid's default width.
                        ' Wrapping lets long values grow the row instead of being cut off.
                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "Matchcode"
                            .HeaderText = "Match Code"
                            ' The Name is "Matchcode" here and in the customer, supplier and
                            ' alternative-address areas. The booking, open-items and dunning areas
                            ' use "MatchCode" with a capital C for both Name and bound field, so a
                            ' lookup written for one group uses the other spelling in the other
                            ' group.
                            .Name = "Matchcode"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        Dim Serienbezeichnung As New DataGridViewTextBoxColumn
                        With Serienbezeichnung
                            .DataPropertyName = "Serienbezeichnung"
                            .HeaderText = "Serien Bezeichnung"
                            ' MinimumWidth 30 lets Serienbezeichnung be dragged narrower than the
                            ' number and description columns, whose floor is 50, while it starts
                            ' just as wide at 213 pixels.
                            .MinimumWidth = 30
                            .Name = "Serienbezeichnung"
                            .ReadOnly = True
                            .Width = 213
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        Dim Merkmale As New DataGridViewTextBoxColumn
                        With Merkmale
                            ' The variable is Merkmale, but both Name and DataPropertyName are
                            ' "MerkmalText". Code that reaches this column by name has to use
                            ' "MerkmalText".
                            .DataPropertyName = "MerkmalText"
                            .HeaderText = "Merkmale / Techn. Angaben"
                            .Name = "MerkmalText"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' SoundexID is carried in the article, customer, supplier, contact,
                        ' alternative-address and stock areas, and it is hidden in each of them.
                        ' The notes, follow-up, booking, open-items and dunning layouts have no
                        ' such column.
                        Dim SoundexID As New DataGridViewTextBoxColumn
                        With SoundexID
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' DelFlag is bound and hidden and appears only in the article, customer
                        ' and supplier layouts. This method does nothing with its value; it only
                        ' keeps the value readable per row through Cells("DelFlag").
                        Dim DelFlag As New DataGridViewTextBoxColumn
                        With DelFlag
                            .DataPropertyName = "DelFlag"
                            .HeaderText = "DelFlag"
                            .Name = "DelFlag"
                            .ReadOnly = True
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        ' PreisText is shown as text with wrapping, so several prices in one value
                        ' can span multiple lines of the row.
                        Dim PreisText As New DataGridViewTextBoxColumn
                        With PreisText
                            .DataPropertyName = "PreisText"
                            .HeaderText = "Listen Preise"
                            .Name = "PreisText"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                        End With
                        Dim Status As New DataGridViewTextBoxColumn
                        With Status
                            .DataPropertyName = "Status"
                            ' The one-letter header keeps the column narrow, and the tooltip shows
                            ' the full word when hovering over the header. MinimumWidth 22 is the
                            ' floor when the user drags the column edge.
                            .HeaderText = "S"
                            .Name = "Status"
                            .ReadOnly = True
                            ' Visible True is already the default for a new column, so this line
                            ' changes nothing. The column shows because it is in the AddRange
                            ' array and nothing hides it.
                            .Visible = True
                            .ToolTipText = "Status"
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            ' The cell text is aligned to the top and the header to the middle.
                            ' The cell alignment matches the other top-aligned cells of a row that
                            ' may have grown from wrapping.
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .MinimumWidth = 22
                        End With
                        ' alter and add the new column
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {ArtikelIdent, Artikelnummer, Artikelbezeichnung1, Artikelbezeichnung2, Warengruppe, _
                                                                               Matchcode, Serienbezeichnung, Merkmale, PreisText, SoundexID, Status, DelFlag})
                        ' The AddRange just above fixes the display order. Columns appear in array
                        ' order, not in declaration order, so SoundexID sits between PreisText and
                        ' Status and DelFlag comes last. Row autosizing is what lets the WrapMode
                        ' True cells grow a row to show wrapped text. Only rows currently on
                        ' screen are measured, and the header row is left out. Without it, wrapped
                        ' text is cut at the fixed row height.
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                    End With
                ' Thirteen columns are added: AdressenIdent, SoundexID and DelFlag are hidden and
                ' ten are shown. Unlike the article area, no cell alignment is set except on
                ' Status, so the other cells follow the grid's default cell style.
                Case "ADRESSEN" ' Adressen
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten

                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            ' The key is bound under the same Name as in the notes, contact,
                            ' alternative-address, open-items and dunning areas. So code that
                            ' reads Cells("AdressenIdent") on the current row finds it in all of
                            ' them.
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' Width 50 equals MinimumWidth 50, so the column starts at its smallest
                        ' allowed width and can only be widened.
                        Dim Adressennummer As New DataGridViewTextBoxColumn
                        With Adressennummer
                            .DataPropertyName = "Adressennummer"
                            ' The header reads "Kunden Nr." while Name and field are
                            ' Adressennummer. The open-items and dunning areas use the same header
                            ' and the same Name for their customer number column.
                            .HeaderText = "Kunden Nr."
                            .MinimumWidth = 50
                            .Name = "Adressennummer"
                            .ReadOnly = True
                            .Width = 50
                        End With
                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname / Firma"
                            .MinimumWidth = 100
                            .Name = "Adresse"
                            .ReadOnly = True
                            ' Adresse and Adresse2 each start at 364 pixels and must stay at least
                            ' 100 wide. Long names wrap onto more lines through the row autosizing
                            ' set below, rather than widening the grid.
                            .Width = 364
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With
                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname / Firma 2"
                            .MinimumWidth = 100
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .Width = 364
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With
                        ' No width, floor or wrap mode is set on this column. So Matchcode starts
                        ' at the default width of 100 pixels, may be dragged down to the default
                        ' floor of 5, and takes its wrapping from the grid's own default cell
                        ' style.
                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "Matchcode"
                            .HeaderText = "Match Code"
                            .Name = "Matchcode"
                            .ReadOnly = True
                        End With
                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            ' This area binds the field "Postleitzahl". The booking areas further
                            ' down bind "Plz", so each DataPropertyName has to match the field
                            ' name of its own data source.
                            .DataPropertyName = "Postleitzahl"
                            .HeaderText = "Plz"
                            .MinimumWidth = 30
                            .Name = "Postleitzahl"
                            .ReadOnly = True
                            ' Plz, Ort, Strasse and Telefon start at 123, 122, 121 and 123 pixels,
                            ' 489 together. That sits next to the 728 pixels of the two 364-pixel
                            ' name columns.
                            .Width = 123
                        End With
                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            ' Ort keeps a floor of 100 pixels like the two name columns. Plz may
                            ' shrink to 30, and Strasse and Telefon, which set no floor, down to
                            ' the default of 5.
                            .MinimumWidth = 100
                            .Name = "Ort"
                            .ReadOnly = True
                            .Width = 122
                        End With
                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                            .Width = 121
                        End With
                        Dim Telefon1 As New DataGridViewTextBoxColumn
                        With Telefon1
                            ' The variable is Telefon1, but Name and DataPropertyName are both
                            ' "Telefon", and these are what lookups and binding use. The contact
                            ' area binds a field of the same name.
                            .DataPropertyName = "Telefon"
                            .HeaderText = "Telefon"
                            .Name = "Telefon"
                            .ReadOnly = True
                            .Width = 123
                        End With
                        Dim Fax As New DataGridViewTextBoxColumn
                        With Fax
                            .DataPropertyName = "Fax"
                            .HeaderText = "Fax"
                            .Name = "Fax"
                            .ReadOnly = True
                            ' 5 pixels equals the default MinimumWidth, the smallest value Width
                            ' accepts for this column. A smaller number would raise
                            ' ArgumentOutOfRangeException here and send the method to the Catch
                            ' block before the AddRange of this area has run.
                            .Width = 5
                        End With
                        Dim SoundexID As New DataGridViewTextBoxColumn
                        With SoundexID
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' Configured exactly like the article Status column: a one-letter header
                        ' with tooltip, top-centred cells, a middle-centred header and a floor of
                        ' 22. The narrow status column therefore looks the same in all three
                        ' master-data areas.
                        Dim Status As New DataGridViewTextBoxColumn
                        With Status
                            .DataPropertyName = "Status"
                            .HeaderText = "S"
                            .Name = "Status"
                            .ReadOnly = True
                            .Visible = True
                            .ToolTipText = "Status"
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .MinimumWidth = 22
                        End With
                        Dim DelFlag As New DataGridViewTextBoxColumn
                        With DelFlag
                            .DataPropertyName = "DelFlag"
                            .HeaderText = "DelFlag"
                            .Name = "DelFlag"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' alter and add the new column

                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {AdressenIdent, Adressennummer, Adresse, Adresse2, Matchcode, _
                                                                               PLZ, Ort, Strasse, Telefon1, Fax, SoundexID, Status, DelFlag})
                        ' The array sets the display order: Matchcode follows Adresse2, and the
                        ' visible Status column sits between the hidden SoundexID and DelFlag. Row
                        ' autosizing is needed for the wrapped name columns.
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders


                    End With
                ' Same layout as the customer overview, keyed by LieferantenIdent instead of
                ' AdressenIdent, with an extra AdressenKurzkennung column after the number. The
                ' number column header reads "Lieferanten Nr." instead of "Kunden Nr.".
                Case "LIEFERANTEN" ' Lieferanten
                    ' Fourteen columns are added: LieferantenIdent, SoundexID and DelFlag are
                    ' hidden. Widths and floors repeat the customer layout column for column, with
                    ' the short-code column added, but each area sets them separately, so a change
                    ' in one does not carry over to the other.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten

                        Dim LieferantenIdent As New DataGridViewTextBoxColumn
                        With LieferantenIdent
                            ' The Name "LieferantenIdent" is shared with the notes, contact,
                            ' alternative-address and stock areas, so Cells("LieferantenIdent")
                            ' finds the supplier key in each of them.
                            .DataPropertyName = "LieferantenIdent"
                            .HeaderText = "LieferantenIdent"
                            .Name = "LieferantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' Name and DataPropertyName here are "LieferantenNummer" with a capital N.
                        ' Lookups by Name in this area must use that spelling.
                        Dim Lieferantennummer As New DataGridViewTextBoxColumn
                        With Lieferantennummer
                            .DataPropertyName = "LieferantenNummer"
                            .HeaderText = "Lieferanten Nr."
                            .MinimumWidth = 50
                            .Name = "LieferantenNummer"
                            .ReadOnly = True
                            .Width = 50
                        End With
                        ' Starts at its minimum width of 50 and can only be widened.
                        Dim AdressenKurzkennung As New DataGridViewTextBoxColumn
                        With AdressenKurzkennung
                            .DataPropertyName = "AdressenKurzkennung"
                            .HeaderText = "Kurz Kennung"
                            .MinimumWidth = 50
                            ' The Name "AdressenKurzKennung" differs in case from the
                            ' DataPropertyName "AdressenKurzkennung". Lookups by Name use the
                            ' first spelling and the binding uses the second.
                            .Name = "AdressenKurzKennung"
                            .ReadOnly = True
                            .Width = 50
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname / Firma"
                            .MinimumWidth = 100
                            .Name = "Adresse"
                            .ReadOnly = True
                            .Width = 364
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With
                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname / Firma 2"
                            .MinimumWidth = 100
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .Width = 364
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "Matchcode"
                            .HeaderText = "Match Code"
                            .Name = "Matchcode"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            ' The supplier rows bind "Postleitzahl" just like the customer rows,
                            ' not the "Plz" field of the booking areas.
                            .DataPropertyName = "Postleitzahl"
                            .HeaderText = "Plz"
                            .MinimumWidth = 30
                            .Name = "Postleitzahl"
                            .ReadOnly = True
                            .Width = 123
                        End With
                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .MinimumWidth = 100
                            .Name = "Ort"
                            .ReadOnly = True
                            .Width = 122
                        End With
                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                            .Width = 121
                        End With
                        Dim Telefon1 As New DataGridViewTextBoxColumn
                        With Telefon1
                            .DataPropertyName = "Telefon"
                            .HeaderText = "Telefon"
                            .Name = "Telefon"
                            .ReadOnly = True
                            .Width = 123
                        End With
                        Dim Fax As New DataGridViewTextBoxColumn
                        With Fax
                            .DataPropertyName = "Fax"
                            .HeaderText = "Fax"
                            .Name = "Fax"
                            .ReadOnly = True
                            ' The same 5-pixel starting width as in the customer area, again equal
                            ' to the default floor, so it cannot be set any lower without raising
                            ' an exception.
                            .Width = 5
                        End With

                        Dim SoundexID As New DataGridViewTextBoxColumn
                        With SoundexID
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim Status As New DataGridViewTextBoxColumn
                        With Status
                            .DataPropertyName = "Status"
                            .HeaderText = "S"
                            .Name = "Status"
                            .ReadOnly = True
                            .Visible = True
                            .ToolTipText = "Status"
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .MinimumWidth = 22
                        End With
                        Dim DelFlag As New DataGridViewTextBoxColumn
                        With DelFlag
                            .DataPropertyName = "DelFlag"
                            .HeaderText = "DelFlag"
                            .Name = "DelFlag"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' alter and add the new column

                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {LieferantenIdent, Lieferantennummer, AdressenKurzkennung, Adresse, Adresse2, _
                                                                               Matchcode, PLZ, Ort, Strasse, Telefon1, Fax, SoundexID, Status, DelFlag})
                        ' The array puts AdressenKurzkennung right after the supplier number. The
                        ' hidden SoundexID and DelFlag again surround the visible Status column.
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                    End With
                ' Notes carry three hidden keys side by side, AdressenIdent, ArtikelIdent and
                ' LieferantenIdent, plus the three visible numbers. One row type can therefore
                ' show a note for a customer, an article or a supplier. Which of the fields hold a
                ' value depends on the data.
                Case "NOTIZEN" ' Notizen
                    ' Eleven columns are added: four hidden keys and seven shown. No widths are
                    ' set in this area, so every shown column starts at the default 100 pixels and
                    ' can shrink to the default floor of 5.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten

                        Dim NotizenIdent As New DataGridViewTextBoxColumn
                        With NotizenIdent
                            ' NotizenIdent is the row key of a note. It is first in the array and
                            ' hidden like the three owner keys that follow it.
                            .DataPropertyName = "NotizenIdent"
                            .HeaderText = "NotizenIdent"
                            .Name = "NotizenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim ArtikelIdent As New DataGridViewTextBoxColumn
                        With ArtikelIdent
                            .DataPropertyName = "ArtikelIdent"
                            .HeaderText = "ArtikelIdent"
                            .Name = "ArtikelIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim LieferantenIdent As New DataGridViewTextBoxColumn
                        With LieferantenIdent
                            .DataPropertyName = "LieferantenIdent"
                            .HeaderText = "LieferantenIdent"
                            .Name = "LieferantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' The DataPropertyName is "AdressenNummer" with a capital N, but the Name
                        ' is "Adressennummer". Lookups by Name must use the Name, and the binding
                        ' uses the property spelling.
                        Dim Adressennummer As New DataGridViewTextBoxColumn
                        With Adressennummer
                            .DataPropertyName = "AdressenNummer"
                            .HeaderText = "Kunden Nr."
                            .Name = "Adressennummer"
                            .ReadOnly = True
                        End With
                        Dim Artikelnummer As New DataGridViewTextBoxColumn
                        With Artikelnummer
                            ' This column binds "ArtikelNummer" with a capital N but is named
                            ' "Artikelnummer". That is the same Name the article overview gives
                            ' its number column, so code that looks it up by that Name works in
                            ' both areas.
                            .DataPropertyName = "ArtikelNummer"
                            .HeaderText = "Artikel Nr."
                            .Name = "Artikelnummer"
                            .ReadOnly = True
                        End With
                        Dim Lieferantennummer As New DataGridViewTextBoxColumn
                        With Lieferantennummer
                            .DataPropertyName = "LieferantenNummer"
                            .HeaderText = "Lieferanten Nr."
                            ' Named "Lieferantennummer" with a small n, while the supplier
                            ' overview names its number column "LieferantenNummer". The bound
                            ' field is "LieferantenNummer" in both areas.
                            .Name = "Lieferantennummer"
                            .ReadOnly = True
                        End With

                        ' The short header keeps the group column narrow, and the tooltip carries
                        ' the full wording. Both header and cells are centred because the values
                        ' are short.
                        Dim GRP As New DataGridViewTextBoxColumn
                        With GRP
                            ' The variable is GRP, but the Name is "Gruppe". That Name is the
                            ' string the SortMode line after AddRange looks up, so the two must
                            ' stay in step.
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "NG"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Notizen-Gruppe"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim KurzNotiz As New DataGridViewTextBoxColumn
                        With KurzNotiz
                            ' KurzNotiz is the only column of this area that sets WrapMode True. A
                            ' long short note is therefore what typically grows a row here under
                            ' the autosizing set after AddRange.
                            .DataPropertyName = "KurzNotiz"
                            .HeaderText = "Kurz-Notiz"
                            .Name = "KurzNotiz"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With
                        ' The Name "DatenAnlageAM" ends in capitals while the bound field is
                        ' "DatenAnlageAm". No Format is set, so the date shows in the default form
                        ' of the bound value's type under the current culture.
                        Dim DatenAnlageAm As New DataGridViewTextBoxColumn
                        With DatenAnlageAm
                            .DataPropertyName = "DatenAnlageAm"
                            .HeaderText = "Erstellt am"
                            .Name = "DatenAnlageAM"
                            .ReadOnly = True
                            ' Creation and change dates are centred both vertically and
                            ' horizontally in this area, while most cells in the other areas are
                            ' top-aligned.
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With
                        ' Unlike DatenAnlageAM just above, this column's Name and DataPropertyName
                        ' are spelled the same, "DatenAnpassungAm".
                        Dim DatenAnpassungAm As New DataGridViewTextBoxColumn
                        With DatenAnpassungAm
                            .DataPropertyName = "DatenAnpassungAm"
                            .HeaderText = "Änderung am"
                            .Name = "DatenAnpassungAm"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With
                        ' The hidden key columns come first and the visible numbers follow. The
                        ' display order is this array's order, with the two date columns last.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {NotizenIdent, AdressenIdent, ArtikelIdent, LieferantenIdent, _
                                                                               Adressennummer, Artikelnummer, Lieferantennummer, GRP, KurzNotiz, _
                                                                               DatenAnlageAm, DatenAnpassungAm})

                        ' This line is set in every Case of the method. The mode belongs to the
                        ' grid, not to a column, so it stays in force when later columns are
                        ' added, until some other code changes it.
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Text box columns sort on a header click by default, and this switches
                        ' that off for Gruppe. It must stay after AddRange, because the lookup by
                        ' Name only succeeds once the column is in the collection. If the Name
                        ' "Gruppe" above is changed, this line fails into the Catch block, and the
                        ' note columns remain in the grid without the change.
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable

                    End With

                ' One "Nummer" column shows either a customer or a supplier number. The hidden
                ' AdressenIdent and LieferantenIdent keys sit next to it. This area has no DelFlag
                ' or Status column.
                Case "ANSPRECHPARTNER"
                    ' Fourteen columns are added: AnsprechpartnerIdent, AdressenIdent,
                    ' LieferantenIdent and SoundexID are hidden and ten are shown. No widths are
                    ' set, so each shown column starts at 100 pixels.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten
                        Dim APIdent As New DataGridViewTextBoxColumn
                        With APIdent
                            ' The variable is APIdent and the header reads "APIdent", but Name and
                            ' bound field are "AnsprechpartnerIdent". Lookups by Name must use the
                            ' long form.
                            .DataPropertyName = "AnsprechpartnerIdent"
                            .HeaderText = "APIdent"
                            .Name = "AnsprechpartnerIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim LieferantenIdent As New DataGridViewTextBoxColumn
                        With LieferantenIdent
                            .DataPropertyName = "LieferantenIdent"
                            .HeaderText = "LieferantenIdent"
                            .Name = "LieferantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' The variable is Adressennummer, but Name and DataPropertyName are
                        ' "Nummer". Code that reaches this column by name must use "Nummer".
                        Dim Adressennummer As New DataGridViewTextBoxColumn
                        With Adressennummer
                            .DataPropertyName = "Nummer"
                            .HeaderText = "Kunden- / Lieferanten-Nr."
                            .Name = "Nummer"
                            .ReadOnly = True
                        End With
                        ' The short header and tooltip keep the group column narrow. This column's
                        ' Name "Gruppe" is what the SortMode line after AddRange looks up.
                        Dim AGrp As New DataGridViewTextBoxColumn
                        With AGrp
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AG"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adress-Gruppe"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With
                        Dim Titel As New DataGridViewTextBoxColumn
                        With Titel
                            .DataPropertyName = "Titel"
                            .HeaderText = "Titel"
                            .Name = "Titel"
                            .ReadOnly = True
                            .Visible = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Nachname As New DataGridViewTextBoxColumn
                        With Nachname
                            ' Titel, Nachname and Vorname each wrap. A long name part grows the
                            ' row under the autosizing set below instead of widening the column.
                            .DataPropertyName = "Nachname"
                            .HeaderText = "Nachname"
                            .Name = "Nachname"
                            .Visible = True
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Vorname As New DataGridViewTextBoxColumn
                        With Vorname
                            .DataPropertyName = "Vorname"
                            .HeaderText = "Vorname"
                            .Name = "Vorname"
                            .ReadOnly = True
                            .Visible = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Telefon As New DataGridViewTextBoxColumn
                        With Telefon
                            .DataPropertyName = "Telefon"
                            .HeaderText = "Telefon"
                            .Name = "Telefon"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim Handy As New DataGridViewTextBoxColumn
                        With Handy
                            ' The variable is Handy, but Name and bound field are "MobilTelefon".
                            ' Only the header "Handy Nr." uses the short word.
                            .DataPropertyName = "MobilTelefon"
                            .HeaderText = "Handy Nr."
                            .Name = "MobilTelefon"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim AnsprechpartnerFAX As New DataGridViewTextBoxColumn
                        With AnsprechpartnerFAX
                            ' This area binds and names the column "FAX" in capitals, while the
                            ' customer and supplier areas bind and name "Fax".
                            .DataPropertyName = "FAX"
                            .HeaderText = "FAX"
                            .Name = "FAX"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim eMail_Adresse As New DataGridViewTextBoxColumn
                        With eMail_Adresse
                            ' Name and field are "eMailAdresse", without the underscore of the
                            ' variable. The column wraps, so a long address grows the row rather
                            ' than the column.
                            .DataPropertyName = "eMailAdresse"
                            .HeaderText = "eMail Adresse"
                            .Name = "eMailAdresse"
                            .ReadOnly = True

                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        ' No Format is set, so a birthday shows in the default form of the bound
                        ' value's type under the current culture.
                        Dim Geburtstag As New DataGridViewTextBoxColumn
                        With Geburtstag
                            .DataPropertyName = "Geburtstag"
                            .HeaderText = "Geburtstag"
                            .Name = "Geburtstag"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        ' The variable is Soundex, but the Name is "SoundexID", the same Name the
                        ' other areas use for this column.
                        Dim Soundex As New DataGridViewTextBoxColumn
                        With Soundex
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' The display order follows this array: keys first, then number, group,
                        ' name parts, contact data and birthday, with the hidden SoundexID last.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {APIdent, AdressenIdent, LieferantenIdent, Adressennummer, AGrp, Titel, Nachname, Vorname, Telefon, Handy, _
                                                                                AnsprechpartnerFAX, eMail_Adresse, Geburtstag, Soundex})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as in the notes area: the lookup needs the column already
                        ' added and its Name still "Gruppe". A failure here leaves all contact
                        ' columns in place and only the sort setting missing.
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Alternative addresses keep both AdressenIdent and LieferantenIdent hidden, so
                ' one row layout serves both customer and supplier addresses. Nummer shows
                ' whichever number the data supplies.
                Case "ALTERNATIVADRESSEN"
                    ' Fifteen columns are added: AlternativAdressenIdent, AdressenIdent,
                    ' LieferantenIdent, AdressartIdent and SoundexID are hidden and ten are shown.
                    ' No widths or floors are set, so each shown column starts at 100 pixels and
                    ' can be dragged down to the default floor of 5.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten
                        Dim AlternativAdressenIdent As New DataGridViewTextBoxColumn
                        With AlternativAdressenIdent
                            ' AlternativAdressenIdent is the row key of an alternative address. It
                            ' is kept first in the array and hidden.
                            .DataPropertyName = "AlternativAdressenIdent"
                            .HeaderText = "AlternativAdressenIdent"
                            .Name = "AlternativAdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim LieferantenIdent As New DataGridViewTextBoxColumn
                        With LieferantenIdent
                            .DataPropertyName = "LieferantenIdent"
                            .HeaderText = "LieferantenIdent"
                            .Name = "LieferantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' The Name "Nummer" is shared with the contact area, so code reading
                        ' Cells("Nummer") on the current row serves both layouts.
                        Dim Nummer As New DataGridViewTextBoxColumn
                        With Nummer
                            .DataPropertyName = "Nummer"
                            .HeaderText = "Kunden- / Lieferanten-Nr."
                            .Name = "Nummer"
                            .ReadOnly = True
                        End With
                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            ' Headed "AG" with the tooltip "Adress-Gruppe", exactly as in the
                            ' contact area. The booking areas head their group column "AB" with a
                            ' different tooltip, although all of them bind "Gruppe".
                            .HeaderText = "AG"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adress-Gruppe"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With
                        Dim LfdNummer As New DataGridViewTextBoxColumn
                        With LfdNummer
                            ' LfdNummer is bound and shown under "Lfd. Nr.". No format or
                            ' alignment is set, so the value is displayed with the grid's default
                            ' formatting for its type.
                            .DataPropertyName = "LfdNummer"
                            .HeaderText = "Lfd. Nr."
                            .Name = "LfdNummer"
                            .ReadOnly = True
                        End With
                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname / Firma"
                            ' In this area the name columns wrap but have no width or floor. The
                            ' customer overview, by contrast, starts them at 364 pixels with a
                            ' 100-pixel floor.
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname / Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim Postleitzahl As New DataGridViewTextBoxColumn
                        With Postleitzahl
                            ' Like the customer and supplier areas, this layout binds
                            ' "Postleitzahl", not the "Plz" field of the booking areas.
                            .DataPropertyName = "Postleitzahl"
                            .HeaderText = "Plz"
                            .Name = "Postleitzahl"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        ' AdressartIdent is kept bound but hidden, while Adressart next to it
                        ' shows the text. Code that needs the key reads it from this column by its
                        ' Name.
                        Dim AdressartIdent As New DataGridViewTextBoxColumn
                        With AdressartIdent
                            .DataPropertyName = "AdressartIdent"
                            .HeaderText = "AdressartIdent"
                            .Name = "AdressartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Adressart As New DataGridViewTextBoxColumn
                        With Adressart
                            .DataPropertyName = "Adressart"
                            .HeaderText = "Adressen Art"
                            .Name = "Adressart"
                            .ReadOnly = True
                        End With

                        Dim ProjektNr As New DataGridViewTextBoxColumn
                        With ProjektNr
                            .DataPropertyName = "ProjektNr"
                            .HeaderText = "Projekt Nr."
                            .Name = "ProjektNr"
                            .ReadOnly = True
                        End With


                        Dim SoundexID As New DataGridViewTextBoxColumn
                        With SoundexID
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' The display order follows this array. AdressartIdent sits hidden right
                        ' before Adressart, and SoundexID comes last.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {AlternativAdressenIdent, AdressenIdent, LieferantenIdent, Nummer, Gruppe, LfdNummer, Adresse, Adresse2, Strasse, Postleitzahl, Ort, AdressartIdent, _
                                                   Adressart, ProjektNr, SoundexID})
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Runs after AddRange so the "Gruppe" column can be found by Name.
                        ' Renaming that column above would make this line fail into the Catch
                        ' block after the columns were already added.
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With


                ' Nineteen columns are added here. Five keys are fixed as hidden, seven columns
                ' take their header and visibility from LagerStrg, and seven are fixed as shown.
                ' Sperre is the only check box column in the whole method that is shown.
                Case "LAGER" ' Lager
                    ' The header texts and visibility of QualID1, QualID2 and LID1 to LID5 come
                    ' from the table LagerStrg, not from constants. A String initialised with
                    ' Nothing stays Nothing and a Boolean initialised with Nothing is False. So
                    ' when LagerStrg has no rows, those seven columns are added hidden and with no
                    ' header text.
                    Dim strLID1Name As String = Nothing
                    Dim strLID2Name As String = Nothing
                    Dim strLID3Name As String = Nothing
                    Dim strLID4Name As String = Nothing
                    Dim strLID5Name As String = Nothing
                    Dim boolLID1Aktiv As Boolean = Nothing
                    Dim boolLID2Aktiv As Boolean = Nothing
                    Dim boolLID3Aktiv As Boolean = Nothing
                    Dim boolLID4Aktiv As Boolean = Nothing
                    Dim boolLID5Aktiv As Boolean = Nothing
                    ' The two quality columns use the StrgLagerQual fields and the five level
                    ' columns use the LID fields. Each name and its flag are read together from
                    ' the same row.
                    Dim strStrgLagerQualID1Name As String = Nothing
                    Dim strStrgLagerQualID2Name As String = Nothing
                    Dim boolStrgLagerQualID1Aktiv As Boolean = Nothing
                    Dim boolStrgLagerQualID2Aktiv As Boolean = Nothing

                    ' The view is built over dsDatenPool.Tables("LagerStrg") with no filter or
                    ' sort, so rows are read in table order. That order decides which row is the
                    ' last one in the loop below.
                    Dim tmvLagerStrg As New DataView(dsDatenPool.Tables("LagerStrg"))

                    ' Every row overwrites all fourteen values, so only the last row of LagerStrg
                    ' decides the headers and visibility below. If the table holds several rows,
                    ' the earlier ones have no effect.
                    For Each rowV As DataRowView In tmvLagerStrg
                        ' CStr and CBool throw InvalidCastException on DBNull. A NULL in any of
                        ' these fourteen fields therefore ends in the Catch block before any stock
                        ' column is created, and the stock grid stays without columns.
                        strLID1Name = CStr(rowV.Item("LID1Name"))
                        strLID2Name = CStr(rowV.Item("LID2Name"))
                        strLID3Name = CStr(rowV.Item("LID3Name"))
                        strLID4Name = CStr(rowV.Item("LID4Name"))
                        strLID5Name = CStr(rowV.Item("LID5Name"))

                        ' Example with two LagerStrg rows in view order. The first has LID1Aktiv
                        ' True and LID1Name "A", the second LID1Aktiv False and LID1Name "B".
                        ' After the loop boolLID1Aktiv is False and strLID1Name is "B", so LID1 is
                        ' added hidden, headed "B".
                        boolLID1Aktiv = CBool(rowV.Item("LID1Aktiv"))
                        boolLID2Aktiv = CBool(rowV.Item("LID2Aktiv"))
                        boolLID3Aktiv = CBool(rowV.Item("LID3Aktiv"))
                        boolLID4Aktiv = CBool(rowV.Item("LID4Aktiv"))
                        boolLID5Aktiv = CBool(rowV.Item("LID5Aktiv"))
                        ' A field name missing from the table makes the DataRowView indexer throw
                        ' as well. That has the same result as a DBNull: the Catch block runs and
                        ' none of the stock columns are added.
                        strStrgLagerQualID1Name = CStr(rowV.Item("StrgLagerQualID1Name"))
                        strStrgLagerQualID2Name = CStr(rowV.Item("StrgLagerQualID2Name"))
                        boolStrgLagerQualID1Aktiv = CBool(rowV.Item("StrgLagerQualID1Aktiv"))
                        boolStrgLagerQualID2Aktiv = CBool(rowV.Item("StrgLagerQualID2Aktiv"))
                    Next

                    ' The columns are built only after the loop has finished. So the header texts
                    ' and flags are final by the time QualID1 to LID5 read them.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten
                        Dim LagerIdent As New DataGridViewTextBoxColumn
                        With LagerIdent
                            ' LagerIdent is the row key of a stock entry. It comes first in the
                            ' array and is hidden, next to ArtikelvariantenIdent and ArtikelIdent.
                            .DataPropertyName = "LagerIdent"
                            .HeaderText = "LagerIdent"
                            .Name = "LagerIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim ArtikelvariantenIdent As New DataGridViewTextBoxColumn
                        With ArtikelvariantenIdent
                            .DataPropertyName = "ArtikelvariantenIdent"
                            .HeaderText = "ArtikelvariantenIdent"
                            .Name = "ArtikelvariantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim ArtikelIdent As New DataGridViewTextBoxColumn
                        With ArtikelIdent
                            ' This is the same Name and field as in the article and notes areas,
                            ' so Cells("ArtikelIdent") reads the article key in all three.
                            .DataPropertyName = "ArtikelIdent"
                            .HeaderText = "ArtikelIdent"
                            .Name = "ArtikelIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim Artikelnummer As New DataGridViewTextBoxColumn
                        With Artikelnummer
                            ' Here the Name is "ArtikelNummer" with a capital N, while the article
                            ' overview names its column "Artikelnummer". Code shared between the
                            ' two areas must allow for both spellings.
                            .DataPropertyName = "ArtikelNummer"
                            .HeaderText = "Artikel Nr."
                            .Name = "ArtikelNummer"
                            .ReadOnly = True
                        End With
                        Dim Artikelbezeichnung1 As New DataGridViewTextBoxColumn
                        With Artikelbezeichnung1
                            .DataPropertyName = "Artikelbezeichnung1"
                            .HeaderText = "Artikel Bezeichnung 1"
                            .Name = "Artikelbezeichnung1"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim Artikelbezeichnung2 As New DataGridViewTextBoxColumn
                        With Artikelbezeichnung2
                            .DataPropertyName = "Artikelbezeichnung2"
                            .HeaderText = "Artikel Bezeichnung 2"
                            .Name = "Artikelbezeichnung2"
                            .ReadOnly = True
                        End With
                        ' The header comes from StrgLagerQualID1Name and visibility from
                        ' StrgLagerQualID1Aktiv, both read in the loop above. If the last
                        ' LagerStrg row holds False, the column is still bound but hidden.
                        Dim QualID1 As New DataGridViewTextBoxColumn
                        With QualID1
                            .DataPropertyName = "QualID1"
                            .HeaderText = strStrgLagerQualID1Name
                            .Name = "QualID1"
                            .ReadOnly = True
                            .Visible = boolStrgLagerQualID1Aktiv
                        End With
                        ' Same rule as QualID1, driven by StrgLagerQualID2Name and
                        ' StrgLagerQualID2Aktiv.
                        Dim QualID2 As New DataGridViewTextBoxColumn
                        With QualID2
                            .DataPropertyName = "QualID2"
                            .HeaderText = strStrgLagerQualID2Name
                            .Name = "QualID2"
                            .ReadOnly = True
                            .Visible = boolStrgLagerQualID2Aktiv
                        End With
                        ' LID1 to LID5 take their header and visibility from LID1Name to LID5Name
                        ' and LID1Aktiv to LID5Aktiv of the last LagerStrg row. An inactive level
                        ' stays bound but hidden.
                        Dim LID1 As New DataGridViewTextBoxColumn
                        With LID1
                            .DataPropertyName = "LID1"
                            .HeaderText = strLID1Name
                            .Name = "LID1"
                            .ReadOnly = True
                            .Visible = boolLID1Aktiv
                        End With
                        Dim LID2 As New DataGridViewTextBoxColumn
                        With LID2
                            .DataPropertyName = "LID2"
                            .HeaderText = strLID2Name
                            .Name = "LID2"
                            .ReadOnly = True
                            .Visible = boolLID2Aktiv
                        End With
                        Dim LID3 As New DataGridViewTextBoxColumn
                        With LID3
                            .DataPropertyName = "LID3"
                            .HeaderText = strLID3Name
                            .Name = "LID3"
                            .ReadOnly = True
                            .Visible = boolLID3Aktiv
                        End With
                        Dim LID4 As New DataGridViewTextBoxColumn
                        With LID4
                            .DataPropertyName = "LID4"
                            .HeaderText = strLID4Name
                            .Name = "LID4"
                            .ReadOnly = True
                            .Visible = boolLID4Aktiv
                        End With
                        Dim LID5 As New DataGridViewTextBoxColumn
                        With LID5
                            .DataPropertyName = "LID5"
                            .HeaderText = strLID5Name
                            .Name = "LID5"
                            .ReadOnly = True
                            .Visible = boolLID5Aktiv
                        End With
                        Dim LagerBestand As New DataGridViewTextBoxColumn
                        With LagerBestand
                            .DataPropertyName = "LagerBestand"
                            .HeaderText = "Lager Bestand"
                            .Name = "LagerBestand"
                            .ReadOnly = True
                            ' Amounts are right-aligned so the decimal places line up down the
                            ' column.
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            ' The header is right-aligned too, so the heading sits above the
                            ' right-aligned digits rather than at the left edge of the column.
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' N3 shows three decimals with group separators in the current
                            ' culture. For example, 1234.5 shows as "1.234,500" under German
                            ' settings and "1,234.500" under English settings. The format applies
                            ' only when the bound value is numeric; a string value is shown
                            ' unchanged.
                            .DefaultCellStyle.Format = "N3"
                        End With
                        Dim ME_ As New DataGridViewTextBoxColumn
                        With ME_
                            ' The variable is ME_ because Me is a reserved word in VB, and VB
                            ' identifiers ignore case. Name and bound field are still "ME".
                            .DataPropertyName = "ME"
                            .HeaderText = "ME"
                            .Name = "ME"
                            .ReadOnly = True
                        End With

                        ' A check box column needs a bound value that converts to a check state,
                        ' such as a Boolean. Its SortMode is changed after AddRange.
                        Dim Sperre As New DataGridViewCheckBoxColumn
                        With Sperre
                            .DataPropertyName = "Sperre"
                            .HeaderText = "Sperre"
                            .Name = "Sperre"
                            ' ReadOnly True means a click on the check box does not toggle it, so
                            ' the Sperre value cannot be changed by clicking in this grid.
                            .ReadOnly = True
                            .Visible = True
                        End With
                        ' This column is bound to "AdressenKurzKennung". The supplier overview
                        ' binds "AdressenKurzkennung" with a lower-case k.
                        Dim AdressenKurzKennung As New DataGridViewTextBoxColumn
                        With AdressenKurzKennung
                            .DataPropertyName = "AdressenKurzKennung"
                            .HeaderText = "Lief. KK"
                            .Name = "AdressenKurzKennung"
                            .ReadOnly = True
                            .Visible = True
                        End With
                        Dim SoundexID As New DataGridViewTextBoxColumn
                        With SoundexID
                            .DataPropertyName = "SoundexID"
                            .HeaderText = "SoundexID"
                            .Name = "SoundexID"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        Dim LieferantenIdent As New DataGridViewTextBoxColumn
                        With LieferantenIdent
                            ' Placed last in the array, after SoundexID, although it is a key like
                            ' the three at the front. Display order has no effect on lookups by
                            ' Name.
                            .DataPropertyName = "LieferantenIdent"
                            .HeaderText = "LieferantenIdent"
                            .Name = "LieferantenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With
                        ' The display order follows this array: the hidden keys first, then the
                        ' article data, the quality and LID levels, stock, unit, Sperre and the
                        ' remaining columns.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {LagerIdent, ArtikelvariantenIdent, ArtikelIdent, Artikelnummer, _
                                                                               Artikelbezeichnung1, Artikelbezeichnung2, QualID1, QualID2, _
                                                                               LID1, LID2, LID3, LID4, LID5, LagerBestand, ME_, Sperre, _
                                                                               AdressenKurzKennung, SoundexID, LieferantenIdent})
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' DataGridViewCheckBoxColumn starts with SortMode NotSortable, unlike text
                        ' box columns. This line turns header-click sorting on for Sperre. It has
                        ' to come after AddRange, because Columns("Sperre") only finds the column
                        ' once it is in the grid. If the Name "Sperre" changes above, the lookup
                        ' finds nothing and the statement ends in the Catch block, with the stock
                        ' columns already in place.
                        Me.dgvDaten.Columns("Sperre").SortMode = DataGridViewColumnSortMode.Automatic


                    End With
                ' Follow-ups keep several keys hidden: WiedervorlageIdent, VerweisIdent,
                ' StammIdent, VerantwortlicherIdent and LogInName. Only the number, base, dates,
                ' text, responsibility, priority, status and creator are shown.
                Case "WIEDERVORLAGEN" ' WiedervorlagenForm
                    ' Eighteen columns go into the grid here: eight hidden and ten shown.
                    ' VerantwortlicherIdent is the only one whose column allows editing.
                    With Me.dgvDaten.Columns

                        Dim WiedervorlageIdent As New DataGridViewTextBoxColumn
                        With WiedervorlageIdent
                            ' WiedervorlageIdent is the row key of a follow-up. It is first in the
                            ' array and hidden.
                            .DataPropertyName = "WiedervorlageIdent"
                            .HeaderText = "WiedervorlageIdent"
                            .Name = "WiedervorlageIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim VerweisIdent As New DataGridViewTextBoxColumn
                        With VerweisIdent
                            ' This hidden key stands next to the shown VerweisNummer. StammIdent
                            ' further down is kept hidden in the same way.
                            .DataPropertyName = "VerweisIdent"
                            .HeaderText = "VerweisIdent"
                            .Name = "VerweisIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim VerweisNummer As New DataGridViewTextBoxColumn
                        With VerweisNummer
                            .DataPropertyName = "VerweisNummer"
                            .HeaderText = "Verw.-Nummer"
                            .Name = "VerweisNummer"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim VerweisbasisIdent As New DataGridViewTextBoxColumn
                        With VerweisbasisIdent
                            .DataPropertyName = "VerweisbasisIdent"
                            .HeaderText = "VerweisbasisIdent"
                            .Name = "VerweisbasisIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim VerweisBasis As New DataGridViewTextBoxColumn
                        With VerweisBasis
                            .DataPropertyName = "VerweisBasis"
                            .HeaderText = "Verw.-Basis"
                            .Name = "VerweisBasis"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim StammIdent As New DataGridViewTextBoxColumn
                        With StammIdent
                            .DataPropertyName = "StammIdent"
                            .HeaderText = "StammIdent"
                            .Name = "StammIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' Deaktiv and Erledigt are bound check box columns kept hidden. Their
                        ' values remain readable per row by Name without being shown.
                        Dim Deaktiv As New DataGridViewCheckBoxColumn
                        With Deaktiv
                            .DataPropertyName = "Deaktiv"
                            .HeaderText = "Deaktiv"
                            .Name = "Deaktiv"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' No Format is set on the date columns here, so they show in the default
                        ' form of the bound value's type under the current culture.
                        Dim StdAnzeigeDatum As New DataGridViewTextBoxColumn
                        With StdAnzeigeDatum
                            .DataPropertyName = "StdAnzeigeDatum"
                            .HeaderText = "Früh. Anzeige Datum"
                            .Name = "StdAnzeigeDatum"
                            .ReadOnly = True
                        End With

                        Dim Kurzbeschreibung As New DataGridViewTextBoxColumn
                        With Kurzbeschreibung
                            .DataPropertyName = "Kurzbeschreibung"
                            ' No wrap mode is set on Kurzbeschreibung, so it takes its wrapping
                            ' from the grid's default cell style. The note text of the notes area,
                            ' by contrast, wraps explicitly.
                            .HeaderText = "Kurzbeschreibung"
                            .Name = "Kurzbeschreibung"
                            .ReadOnly = True
                        End With

                        Dim ZielDatum As New DataGridViewTextBoxColumn
                        With ZielDatum
                            ' Neither date column of this area sets an alignment. DatenAnlageAM at
                            ' the end of the area is centred instead.
                            .DataPropertyName = "ZielDatum"
                            .HeaderText = "Ziel Datum"
                            .Name = "ZielDatum"
                            .ReadOnly = True
                        End With

                        Dim Erledigt As New DataGridViewCheckBoxColumn
                        With Erledigt
                            .DataPropertyName = "Erledigt"
                            .HeaderText = "Erledigt"
                            .Name = "Erledigt"
                            .ReadOnly = True
                            .Visible = False
                        End With


                        Dim ErlDatum As New DataGridViewTextBoxColumn
                        With ErlDatum
                            ' The variable is ErlDatum, but Name and bound field are
                            ' "ErledigtDatum". The header also shows that full name if the column
                            ' is ever made visible.
                            .DataPropertyName = "ErledigtDatum"
                            .HeaderText = "ErledigtDatum"
                            .Name = "ErledigtDatum"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' ReadOnly False only lets a cell be edited when dgvDaten and the row are
                        ' not read-only as well. With Visible False the user cannot reach this
                        ' column through the grid.
                        Dim VerantwortlicherIdent As New DataGridViewTextBoxColumn
                        With VerantwortlicherIdent
                            .DataPropertyName = "VerantwortlicherIdent"
                            .HeaderText = "VerantwortlicherIdent"
                            .Name = "VerantwortlicherIdent"
                            .ReadOnly = False
                            .Visible = False
                        End With

                        ' LogInNameWithName is shown under "Zuständigkeit", while LogInName stays
                        ' bound but hidden for lookups by Name.
                        Dim LogInNameWithName As New DataGridViewTextBoxColumn
                        With LogInNameWithName
                            .DataPropertyName = "LogInNameWithName"
                            .HeaderText = "Zuständigkeit"
                            .Name = "LogInNameWithName"
                            .ReadOnly = True
                        End With

                        Dim LogInName As New DataGridViewTextBoxColumn
                        With LogInName
                            .DataPropertyName = "LogInName"
                            .HeaderText = "LoginName"
                            .Name = "LogInName"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Prioritaet As New DataGridViewTextBoxColumn
                        With Prioritaet
                            .DataPropertyName = "Prioritaet"
                            ' The field is Prioritaet, and the header is shortened to "Prio". No
                            ' tooltip gives the long form here, unlike the short headers of the
                            ' status and group columns in other areas.
                            .HeaderText = "Prio"
                            .Name = "Prioritaet"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim Status As New DataGridViewTextBoxColumn
                        With Status
                            ' Here Status is headed in full, with no tooltip, no floor and no
                            ' centring. This differs from the one-letter "S" column of the
                            ' article, customer and supplier areas, although all of them bind
                            ' "Status".
                            .DataPropertyName = "Status"
                            .HeaderText = "Status"
                            .Name = "Status"
                            .ReadOnly = True
                        End With

                        ' The Name "DatenAnlageAM" matches the one used in the notes area, not the
                        ' spelling of the bound field "DatenAnlageAm".
                        Dim DatenAnlageAm As New DataGridViewTextBoxColumn
                        With DatenAnlageAm
                            .DataPropertyName = "DatenAnlageAm"
                            .HeaderText = "Erstellt am"
                            .Name = "DatenAnlageAM"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With
                        Dim DatenAnlageVon As New DataGridViewTextBoxColumn
                        With DatenAnlageVon
                            .DataPropertyName = "DatenAnlageVon"
                            ' Bound to DatenAnlageVon and shown under the header "Besitzer".
                            .HeaderText = "Besitzer"
                            .Name = "DatenAnlageVon"
                            .ReadOnly = True
                        End With


                        ' The display order follows this array. Only the columns listed here are
                        ' added to the grid.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {WiedervorlageIdent, VerweisIdent, VerweisNummer, VerweisBasis, _
                                                                               StammIdent, Deaktiv, StdAnzeigeDatum, Kurzbeschreibung, _
                                                                               ZielDatum, Erledigt, ErlDatum, VerantwortlicherIdent, _
                                                                               LogInNameWithName, LogInName, Prioritaet, Status, DatenAnlageAm, DatenAnlageVon})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                    End With

                ' The booking areas (invoices, credit notes, offers, order confirmations, orders
                ' and delivery notes) share one column set keyed by BuchungsIdent. What differs
                ' between them: the headers of BuchungsNummer and GesamtUmsatz, and whether
                ' BuchungsStatus and GesamtUmsatz are visible.
                Case "RECHNUNGEN"
                    ' Thirteen columns are added: BuchungsIdent and BuchungsartIdent are hidden
                    ' and eleven are shown. This is the only booking area that shows
                    ' BuchungsStatus.
                    With Me.dgvDaten.Columns

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            ' Every booking area, as well as open items and dunning, uses the Name
                            ' "BuchungsIdent" for this key. The open-items context menu reads
                            ' Cells("BuchungsIdent") on the current row to decide which entries
                            ' are enabled.
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Rechnungs Nr."
                            ' The booking areas keep the Name "BuchungsNummer" and change only the
                            ' header. Code that reads this column by Name therefore works
                            ' unchanged across all of them.
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            ' Binds and names "MatchCode" with a capital C, as the booking,
                            ' open-items and dunning areas do.
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            ' Dates are centred horizontally but kept at the top, so they line up
                            ' with the first line of a wrapped name in the same row.
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            ' BuchungsartIdent is bound and hidden in each of the six booking
                            ' areas. It stays readable through Cells by Name but is never shown
                            ' there.
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        ' In the invoice overview the status is visible. The other booking areas
                        ' bind the same field but hide it.
                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                        End With

                        ' The short header keeps the column narrow, and the tooltip gives the full
                        ' wording. Header and cells are centred because the values are short.
                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            ' The booking areas head the name columns with "oder", while the
                            ' address areas use "/". The bound fields are "Adresse" and "Adresse2"
                            ' in both.
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            ' The booking areas bind "Plz", while the address areas bind
                            ' "Postleitzahl". Each DataPropertyName must match the field name of
                            ' its own data source.
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            ' The Name is "Plz" here too. Code written for the address areas'
                            ' "Postleitzahl" Name does not apply to the booking areas.
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            ' Ort keeps the same Name and field in the address and booking areas,
                            ' unlike the postcode column beside it.
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            .HeaderText = "Rechnungs Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' N2 shows two decimals with group separators in the current culture.
                            ' For example, 1234.5 shows as "1.234,50" under German settings, and
                            ' -19.99 shows as "-19,99". Only numeric bound values are formatted.
                            .DefaultCellStyle.Format = "N2"
                        End With


                        ' The display order follows this array, with the hidden BuchungsartIdent
                        ' between the date and the status.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Needs the column already in the grid and named "Gruppe". If this fails,
                        ' the invoice columns stay in place but the group column still sorts on a
                        ' header click.
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Same column set as invoices, except that the status column is hidden and the
                ' amount is headed "Gutschrifts Betrag".
                Case "GUTSCHRIFTEN" ' Gutschriften
                    ' Ten of the thirteen columns are shown here, because BuchungsStatus is hidden
                    ' in addition to the two keys.
                    With Me.dgvDaten.Columns

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            ' Only the header changes. Name and field stay "BuchungsNummer", so
                            ' code reading this column works here as in the invoice area.
                            .HeaderText = "Gutschriften Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            ' Bound but hidden here, while the invoice overview shows the same
                            ' field.
                            .Visible = False
                        End With

                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            ' With N2, a credit amount of -250 shows as "-250,00" under German
                            ' settings. The sign comes from the data, not from this column.
                            .HeaderText = "Gutschrifts Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' Same N2 rule as for invoices: two decimals, culture-dependent
                            ' separators, numeric values only.
                            .DefaultCellStyle.Format = "N2"
                        End With
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as for invoices: it only works after AddRange and only while
                        ' the column's Name is "Gruppe".
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Same column set as invoices, except that the status column is hidden and the
                ' number and amount headers refer to offers.
                Case "ANGEBOTE"
                    With Me.dgvDaten.Columns

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            ' The header reads "Angebots Nr.". Name and field stay
                            ' "BuchungsNummer", as in the other booking areas.
                            .HeaderText = "Angebots Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            ' Bound but hidden in the offer overview.
                            .Visible = False
                        End With

                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            .HeaderText = "Angebots Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' Offer amounts get the same N2 format. For example, 0.5 shows as
                            ' "0,50" under German settings.
                            .DefaultCellStyle.Format = "N2"
                        End With

                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as for invoices: it only works after AddRange and only while
                        ' the column's Name is "Gruppe".
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Same column set as invoices, except that the status column is hidden and the
                ' number header reads "Auftragsbest. Nr.".
                Case "AUFTBEST"
                    With Me.dgvDaten.Columns

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Auftragsbest. Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            ' Bound but hidden in this overview.
                            .Visible = False
                        End With

                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            .HeaderText = "Auftragsbest. Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' For example, 12345678.9 shows as "12.345.678,90" under German
                            ' settings and "12,345,678.90" under English settings.
                            .DefaultCellStyle.Format = "N2"
                        End With

                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as for invoices: it only works after AddRange and only while
                        ' the column's Name is "Gruppe".
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                ' Same column set as invoices, except that the status column and the amount column
                ' are both hidden.
                Case "BESTELLUNGEN" ' / Bestellungen
                    ' Nine of the thirteen columns are shown here, because both BuchungsStatus and
                    ' GesamtUmsatz are hidden along with the two keys.
                    With Me.dgvDaten.Columns

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Bestell Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            .HeaderText = "Angebots-Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            ' The amount column is bound and formatted but hidden, so its value
                            ' stays readable per row by Name without being shown.
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ' The format has no visible effect while the column is hidden. It
                            ' applies at once if Visible is switched on later.
                            .DefaultCellStyle.Format = "N2"
                        End With

                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as for invoices: it only works after AddRange and only while
                        ' the column's Name is "Gruppe".
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Same column set as the orders area: status and amount hidden, with the number
                ' headed "Lieferschein Nr.".
                Case "LIEFERSCHEINE" ' Lieferscheine
                    ' As in the orders area, nine of the thirteen columns are shown. The two keys,
                    ' the status and the amount are hidden.
                    With Me.dgvDaten.Columns
                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Lieferschein Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim BuchungsartIdent As New DataGridViewTextBoxColumn
                        With BuchungsartIdent
                            .DataPropertyName = "BuchungsartIdent"
                            .HeaderText = "BuchungsartIdent"
                            .Name = "BuchungsartIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Gruppe As New DataGridViewTextBoxColumn
                        With Gruppe
                            .DataPropertyName = "Gruppe"
                            .HeaderText = "AB"
                            .Name = "Gruppe"
                            .ReadOnly = True
                            .ToolTipText = "Adressen-Basis"
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Nachname oder Firma"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Adresse2 As New DataGridViewTextBoxColumn
                        With Adresse2
                            .DataPropertyName = "Adresse2"
                            .HeaderText = "Vorname oder Firma 2"
                            .Name = "Adresse2"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        Dim Strasse As New DataGridViewTextBoxColumn
                        With Strasse
                            .DataPropertyName = "Strasse"
                            .HeaderText = "Straße"
                            .Name = "Strasse"
                            .ReadOnly = True
                        End With

                        Dim PLZ As New DataGridViewTextBoxColumn
                        With PLZ
                            .DataPropertyName = "Plz"
                            .HeaderText = "Plz"
                            .Name = "Plz"
                            .ReadOnly = True
                        End With

                        Dim Ort As New DataGridViewTextBoxColumn
                        With Ort
                            .DataPropertyName = "Ort"
                            .HeaderText = "Ort"
                            .Name = "Ort"
                            .ReadOnly = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            .HeaderText = "Angebots-Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            ' Bound and formatted but hidden, as in the orders area.
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                        End With


                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, Matchcode, BuchungsDatum, BuchungsartIdent, _
                                                                               BuchungsStatus, Gruppe, Adresse, Adresse2, Strasse, PLZ, Ort, _
                                                                               GesamtUmsatz})

                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                        ' Same rule as for invoices: it only works after AddRange and only while
                        ' the column's Name is "Gruppe".
                        Me.dgvDaten.Columns("Gruppe").SortMode = DataGridViewColumnSortMode.NotSortable
                    End With

                ' Open items have no "Gruppe" column, so unlike the other booking areas no
                ' SortMode is changed afterwards and every column keeps header-click sorting. The
                ' date comes before the match code here.
                Case "OFFENEPOSTEN" ' Offene Posten
                    ' Sixteen columns are added: BuchungsIdent, BuchungsstatusIdent and
                    ' AdressenIdent are hidden and thirteen are shown. The open-items context menu
                    ' works on this grid: its Opening handler reads Cells("BuchungsIdent"), and
                    ' its copy entries read the number columns of the current row.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten

                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            ' The menu's Opening handler converts this cell with CInt and enables
                            ' its record entries only for a value above 0. For example, 4711
                            ' enables them and 0 disables them.
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Rechn. Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Rechn. Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            .ReadOnly = True
                            .Visible = True
                        End With

                        ' BuchungsstatusIdent is bound but hidden, next to the visible text
                        ' BuchungsStatus.
                        Dim BuchungsstatusIdent As New DataGridViewTextBoxColumn
                        With BuchungsstatusIdent
                            ' The journal entry of the context menu takes BuchungsstatusIdent from
                            ' bsDaten.Current, not from this column. That entry therefore depends
                            ' on the field in the data, whether or not this column is present.
                            .DataPropertyName = "BuchungsstatusIdent"
                            .HeaderText = "BuchungsstatusIdent"
                            .Name = "BuchungsstatusIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            .HeaderText = "Rechn. Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                        End With

                        ' AdressenIdent stays hidden, so the customer key can be read per row
                        ' while only the customer number and name are shown.
                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Adressennummer As New DataGridViewTextBoxColumn
                        With Adressennummer
                            .DataPropertyName = "Adressennummer"
                            .HeaderText = "Kunden Nr."
                            .Name = "Adressennummer"
                            .ReadOnly = True
                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            ' The open-items and dunning areas both head Adresse as "Kunden-Name",
                            ' and neither has an Adresse2 column.
                            .HeaderText = "Kunden-Name"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        ' Skonto text and payment type can be long, so this column wraps and grows
                        ' the row through the autosizing set below.
                        Dim SkontoText As New DataGridViewTextBoxColumn
                        With SkontoText
                            .DataPropertyName = "SkontoText"
                            .HeaderText = "Skontotext / Zahlungsart"
                            .Name = "SkontoText"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        End With

                        ' No Format is set, so the due date shows in the default form of the bound
                        ' value's type under the current culture.
                        Dim SkontoDatum As New DataGridViewTextBoxColumn
                        With SkontoDatum
                            .DataPropertyName = "SkontoDatum"
                            .HeaderText = "Skonto Fälligkeit"
                            .Name = "SkontoDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End With

                        Dim SkontoBetrag As New DataGridViewTextBoxColumn
                        With SkontoBetrag
                            ' The journal entry of the context menu reads SkontoBetrag through
                            ' bsDaten.Current and uses 0 for DBNull. This column only shows the
                            ' value with N2, and a DBNull cell here stays empty.
                            .DataPropertyName = "SkontoBetrag"
                            .HeaderText = "Skonto Betrag"
                            .Name = "SkontoBetrag"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                        End With

                        ' Soll, Haben, OffenerBetrag and GesamtUmsatz are all read from the data
                        ' as they are. This method calculates nothing from them; it only formats
                        ' each with N2.
                        Dim Soll As New DataGridViewTextBoxColumn
                        With Soll
                            ' With N2, a Soll of 1190 shows as "1.190,00" under German settings,
                            ' and a Haben of 500 beside it shows as "500,00".
                            .DataPropertyName = "Soll"
                            .HeaderText = "Soll"
                            .Name = "Soll"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With

                        Dim Haben As New DataGridViewTextBoxColumn
                        With Haben
                            .DataPropertyName = "Haben"
                            .HeaderText = "Haben"
                            .Name = "Haben"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With

                        Dim OffenerBetrag As New DataGridViewTextBoxColumn
                        With OffenerBetrag
                            .DataPropertyName = "OffenerBetrag"
                            ' A DBNull here shows as an empty cell. The journal entry of the
                            ' context menu reads the same field through bsDaten.Current without a
                            ' DBNull check and throws on it.
                            .HeaderText = "Offener Posten"
                            .Name = "OffenerBetrag"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With

                        Dim GesamtUmsatz As New DataGridViewTextBoxColumn
                        With GesamtUmsatz
                            .DataPropertyName = "GesamtUmsatz"
                            ' This is the same field that the journal entry of the context menu
                            ' passes on as decGesamtUmsatz, using 0 when it is DBNull.
                            .HeaderText = "Rechn. Betrag"
                            .Name = "GesamtUmsatz"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With
                        ' The display order follows this array, ending with the amounts:
                        ' SkontoBetrag, Soll, Haben, OffenerBetrag, then the invoice total.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {BuchungsIdent, BuchungsNummer, BuchungsDatum, Matchcode, _
                                                                               BuchungsstatusIdent, BuchungsStatus, AdressenIdent, Adressennummer, _
                                                                               Adresse, SkontoText, SkontoDatum, SkontoBetrag, Soll, Haben, OffenerBetrag, _
                                                                               GesamtUmsatz})
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                    End With

                ' Dunning rows carry both MahnungIdent and BuchungsIdent hidden, plus
                ' AdressenIdent. Headers in this area are top-aligned, unlike the middle alignment
                ' used elsewhere.
                Case "MAHNUNGEN" ' Mahnungen
                    ' Twenty-four columns are added: ten are hidden (the two keys,
                    ' BuchungsstatusIdent, AdressenIdent, MahntextIdent, the three check box
                    ' flags, TageNeueStufe and Cnt_JB) and fourteen are shown.
                    With Me.dgvDaten.Columns
                        ' Erstellen der Spalten
                        Dim MahnungIdent As New DataGridViewTextBoxColumn
                        With MahnungIdent
                            ' MahnungIdent is the row key of a dunning entry. It comes first in
                            ' the array, with BuchungsIdent hidden right after it.
                            .DataPropertyName = "MahnungIdent"
                            .HeaderText = "MahnungIdent"
                            .Name = "MahnungIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With


                        Dim BuchungsIdent As New DataGridViewTextBoxColumn
                        With BuchungsIdent
                            .DataPropertyName = "BuchungsIdent"
                            .HeaderText = "BuchungsIdent"
                            .Name = "BuchungsIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsNummer As New DataGridViewTextBoxColumn
                        With BuchungsNummer
                            .DataPropertyName = "BuchungsNummer"
                            .HeaderText = "Rechn. Nr."
                            .Name = "BuchungsNummer"
                            .ReadOnly = True
                            .Visible = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                        End With

                        Dim BuchungsDatum As New DataGridViewTextBoxColumn
                        With BuchungsDatum
                            .DataPropertyName = "BuchungsDatum"
                            .HeaderText = "Rechn. Datum"
                            .Name = "BuchungsDatum"
                            .ReadOnly = True
                            .Visible = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim BuchungsstatusIdent As New DataGridViewTextBoxColumn
                        With BuchungsstatusIdent
                            .DataPropertyName = "BuchungsstatusIdent"
                            .HeaderText = "BuchungsstatusIdent"
                            .Name = "BuchungsstatusIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim BuchungsStatus As New DataGridViewTextBoxColumn
                        With BuchungsStatus
                            .DataPropertyName = "BuchungsStatus"
                            ' Status texts are centred here, while the open-items area leaves its
                            ' status column at the default alignment.
                            .HeaderText = "Rechn. Status"
                            .Name = "BuchungsStatus"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim Matchcode As New DataGridViewTextBoxColumn
                        With Matchcode
                            .DataPropertyName = "MatchCode"
                            .HeaderText = "Match Code"
                            .Name = "MatchCode"
                            ' Matchcode is the only shown column of this area without an explicit
                            ' alignment. Its cells and header follow the grid defaults instead of
                            ' the top alignment used around it.
                            .ReadOnly = True
                            .Visible = True
                        End With

                        Dim AdressenIdent As New DataGridViewTextBoxColumn
                        With AdressenIdent
                            .DataPropertyName = "AdressenIdent"
                            .HeaderText = "AdressenIdent"
                            .Name = "AdressenIdent"
                            .ReadOnly = True
                            .Visible = False
                        End With

                        Dim Adressennummer As New DataGridViewTextBoxColumn
                        With Adressennummer
                            .DataPropertyName = "Adressennummer"
                            .HeaderText = "Kunden Nr."
                            .Name = "Adressennummer"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft

                        End With

                        Dim Adresse As New DataGridViewTextBoxColumn
                        With Adresse
                            .DataPropertyName = "Adresse"
                            .HeaderText = "Kunden-Name"
                            .Name = "Adresse"
                            .ReadOnly = True
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                        End With

                        Dim MahnStatus As New DataGridViewTextBoxColumn
                        With MahnStatus
                            .DataPropertyName = "MahnStatus"
                            .HeaderText = "Mahn Status"
                            .Name = "MahnStatus"
                            .ReadOnly = True
                            .Visible = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim MahntextIdent As New DataGridViewTextBoxColumn
                        With MahntextIdent
                            .DataPropertyName = "MahntextIdent"
                            ' A hidden key next to the shown Mahntitel. Its alignment settings
                            ' only take effect if the column is made visible.
                            .HeaderText = "MahntextIdent"
                            .Name = "MahntextIdent"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                            .Visible = False
                        End With

                        ' ReadOnly False lets Mahnstufe be edited only while dgvDaten and the row
                        ' are not read-only as well. A value entered there goes through the
                        ' binding to the field Mahnstufe.
                        Dim Mahnstufe As New DataGridViewTextBoxColumn
                        With Mahnstufe
                            .DataPropertyName = "Mahnstufe"
                            .HeaderText = "Mahn Stufe"
                            .Name = "Mahnstufe"
                            .ReadOnly = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim MahnstufenDatum As New DataGridViewTextBoxColumn
                        With MahnstufenDatum
                            .DataPropertyName = "MahnstufenDatum"
                            .HeaderText = "Mahnstufen Datum"
                            .Name = "MahnstufenDatum"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        ' MPAktiv, MPAbbruch and Journalausgabe are bound check box columns kept
                        ' hidden. Their values stay readable per row by Name.
                        Dim MPAktiv As New DataGridViewCheckBoxColumn
                        With MPAktiv
                            .DataPropertyName = "MPAktiv"
                            .HeaderText = "MPAktiv"
                            .Name = "MPAktiv"
                            .ReadOnly = True
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim MPAbbruch As New DataGridViewCheckBoxColumn
                        With MPAbbruch
                            .DataPropertyName = "MPAbbruch"
                            .HeaderText = "MPAbbruch"
                            .Name = "MPAbbruch"
                            .ReadOnly = True
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        Dim Mahntitel As New DataGridViewTextBoxColumn
                        With Mahntitel
                            .DataPropertyName = "Mahntitel"
                            .HeaderText = "Mahntitel"
                            .Name = "Mahntitel"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                        End With

                        Dim Journalausgabe As New DataGridViewCheckBoxColumn
                        With Journalausgabe
                            .DataPropertyName = "Journalausgabe"
                            .HeaderText = "Journal Ausgabe"
                            .Name = "Journalausgabe"
                            .ReadOnly = True
                            .Visible = False
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                        End With

                        ' Same N2 rule as the other amounts: two decimals, culture-dependent
                        ' separators, numeric values only.
                        Dim Mahnkosten As New DataGridViewTextBoxColumn
                        With Mahnkosten
                            .DataPropertyName = "Mahnkosten"
                            .HeaderText = "Mahn Kosten"
                            .Name = "Mahnkosten"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With

                        ' TageNeueStufe and Cnt_JB are bound but hidden number columns.
                        Dim TageNeueStufe As New DataGridViewTextBoxColumn
                        With TageNeueStufe
                            .DataPropertyName = "TageNeueStufe"
                            .HeaderText = "Nächste Stufe in Tagen"
                            .Name = "TageNeueStufe"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                            .Visible = False
                        End With

                        ' A plain text box column bound to DoNextLevel and headed "Mahn Aktion".
                        ' It is left-aligned because its values are text.
                        Dim DoNextLevel As New DataGridViewTextBoxColumn
                        With DoNextLevel
                            .DataPropertyName = "DoNextLevel"
                            .HeaderText = "Mahn Aktion"
                            .Name = "DoNextLevel"
                            .ReadOnly = True
                            .Visible = True

                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
                        End With

                        Dim Cnt_JB As New DataGridViewTextBoxColumn
                        With Cnt_JB
                            .DataPropertyName = "Cnt_JB"
                            .HeaderText = "Anzahl Journal Buchungen"
                            .Name = "Cnt_JB"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                            .Visible = False
                        End With

                        ' OP and RechBetrag are shown as stored, each formatted with N2. This
                        ' method calculates nothing between them.
                        Dim OP As New DataGridViewTextBoxColumn
                        With OP
                            .DataPropertyName = "OP"
                            .HeaderText = "Offener Posten"
                            .Name = "OP"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With

                        Dim RechBetrag As New DataGridViewTextBoxColumn
                        With RechBetrag
                            .DataPropertyName = "RechBetrag"
                            ' The dunning area names its amounts OP and RechBetrag, while the
                            ' open-items area binds OffenerBetrag and GesamtUmsatz. The headers
                            ' "Offener Posten" and "Rechn. Betrag" are the same in both.
                            .HeaderText = "Rechn. Betrag"
                            .Name = "RechBetrag"
                            .ReadOnly = True
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
                            .DefaultCellStyle.Format = "N2"
                            .Visible = True
                        End With
                        ' The display order follows this array. MahnstufenDatum comes after
                        ' Mahntitel, although it is declared before the check box columns.
                        Me.dgvDaten.Columns.AddRange(New DataGridViewColumn() {MahnungIdent, BuchungsIdent, _
                                                                               BuchungsNummer, BuchungsDatum, BuchungsstatusIdent, BuchungsStatus, Matchcode, AdressenIdent, _
                                                                               Adressennummer, Adresse, MahnStatus, MahntextIdent, Mahnstufe, Mahntitel, _
                                                                               MahnstufenDatum, MPAktiv, MPAbbruch, Journalausgabe, Mahnkosten, TageNeueStufe, DoNextLevel, Cnt_JB, OP, RechBetrag})
                        Me.dgvDaten.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                    End With
            End Select

        Catch ex As Exception
            ' When VB enters a Catch block it fills the Err object from ex. So Err.Number and
            ' Err.Description below describe this same exception. The user sees two dialogs, the
            ' raw ex.ToString first and then the formatted message.
            MessageBox.Show(ex.ToString)
            ' The array passes, in this order: the form name, the method name, the error number,
            ' the error description and a fixed text.
            Dim strMethode As String = "Set Spalten für Übersicht"
            ' CStr makes the number-to-text conversion explicit here, whereas the context-menu
            ' handlers assign Err.Number to a String element without it. strMethode goes in the
            ' argument position where those handlers pass their box title, and MessageBoxIcon.Hand
            ' has the same value as the Error icon they use.
            Dim strmeldung As String() = {Me.Name, _
                                     "subOverview_SetColumn", _
                                     CStr(Err.Number), Err.Description, "Fehler beim Setzen der Spalten für Übersicht"}

            ' After the dialogs the method returns normally. A caller cannot tell from a return
            ' value that the grid has no columns or only part of them. Columns already added by a
            ' finished AddRange stay in dgvDaten.
            fctShowMessageError(strmeldung, strMethode, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region 'grid

End Class
