' Restores this article form's saved layout from user settings, writes the edited article back
' into the in-memory article overview table, and checks the input before saving. The layout
' readers apply window position, grid column layouts and splitter distances only when a non-empty
' saved size exists. On any error they write a 0,0 size and set bolSizeReset, so an unchanged
' read-back fails the same IsEmpty test. subUpdateArtikelMulti works on the "Artikel" table in
' dsDatenPool, matched on intArtikelIdent. fctValidierung returns True for failed input and False
' for valid input. Option Compare Text makes every "=" and "<>" string comparison here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form


#Region "Methoden"


    ''' <summary>
    ''' Restores window size and location, then the column layout of eight grids. Each grid's
    ''' setting is a ";"-separated list of "ColumnName:DisplayIndex:Width" entries; for example
    ''' "colNr:0:80;colText:1:200" puts colNr first at width 80 and colText second at width 200. An
    ''' entry that names no existing column, has fewer than three parts or has non-numeric numbers
    ''' throws. Control then jumps to the Catch block, so later entries and grids keep their
    ''' designer layout.
    ''' </summary>
    Public Sub subLesenSettings()

        Try
            ' A size with zero width and height counts as "nothing saved". In that case nothing is
            ' restored at all, and the grids keep their designer order and widths.
            If Not fctReadSize("frmArtikelSng_Size", "A").IsEmpty Then
                Me.Size = fctReadSize("frmArtikelSng_Size", "A")
                ' The location has no empty check of its own; it is applied whenever a saved size
                ' exists.
                Me.Location = fctReadPoint("frmArtikelSng_Location", "A")

                '**********************************************************************************
                'OrderBy Items Artikel-Varianten
                Dim strOrderArr1() As String = fctReadString("frmArtikelSng_dgvArtikelVarianten_SI", "A").Split(CChar(";"))
                ' str1(0) is the column name, str1(1) the display index and str1(2) the width.
                ' Each DisplayIndex assignment shifts the other columns' indexes, so the final
                ' order depends on the order of the entries as stored.
                For Each strArr1 As String In strOrderArr1
                    Dim str1() As String = strArr1.Split(CChar(":"))
                    With dgvArtikelVarianten.Columns(str1(0))
                        .DisplayIndex = CInt(str1(1))
                        ' A stored width is applied only to columns that do not size themselves.
                        ' For any other AutoSizeMode the grid computes the width, and the stored
                        ' value is skipped.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str1(2))
                        End If
                    End With
                Next
                '**********************************************************************************
                'OrderBy Items Artikel-Lager
                Dim strOrderArr2() As String = fctReadString("frmArtikelSng_dgvLager_SI", "A").Split(CChar(";"))
                ' Same entry format and rules as the variant grid, for the stock grid.
                For Each strArr2 As String In strOrderArr2
                    Dim str2() As String = strArr2.Split(CChar(":"))
                    With dgvLager.Columns(str2(0))
                        .DisplayIndex = CInt(str2(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str2(2))
                        End If
                    End With
                Next
                '***********************************************************************************
                'OrderBy Items Artikel-Lager-Ausnahmen
                Dim strOrderArr3() As String = fctReadString("frmArtikelSng_dgvLagerAusnahmen_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, for the stock exceptions grid.
                For Each strArr3 As String In strOrderArr3
                    Dim str3() As String = strArr3.Split(CChar(":"))
                    With dgvLagerAusnahmen.Columns(str3(0))
                        .DisplayIndex = CInt(str3(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str3(2))
                        End If
                    End With
                Next
                '**********************************************************************************
                'OrderBy Items Artikel-Notizen
                Dim strOrderArr4() As String = fctReadString("frmArtikelSng_dgvNotizen_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, for the notes grid.
                For Each strArr4 As String In strOrderArr4
                    Dim str4() As String = strArr4.Split(CChar(":"))
                    With dgvNotizen.Columns(str4(0))
                        .DisplayIndex = CInt(str4(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str4(2))
                        End If
                    End With
                Next
                '**********************************************************************************
                'OrderBy Items Kundenpreise
                Dim strOrderArr5() As String = fctReadString("frmArtikelSng_dgvKundenpreise_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, for the customer price grid; the grid field is
                ' dgvKundenPreise while the key uses "Kundenpreise".
                For Each strArr5 As String In strOrderArr5
                    Dim str5() As String = strArr5.Split(CChar(":"))
                    With dgvKundenPreise.Columns(str5(0))
                        .DisplayIndex = CInt(str5(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str5(2))
                        End If
                    End With
                Next
                '**********************************************************************************
                'OrderBy Items Artikel-Mengeneinheiten
                Dim strOrderArr6() As String = fctReadString("frmArtikelSng_dgvArtikelPreiseStd_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, applied to dgvArtikelPreiseStd.
                For Each strArr6 As String In strOrderArr6
                    Dim str6() As String = strArr6.Split(CChar(":"))
                    With dgvArtikelPreiseStd.Columns(str6(0))
                        .DisplayIndex = CInt(str6(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str6(2))
                        End If
                    End With
                Next
                '**************************************************************************
                'OrderBy Items Artikel-Rabatte
                Dim strOrderArr7() As String = fctReadString("frmArtikelSng_dgvArtikelRabatte_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, for the discount grid.
                For Each strArr7 As String In strOrderArr7
                    Dim str7() As String = strArr7.Split(CChar(":"))
                    With dgvArtikelRabatte.Columns(str7(0))
                        .DisplayIndex = CInt(str7(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str7(2))
                        End If
                    End With
                Next
                '**************************************************************************
                'OrderBy Items Artikel-Sonderpreise
                Dim strOrderArr8() As String = fctReadString("frmArtikelSng_dgvSonderPreise_SI", "A").Split(CChar(";"))
                ' Same entry format and rules, for the special price grid; this is the last grid
                ' restored.
                For Each strArr8 As String In strOrderArr8
                    Dim str8() As String = strArr8.Split(CChar(":"))
                    With dgvSonderPreise.Columns(str8(0))
                        .DisplayIndex = CInt(str8(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(str8(2))
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            ' Err.Number and Err.Description come from VB's Err object, which reflects the caught
            ' exception. The number is turned into a string for the info array.
            Dim strErrInfo() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strErrInfo, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            'Fenstergröße zurücksetzen
            Call subWriteSize("frmArtikelSng_Size", New Size(0, 0), "A")
            ' Records that the stored size was cleared during this run. This happens after the
            ' error message, whichever grid or step failed.
            bolSizeReset = True
        End Try

    End Sub
    ''' <summary>
    ''' Lesen/Schreiben der Splitter-Settings vom/zum Anwender
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettingsSplitContainer()
        ' Saved splitter distances are applied only when the "frmArtikelSng_Size" key
        ' holds a non-empty size.
        Try
            'Splitter-Höhe einlesen
            If Not fctReadSize("frmArtikelSng_Size", "A").IsEmpty Then
                ' A stored value of 0 means no saved distance, so the splitter keeps its current
                ' value; any other value is applied. For example, 250 moves the splitter to 250.
                ' Each key is read twice, once for the test and once for the value. A value the
                ' container does not accept throws into the Catch block and leaves the remaining
                ' splitters unchanged.
                scArtikelVarianten.SplitterDistance = If(fctReadInt32("frmArtikelSng_scArtikelVarianten_SD", "A") = 0, scArtikelVarianten.SplitterDistance, fctReadInt32("frmArtikelSng_scArtikelVarianten_SD", "A"))
                scKlassifizierungSteuerung.SplitterDistance = If(fctReadInt32("frmArtikelSng_scKlassifizierungSteuerung_SD", "A") = 0, scKlassifizierungSteuerung.SplitterDistance, fctReadInt32("frmArtikelSng_scKlassifizierungSteuerung_SD", "A"))
                scArtikelTabs.SplitterDistance = If(fctReadInt32("frmArtikelSng_scArtikelTabs_SD", "A") = 0, scArtikelTabs.SplitterDistance, fctReadInt32("frmArtikelSng_scArtikelTabs_SD", "A"))
                scBasisdaten.SplitterDistance = If(fctReadInt32("frmArtikelSng_scBasisDaten_SD", "A") = 0, scBasisdaten.SplitterDistance, fctReadInt32("frmArtikelSng_scBasisDaten_SD", "A"))
                scMeStaffel.SplitterDistance = If(fctReadInt32("frmArtikelSng_scMeStaffel_SD", "A") = 0, scMeStaffel.SplitterDistance, fctReadInt32("frmArtikelSng_scMeStaffel_SD", "A"))
                scMeStaffelRechts.SplitterDistance = If(fctReadInt32("frmArtikelSng_scMeStaffelRechts_SD", "A") = 0, scMeStaffelRechts.SplitterDistance, fctReadInt32("frmArtikelSng_scMeStaffelRechts_SD", "A"))
                scMeStaffelLinks.SplitterDistance = If(fctReadInt32("frmArtikelSng_scMeStaffelLinks_SD", "A") = 0, scMeStaffelLinks.SplitterDistance, fctReadInt32("frmArtikelSng_scMeStaffelLinks_SD", "A"))
                scLager.SplitterDistance = If(fctReadInt32("frmArtikelSng_scLager_SD", "A") = 0, scLager.SplitterDistance, fctReadInt32("frmArtikelSng_scLager_SD", "A"))
                ' scMeStd_VK__Rest is set here from the "scArtikelMe_SD" key and again further
                ' down from its own key. The later, non-zero value wins. If the later key reads 0,
                ' the value set here stays.
                scMeStd_VK__Rest.SplitterDistance = If(fctReadInt32("frmArtikelSng_scArtikelMe_SD", "A") = 0, scMeStd_VK__Rest.SplitterDistance, fctReadInt32("frmArtikelSng_scArtikelMe_SD", "A"))
                scKopfdaten.SplitterDistance = If(fctReadInt32("frmArtikelSng_scKopfdaten_SD", "A") = 0, scKopfdaten.SplitterDistance, fctReadInt32("frmArtikelSng_scKopfdaten_SD", "A"))
                scArtikelnrMatchcode.SplitterDistance = If(fctReadInt32("frmArtikelSng_scArtikelnrMatchcode_SD", "A") = 0, scArtikelnrMatchcode.SplitterDistance, fctReadInt32("frmArtikelSng_scArtikelnrMatchcode_SD", "A"))
                scKlassifizierung.SplitterDistance = If(fctReadInt32("frmArtikelSng_scKlassifizierung_SD", "A") = 0, scKlassifizierung.SplitterDistance, fctReadInt32("frmArtikelSng_scKlassifizierung_SD", "A"))
                scKlassGruppenFelder.SplitterDistance = If(fctReadInt32("frmArtikelSng_scKlassGruppenFelder_SD", "A") = 0, scKlassGruppenFelder.SplitterDistance, fctReadInt32("frmArtikelSng_scKlassGruppenFelder_SD", "A"))
                scGroupdAdressen__KdPreise.SplitterDistance = If(fctReadInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD", "A") = 0, scGroupdAdressen__KdPreise.SplitterDistance, fctReadInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD", "A"))
                scMeStd_EK__Lager.SplitterDistance = If(fctReadInt32("frmArtikelSng_scMeStd_EK__Lager_SD", "A") = 0, scMeStd_EK__Lager.SplitterDistance, fctReadInt32("frmArtikelSng_scMeStd_EK__Lager_SD", "A"))
                ' Second assignment to scMeStd_VK__Rest, this time from "scMeStd_VK__Rest_SD"; it
                ' is the last splitter set.
                scMeStd_VK__Rest.SplitterDistance = If(fctReadInt32("frmArtikelSng_scMeStd_VK__Rest_SD", "A") = 0, scMeStd_VK__Rest.SplitterDistance, fctReadInt32("frmArtikelSng_scMeStd_VK__Rest_SD", "A"))

            End If

        Catch ex As Exception
            ' Same error handling as subLesenSettings: the message, then the stored size is reset
            ' to 0,0 and bolSizeReset is set.
            Dim strErrInfo() As String = {Me.Name, "subLesenSettingsSplitContainer", Err.Number, Err.Description, "Fehler beim Zuweisen der Objekt-Angaben"}
            fctShowMessageError(strErrInfo, "Anzeige", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            'Fenstergröße zurücksetzen
            Call subWriteSize("frmArtikelSng_Size", New Size(0, 0), "A")
            bolSizeReset = True
        End Try
    End Sub
    ''' <summary>
    ''' Update des Datencontainers bei Änderungen resp. Strategie: NEW, EDIT, COPY, DEL
    ''' </summary>
    ''' <param name="strWert">string: EDIT, COPY, DEL</param>
    ''' <remarks></remarks>
    Public Sub subUpdateArtikelMulti(Optional strWert As String = "")
        ' Locals holding the form values that are copied into the overview row.
        Dim strAktionAktuell, strArtikelstatus As String
        Dim strArtikelbezeichnung1, strArtikelbezeichnung2 As String
        Dim strMatchcode, strSoundexID, strSerienbezeichnung As String
        Try

            ' An explicit action overrides the form's current strAktion. For example, calling with
            ' "DEL" deletes the row even while strAktion is "EDIT". An empty string falls back to
            ' strAktion.
            strAktionAktuell = If(strWert.Length > 0, strWert, strAktion)
            ' strArtikelNummer is a form-level field, so this overwrites it for the rest of the
            ' form as well as for this update.
            strArtikelNummer = _01txbArtikelnummer.Text
            strArtikelbezeichnung1 = txbArtikelbezeichnung1.Text
            strArtikelbezeichnung2 = txbArtikelbezeichnung2.Text
            strMatchcode = _01txbMatchcode.Text
            strSerienbezeichnung = txbSerienbezeichnung.Text
            ' The value computed from the first description is stored in the row's SoundexID
            ' column.
            strSoundexID = fctSoundexServer(strArtikelbezeichnung1)

            ' Stays empty when no status row matches, so the row's Status becomes "".
            strArtikelstatus = ""
            'Bestimmen der Artikelstatus-Ident zwecks Verankerung in der Artikel-Tabelle
            Dim Art As New DataView(dsCrossRefArtikel.Tables("Artikelstatus"))
            ' The combo box's SelectedIndex is used directly as the status ident. Index 2 selects
            ' the row with ArtikelstatusIdent = 2, and -1 (no selection) matches no row. If
            ' several rows match, the loop leaves the last one's Artikelstatus.
            Art.RowFilter = "ArtikelstatusIdent = " & cbArtikelStatus.SelectedIndex

            For Each row3 As DataRowView In Art
                strArtikelstatus = row3.Item("Artikelstatus")
            Next

            '*****************************************************
            Select Case strAktionAktuell
                Case "NEW", "COPY"
                    ' NEW and COPY both append a row through a DataView, and EndEdit commits it
                    ' into the table.
                    Dim ArtikelDVNew As New DataView(dsDatenPool.Tables("Artikel"))
                    With ArtikelDVNew.AddNew
                        .Item("ArtikelIdent") = intArtikelIdent
                        .Item("Artikelnummer") = strArtikelNummer
                        .Item("Artikelbezeichnung1") = strArtikelbezeichnung1
                        .Item("Artikelbezeichnung2") = strArtikelbezeichnung2
                        .Item("Matchcode") = strMatchcode
                        .Item("Serienbezeichnung") = strSerienbezeichnung
                        .Item("SoundexID") = strSoundexID
                        ' DelFlag is taken from the row currently selected in the bsArtikel
                        ' binding source, not from a control.
                        .Item("DelFlag") = bsArtikel.Current("DelFlag")
                        ' Index 0 of the goods group combo is treated as "no group" and stored as
                        ' an empty string.
                        .Item("Warengruppe") = If(cbWarenGruppe.SelectedIndex > 0, cbWarenGruppe.Text, "")
                        .Item("Status") = strArtikelstatus
                        .EndEdit()
                    End With
                    ' AcceptChanges clears the row states of the whole Artikel table, so the new
                    ' row and any other pending change there are no longer flagged as Added or
                    ' Modified.
                    dsDatenPool.Tables("Artikel").AcceptChanges()
                Case "EDIT"
                    Dim ArtikelDV As New DataView(dsDatenPool.Tables("Artikel"))
                    ' Find needs the view sorted on the key it searches. It returns -1 when
                    ' intArtikelIdent is not in the table, and the sub then leaves without
                    ' changing anything.
                    ArtikelDV.Sort = "ArtikelIdent"
                    Dim TempIndex1 As Integer = ArtikelDV.Find(intArtikelIdent) 'Index2 find index there
                    If TempIndex1 = -1 Then Exit Sub
                    ' BeginEdit and EndEdit group the following assignments into one commit of the
                    ' row. Unlike NEW/COPY, no AcceptChanges follows, so the row stays Modified.
                    ArtikelDV(TempIndex1).BeginEdit() 'update record index 2
                    ArtikelDV(TempIndex1).Item("Artikelnummer") = strArtikelNummer
                    ArtikelDV(TempIndex1).Item("Artikelbezeichnung1") = strArtikelbezeichnung1
                    ArtikelDV(TempIndex1).Item("Artikelbezeichnung2") = strArtikelbezeichnung2
                    ArtikelDV(TempIndex1).Item("Matchcode") = strMatchcode
                    ArtikelDV(TempIndex1).Item("Serienbezeichnung") = strSerienbezeichnung
                    ArtikelDV(TempIndex1).Item("Warengruppe") = If(cbWarenGruppe.SelectedIndex > 0, cbWarenGruppe.Text, "")
                    ArtikelDV(TempIndex1).Item("SoundexID") = strSoundexID
                    ArtikelDV(TempIndex1).Item("DelFlag") = bsArtikel.Current("DelFlag")
                    ArtikelDV(TempIndex1).Item("Status") = strArtikelstatus
                    ArtikelDV(TempIndex1).EndEdit()

                Case "DEL"
                    Dim Artikel As New DataView(dsDatenPool.Tables("Artikel"))
                    Artikel.Sort = "ArtikelIdent"

                    ' Same sorted lookup as EDIT; a missing ident ends the sub silently.
                    Dim TempIndex1 As Integer = Artikel.Find(intArtikelIdent)
                    If TempIndex1 = -1 Then Exit Sub
                    ' Delete marks the row as Deleted, or removes it outright if it was still
                    ' Added. No AcceptChanges follows here either.
                    Artikel(TempIndex1).Delete()
            End Select

        Catch ex As Exception
            Dim strErrInfo() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strErrInfo, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure: it shows a message, focuses
    ''' the control concerned and returns True. It returns False only when every check passes.
    ''' Callers therefore proceed on False.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Try
            ' Exit Function returns the Boolean default False, so a delete action is always
            ' reported as valid.
            If strAktion = "DEL" Then Exit Function 'Validierung bei Mark for Delete überspringen

            If _01txbArtikelnummer.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Artikelnummer hat keinen Inhalt!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbArtikelnummer.Focus()
                Return True
            End If
            ' Uniqueness is checked only when the number differs from strArtikelnummerOld. Under
            ' Option Compare Text, changing only the case, for example "ab-1" to "AB-1", counts as
            ' unchanged and is not rechecked. A search result above 0 is taken as "number already
            ' used".
            If strArtikelnummerOld <> _01txbArtikelnummer.Text AndAlso fctSearchArtikelNummer(_01txbArtikelnummer.Text) > 0 Then
                MessageBox.Show("Die Artikelnummer ist nicht eindeutig!" & vbNewLine & vbNewLine & "Bitte den Eintrag überprüfen!", "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbArtikelnummer.Focus()
                Return True
            End If
            If txbArtikelbezeichnung1.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Artikelbezeichnung hat keinen Inhalt!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelbezeichnung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbArtikelbezeichnung1.Focus()
                Return True
            End If

            ' There are two modes. With the standard option checked, the sales unit comes from the
            ' cbVKMe combo box. Otherwise it must appear in the unit scale table.
            If rbMeStaffelAktiv_Standard.Checked Then
                ' A SelectedValue of 0 stands for "no standard unit chosen" and fails the check.
                If cbVKMe.SelectedValue = 0 Then 'Standard-Mengen-Einheit
                    ' The StrgMeVariabel setting only chooses between two message texts. Both
                    ' branches fail the validation.
                    If subReadBoolean("StrgMeVariabel", "A") Then
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & vbNewLine & "Werden EK- und Lager-Me nicht vorgegeben," & vbNewLine & "so gilt jeweils die VK-Me" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle VK-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbVKMe.Focus()
                        Return True
                    Else
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle VK-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbVKMe.Focus()
                        Return True
                    End If
                End If
            Else
                'Test ob VK-Me vorhanden ist
                Dim dvMeStaffel As New DataView(dsMeStaffel.Tables("MeStaffel"))
                ' At least one row of the scale table must be flagged as the sales unit. Focus
                ' still goes to cbVKMe when none is.
                dvMeStaffel.RowFilter = "VKMe = True"

                If dvMeStaffel.Count <= 0 Then
                    If subReadBoolean("StrgMeVariabel", "A") Then
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & vbNewLine & "Werden EK- und Lager-Me nicht vorgegeben," & vbNewLine & "so gilt jeweils die VK-Me" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle VK-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbVKMe.Focus()
                        Return True
                    Else
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle VK-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbVKMe.Focus()
                        Return True
                    End If
                Else
                    ' MeStaffel_Update is reset only on this path, when the scale table does
                    ' contain a sales unit. The standard mode leaves it as it was.
                    MeStaffel_Update = False
                End If
            End If

            'Kontrolle der Konsistenz beim Begin- und End-Datum 
            If fctCheckDateMin(dtxbRabattVon.Text) > fctCheckDateMax(dtxbRabattBis.Text) Then
                ' Reached when the value returned for the discount start text is greater than the
                ' one for its end text. The start field gets the focus.
                MessageBox.Show("Das Rabatt-Datum für - Gültig von - ist größer" & vbNewLine & "als das Datum für - Gültig Bis -." _
    & vbNewLine & vbNewLine & " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtxbRabattVon.Focus()
                Return True
            End If

            ' Same start/end comparison for the cash-discount period, checked only after the
            ' discount period passed.
            If fctCheckDateMin(dtxbSkontoVon.Text) > fctCheckDateMax(dtxbSkontoBis.Text) Then
                MessageBox.Show("Das Skonto-Datum für - Gültig von - ist größer" & vbNewLine & "als das Datum für - Gültig Bis -." _
    & vbNewLine & vbNewLine & " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtxbSkontoVon.Focus()
                Return True
            End If
            ' Every check passed.
            Return False
        Catch ex As Exception
            ' After the message the function returns True, so an exception counts as failed
            ' validation.
            Dim strErrInfo() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strErrInfo, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return True


        End Try

    End Function

    ''' <summary>
    ''' Validierung ob VKMe angegeben ist
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fctVKMeVorhanden() As Boolean
        Dim tmp As Boolean = False

        ' Repeats the sales-unit test of fctValidierung without messages or focus changes,
        ' returning True when a unit is present. For example, in scale mode with two rows of which
        ' one has VKMe True, Count is 1 and the result is True.
        If rbMeStaffelAktiv_Standard.Checked Then
            If cbVKMe.SelectedValue = 0 Then 'Standard-Mengen-Einheit
                Return False
            Else
                Return True
            End If
        Else
            'Test ob VK-Me vorhanden ist
            Dim dvMeStaffel As New DataView(dsMeStaffel.Tables("MeStaffel"))
            dvMeStaffel.RowFilter = "VKMe = True"

            ' An empty scale table, or one with no row flagged VKMe, gives False.
            If dvMeStaffel.Count <= 0 Then
                Return False
            Else
                Return True
            End If

        End If


    End Function
#End Region


End Class
