' Saves and restores this form's layout through modSettings: window size and location, splitter
' distances, and the order and width of the columns in eight grids. subSchreibenSettings writes
' everything. subLesenSettings restores size, location and grid columns, and
' subLesenSettingsSplitContainer restores splitter distances. Both readers act only when a
' non-empty size is stored under frmArtikelSng_Size. If either reader throws, it stores a zero
' size and sets bolSizeReset, which makes subSchreibenSettings return without writing. Each grid's
' layout is kept as one string of name:displayIndex:width entries joined by semicolons.
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports myDTP = Erp.NullableDateTimePicker
Imports myDT = Erp.myDateTextBox

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Speichern der Angaben
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSchreibenSettings()
        ' bolSizeReset is set only by the two readers' Catch blocks, right after they store a zero
        ' size. Returning here keeps that zero size from being overwritten with the current one,
        ' so the next read skips restoring the stored layout.
        If bolSizeReset = True Then
            Exit Sub
        End If

        ' An exception ends all remaining writes. Values already written stay in place, so the
        ' stored layout can be partly from this session and partly from an earlier one.
        Try

            ' This size is the gate checked by both readers: a stored size of 0 x 0 counts as
            ' empty and stops any layout from being restored.
            modSettings.subWriteSize("frmArtikelSng_Size", Me.Size)
            modSettings.subWritePoint("frmArtikelSng_Location", Me.Location)

            'Speichern Splitter distance
            If tcStammdaten.TabPages.ContainsKey("FENBETODaten") Then
                ' These splitter keys include the selected FENBETO value, so each selection keeps its
                ' own layout. With no selection or a value of 0 or less, nothing is written.
                If cbFENBETO.SelectedValue > 0 Then
                    Dim strRegPage As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scMerkmalen_Daten_SD"
                    Dim strRegHMM As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_SD"
                    Dim strPanel2HmM As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"

                    ' Both distances are stored under the per-selection keys built above, not
                    ' under the fixed keys used further down.
                    modSettings.subWriteInt32(strRegPage, scMerkmalen_Daten.SplitterDistance)
                    modSettings.subWriteInt32(strRegHMM, scHMM_MeMM.SplitterDistance)
                    ' With Panel2 collapsed, the fixed value 10 is stored instead of a measured
                    ' width.
                    If scHMM_MeMM.Panel2Collapsed Then
                        modSettings.subWriteInt32(strPanel2HmM, 10)
                    Else
                        ' Stores the width left for Panel2. Example: Width 800, SplitterWidth 4
                        ' and SplitterDistance 500 give 800 - 4 - 500 = 296.
                        modSettings.subWriteInt32(strPanel2HmM, scHMM_MeMM.Width - scHMM_MeMM.SplitterWidth - scHMM_MeMM.SplitterDistance)
                    End If

                End If
            End If

            ' From here on the keys are fixed, so they are shared by every FENBETO selection. Each
            ' key must match the one the reader uses, or the restore falls back to the designer
            ' distance.
            modSettings.subWriteInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", scStrgRabatt__Skonto.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scStrgSkonto__Provision_SD", scStrgSkonto__Provision.SplitterDistance)

            modSettings.subWriteInt32("frmArtikelSng_scLager_SD", scLager.SplitterDistance)
            ' scMeStd_VK__Rest is written under this key and again under
            ' frmArtikelSng_scMeStd_VK__Rest_SD further down. subLesenSettingsSplitContainer
            ' applies both, and the later one wins when it is non-zero.
            modSettings.subWriteInt32("frmArtikelSng_scArtikelMe_SD", scMeStd_VK__Rest.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scArtikelVarianten_SD", scArtikelVarianten.SplitterDistance)


            modSettings.subWriteInt32("frmArtikelSng_scKlassifizierung_SD", scKlassifizierung.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scKlassGruppenFelder_SD", scKlassGruppenFelder.SplitterDistance)

            modSettings.subWriteInt32("frmArtikelSng_scKlassifizierungSteuerung_SD", scKlassifizierungSteuerung.SplitterDistance)


            modSettings.subWriteInt32("frmArtikelSng_scArtikelTabs_SD", scArtikelTabs.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scArtikelnrMatchcode_SD", scArtikelnrMatchcode.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scKopfdaten_SD", scKopfdaten.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scBasisDaten_SD", scBasisdaten.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scMeStaffel_SD", scMeStaffel.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scMeStaffelLinks_SD", scMeStaffelLinks.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scMeStaffelRechts_SD", scMeStaffelRechts.SplitterDistance)

            modSettings.subWriteInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD", scGroupdAdressen__KdPreise.SplitterDistance)

            modSettings.subWriteInt32("frmArtikelSng_scMeStd_VK__Rest_SD", scMeStd_VK__Rest.SplitterDistance)
            modSettings.subWriteInt32("frmArtikelSng_scMeStd_EK__Lager_SD", scMeStd_EK__Lager.SplitterDistance)

            ' ic and i are reused by all eight column loops. i is reset to 0 before each loop so
            ' that only the first column of each grid gets no leading separator.
            Dim ic As System.Windows.Forms.DataGridViewColumn
            Dim i As Integer

            ' 2000 is only the starting capacity; the builder grows if a grid has more columns.
            Dim str_Artikel_Varianten As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvArtikelVarianten.Columns
                i = i + 1
                ' The separator goes before every column except the first, so the string has no
                ' leading or trailing semicolon.
                If i <> 1 Then
                    str_Artikel_Varianten.Append(";")
                End If
                ' Columns are written in collection order, not display order. Example: colA shown
                ' second at width 100 and colB shown first at width 80 give
                ' "colA:1:100;colB:0:80". A column name containing ":" or ";" would be split
                ' wrongly when read back.
                str_Artikel_Varianten.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next

            ' The key name is the only link to the matching reader in subLesenSettings, so a
            ' renamed key loses the stored layout.
            modSettings.subWriteString("frmArtikelSng_dgvArtikelVarianten_SI", str_Artikel_Varianten.ToString)

            ' Same format as the variant grid; every grid below repeats this pattern with its own
            ' key.
            Dim str_dgvLager As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvLager.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvLager.Append(";")
                End If
                str_dgvLager.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            ' The stored string always covers every column the grid has at closing time, including
            ' hidden ones.
            modSettings.subWriteString("frmArtikelSng_dgvLager_SI", str_dgvLager.ToString)

            Dim str_dgvLagerAusnahmen As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvLagerAusnahmen.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvLagerAusnahmen.Append(";")
                End If
                str_dgvLagerAusnahmen.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            modSettings.subWriteString("frmArtikelSng_dgvLagerAusnahmen_SI", str_dgvLagerAusnahmen.ToString)

            Dim str_dgvNotizen As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvNotizen.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvNotizen.Append(";")
                End If
                str_dgvNotizen.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            ' The key frmArtikelSng_dgvNotizen_SI must stay identical to the one read in
            ' subLesenSettings.
            modSettings.subWriteString("frmArtikelSng_dgvNotizen_SI", str_dgvNotizen.ToString)

            Dim str_dgvKundenpreise As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvKundenPreise.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvKundenpreise.Append(";")
                End If
                str_dgvKundenpreise.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            ' The variable name differs in case from the grid dgvKundenPreise; only the key string
            ' and the grid reference matter.
            modSettings.subWriteString("frmArtikelSng_dgvKundenpreise_SI", str_dgvKundenpreise.ToString)

            Dim str_dgvArtikelPreiseStd As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvArtikelPreiseStd.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvArtikelPreiseStd.Append(";")
                End If
                str_dgvArtikelPreiseStd.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            modSettings.subWriteString("frmArtikelSng_dgvArtikelPreiseStd_SI", str_dgvArtikelPreiseStd.ToString)

            Dim str_dgvArtikelkRabatte As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvArtikelRabatte.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvArtikelkRabatte.Append(";")
                End If
                str_dgvArtikelkRabatte.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            ' The key spells ArtikelRabatte even though the builder variable is named differently;
            ' the reader uses the same key.
            modSettings.subWriteString("frmArtikelSng_dgvArtikelRabatte_SI", str_dgvArtikelkRabatte.ToString)

            Dim str_dgvSonderpreise As New Text.StringBuilder(2000)
            i = 0
            For Each ic In dgvSonderPreise.Columns
                i = i + 1
                If i <> 1 Then
                    str_dgvSonderpreise.Append(";")
                End If
                str_dgvSonderpreise.Append(ic.Name.ToString & ":" & ic.DisplayIndex.ToString & ":" & ic.Width.ToString)
            Next
            ' This is the last write. After an exception, the Catch below only reports it and
            ' leaves the stored size unchanged.
            modSettings.subWriteString("frmArtikelSng_dgvSonderPreise_SI", str_dgvSonderpreise.ToString)


        Catch ex As Exception
            ' The Err object carries the number and description of the caught exception. Unlike
            ' the readers, this handler neither zeroes the size nor sets bolSizeReset.
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen")
        End Try
    End Sub

    ''' <summary>
    ''' Lesen der Angaben
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettings()
        Try
            ' Size.IsEmpty is true only when both width and height are 0. That is the value the
            ' readers' Catch blocks store, so a failed restore disables the next one.
            If Not modSettings.fctReadSize("frmArtikelSng_Size").IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmArtikelSng_Size")
                ' Location is applied only inside this gate, so a stored location is ignored when
                ' the size is empty.
                Me.Location = modSettings.fctReadPoint("frmArtikelSng_Location")


                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvArtikelVarianten As String = modSettings.fctReadString("frmArtikelSng_dgvArtikelVarianten_SI")
                ' If the stored string is empty, Split yields a single empty entry. The lookup or
                ' index below then throws, and the Catch resets the stored size.
                Dim ary_dgvArtikelVarianten As String() = str_dgvArtikelVarianten.Split(";")
                For Each item_dgvArtikelVarianten As String In ary_dgvArtikelVarianten
                    ' Each entry must split into exactly name, display index and width, in that
                    ' order, matching the format built in subSchreibenSettings.
                    Dim Item_Na_In_Bre As String() = item_dgvArtikelVarianten.Split(":")
                    ' Columns are found by name rather than position, so the designer's column
                    ' order does not matter. A stored name that no longer matches a column makes
                    ' the member access throw.
                    With dgvArtikelVarianten.Columns(Item_Na_In_Bre(0))
                        ' The text is converted to Integer implicitly. Assigning DisplayIndex
                        ' moves the other columns' display indexes to make room.
                        .DisplayIndex = Item_Na_In_Bre(1)
                        ' Width is restored only for columns without an auto-size mode. Columns
                        ' sized by Fill or content keep the width their mode computes.
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next
                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvLager As String = modSettings.fctReadString("frmArtikelSng_dgvLager_SI")
                Dim ary_dgvLager As String() = str_dgvLager.Split(";")
                For Each item_dgvLager As String In ary_dgvLager
                    Dim Item_Na_In_Bre As String() = item_dgvLager.Split(":")
                    With dgvLager.Columns(Item_Na_In_Bre(0))
                        ' The same lookup and width rule applies to each of the remaining grids.
                        ' Any one failing entry stops restoring all later grids.
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvLagerAusnahmen As String = modSettings.fctReadString("frmArtikelSng_dgvLagerAusnahmen_SI")
                Dim ary_dgvLagerAusnahmen As String() = str_dgvLagerAusnahmen.Split(";")
                For Each item_dgvLagerAusnahmen As String In ary_dgvLagerAusnahmen
                    Dim Item_Na_In_Bre As String() = item_dgvLagerAusnahmen.Split(":")
                    With dgvLagerAusnahmen.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvNotizen As String = modSettings.fctReadString("frmArtikelSng_dgvNotizen_SI")
                Dim ary_dgvNotizen As String() = str_dgvNotizen.Split(";")
                For Each item_dgvNotizen As String In ary_dgvNotizen
                    Dim Item_Na_In_Bre As String() = item_dgvNotizen.Split(":")
                    With dgvNotizen.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvKundenpreise As String = modSettings.fctReadString("frmArtikelSng_dgvKundenpreise_SI")
                Dim ary_dgvKundenpreise As String() = str_dgvKundenpreise.Split(";")
                For Each item_dgvKundenpreise As String In ary_dgvKundenpreise
                    Dim Item_Na_In_Bre As String() = item_dgvKundenpreise.Split(":")
                    ' The lookup uses dgvKundenPreise, while the key keeps the lowercase spelling
                    ' used when writing.
                    With dgvKundenPreise.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvArtikelPreiseStd As String = modSettings.fctReadString("frmArtikelSng_dgvArtikelPreiseStd_SI")
                Dim ary_dgvArtikelPreiseStd As String() = str_dgvArtikelPreiseStd.Split(";")
                For Each item_dgvArtikelPreiseStd As String In ary_dgvArtikelPreiseStd
                    Dim Item_Na_In_Bre As String() = item_dgvArtikelPreiseStd.Split(":")
                    With dgvArtikelPreiseStd.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvArtikelRabatte As String = modSettings.fctReadString("frmArtikelSng_dgvArtikelRabatte_SI")
                ' The array name is spelled differently from the string it comes from; only the
                ' key read above links it to the writer.
                Dim ary_dgvArtikelRabbatte As String() = str_dgvArtikelRabatte.Split(";")
                For Each item_dgvArtikelRabatte As String In ary_dgvArtikelRabbatte
                    Dim Item_Na_In_Bre As String() = item_dgvArtikelRabatte.Split(":")
                    With dgvArtikelRabatte.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

                ' Spaltenreihenfolge bzw. Breite festlegen
                Dim str_dgvSonderpreise As String = modSettings.fctReadString("frmArtikelSng_dgvSonderPreise_SI")
                Dim ary_dgvSonderpreise As String() = str_dgvSonderpreise.Split(";")
                For Each item_dgvSonderpreise As String In ary_dgvSonderpreise
                    Dim Item_Na_In_Bre As String() = item_dgvSonderpreise.Split(":")
                    ' Last grid. Reaching End If without an exception leaves bolSizeReset
                    ' untouched.
                    With dgvSonderPreise.Columns(Item_Na_In_Bre(0))
                        .DisplayIndex = Item_Na_In_Bre(1)
                        If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then .Width = Item_Na_In_Bre(2)
                    End With
                Next

            End If
        Catch ex As Exception
            ' The error is shown first, then the stored size is zeroed so that both readers skip
            ' the restore on the next load.
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen", , MessageBoxIcon.Error)
            modSettings.subWriteSize("frmArtikelSng_Size", New Size(0, 0))
            ' Setting the flag makes subSchreibenSettings return at once for this form instance,
            ' so the zero size written above is not overwritten when the form closes.
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Lesen der Splitter-Distance, ... - Angaben
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettingsSplitContainer()
        Try
            ' Splitters are restored only when a non-empty size is stored under
            ' frmArtikelSng_Size.
            If Not modSettings.fctReadSize("frmArtikelSng_Size").IsEmpty Then
                ' Every splitter follows the same rule. A stored 0 keeps the current designer
                ' distance; any other value replaces it. Example: a stored 250 sets 250, while a
                ' stored 0 leaves it unchanged. Each key is read twice, once for the test and once
                ' for the value.
                scArtikelVarianten.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scArtikelVarianten_SD") = 0, scArtikelVarianten.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scArtikelVarianten_SD"))
                scKlassifizierungSteuerung.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scKlassifizierungSteuerung_SD") = 0, scKlassifizierungSteuerung.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scKlassifizierungSteuerung_SD"))
                scArtikelTabs.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scArtikelTabs_SD") = 0, scArtikelTabs.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scArtikelTabs_SD"))

                scBasisdaten.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scBasisDaten_SD") = 0, scBasisdaten.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scBasisDaten_SD"))
                scMeStaffel.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scMeStaffel_SD") = 0, scMeStaffel.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scMeStaffel_SD"))

                ' Right is set before left here, the reverse of the order they are written in.
                ' Each assignment is independent, so the order only matters if one container
                ' contains the other.
                scMeStaffelRechts.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scMeStaffelRechts_SD") = 0, scMeStaffelRechts.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scMeStaffelRechts_SD"))
                scMeStaffelLinks.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scMeStaffelLinks_SD") = 0, scMeStaffelLinks.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scMeStaffelLinks_SD"))

                scLager.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scLager_SD") = 0, scLager.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scLager_SD"))
                ' scMeStd_VK__Rest gets this value first and is assigned again from its second key
                ' further down.
                scMeStd_VK__Rest.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scArtikelMe_SD") = 0, scMeStd_VK__Rest.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scArtikelMe_SD"))

                scKopfdaten.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scKopfdaten_SD") = 0, scKopfdaten.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scKopfdaten_SD"))
                scArtikelnrMatchcode.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scArtikelnrMatchcode_SD") = 0, scArtikelnrMatchcode.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scArtikelnrMatchcode_SD"))


                ' The two classification splitters are restored from the fixed keys written in
                ' subSchreibenSettings.
                scKlassifizierung.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scKlassifizierung_SD") = 0, scKlassifizierung.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scKlassifizierung_SD"))
                scKlassGruppenFelder.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scKlassGruppenFelder_SD") = 0, scKlassGruppenFelder.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scKlassGruppenFelder_SD"))

                ' The key uses Grouped while the control is scGroupdAdressen__KdPreise; the key
                ' must match the writer exactly, not the control name.
                scGroupdAdressen__KdPreise.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD") = 0, scGroupdAdressen__KdPreise.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD"))

                scMeStd_EK__Lager.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scMeStd_EK__Lager_SD") = 0, scMeStd_EK__Lager.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scMeStd_EK__Lager_SD"))
                ' This runs after the earlier assignment to the same container, so it takes
                ' precedence whenever its stored value is non-zero.
                scMeStd_VK__Rest.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelSng_scMeStd_VK__Rest_SD") = 0, scMeStd_VK__Rest.SplitterDistance, modSettings.fctReadInt32("frmArtikelSng_scMeStd_VK__Rest_SD"))

            End If
        Catch ex As Exception
            ' Same recovery as subLesenSettings: show the error, store a zero size and set
            ' bolSizeReset. An exception from one splitter leaves the splitters after it at their
            ' current distances.
            fctShowMessageError({Me.Name, "subLesenSettingsSplitContainer", Err.Number, Err.Description, "Fehler beim Zuweisen der Objekt-Angaben"}, "Anzeige", , MessageBoxIcon.Error)
            modSettings.subWriteSize("frmArtikelSng_Size", New Size(0, 0))
            bolSizeReset = True
        End Try
    End Sub ' subLesenSettingsSplitContainer


End Class
