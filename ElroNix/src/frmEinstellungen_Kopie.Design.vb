' Saves this settings form's layout and wires its dialog buttons, lookup dialogs and combo box
' behaviour. subSchreibenDesignSettings writes the window size, location, every splitter distance
' and two grid column layouts under keys prefixed "frmEinstellungen_". The lookup buttons open
' modal dialogs, and only a Yes result reloads the cross-reference data and re-reads the affected
' settings. Right-clicking the place and postcode combos switches them between short and long
' display, and losing focus switches them back. The sales unit choice filters the purchase and
' stock unit lists through subEKLager_MeGruppe. With Option Compare Text, string comparisons here
' such as the DisplayMember checks ignore case.
Option Compare Text

Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the current layout in a fixed order: size and location, then each SplitterDistance as
    ''' an Int32 under "frmEinstellungen_&lt;container&gt;_SD", then the two grid layouts as
    ''' strings. Every write passes "A"c and Nothing unchanged.
    ''' </summary>
    Public Sub subSchreibenDesignSettings()
        Try
            ' While bolSizeReset is True, nothing at all is written, so none of the keys below
            ' change.
            If bolSizeReset = True Then
                Exit Sub
            End If

            Call subWriteSize("frmEinstellungen_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmEinstellungen_Location", Me.Location, "A"c, Nothing)

            ' The key is built from the splitter's name plus "_SD". Renaming a splitter without
            ' changing its key keeps the stored value tied to the old key.
            Call subWriteInt32("frmEinstellungen_scSicherheit_SD", scSicherheit.SplitterDistance, "A"c, Nothing)

            Call subWriteInt32("frmEinstellungen_scNKStammdaten1_SD", scNKStammdaten1.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKStammdaten2_SD", scNKStammdaten2.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKAdressen_SD", scNKAdressen.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKArtikel_SD", scNKArtikel.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKLieferanten_SD", scNKLieferanten.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKDokumente1_SD", scNKDokumente1.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKDokumente2_SD", scNKDokumente2.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKRechnungen_SD", scNKRechnungen.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKGutschriften_SD", scNKGutschriften.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKAngebote_SD", scNKAngebote.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKLieferscheine_SD", scNKLieferscheine.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKAuftBest_SD", scNKAuftBest.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scNKBestellungen_SD", scNKBestellungen.SplitterDistance, "A"c, Nothing)

            Call subWriteInt32("frmEinstellungen_scLager_SD", scLager.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scQualitaeten_SD", scQualitaeten.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scPreise__Rabatte_SD", scPreise__Rabatte.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scRabatte__Format_SD", scRabatte__Format.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scFormatierungPreise_SD", scFormatierungPreise.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scFormatierungRabatte_SD", scFormatierungRabatte.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scFormatierungAllgemeines_SD", scFormatierungAllgemeines.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scFormatierungSkonto_SD", scFormatierungSkonto.SplitterDistance, "A"c, Nothing)

            Call subWriteInt32("frmEinstellungen_scDefaultArtikel_SD", scDefaultArtikel.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scArtikelMeAlle_SD", scArtikelMeAlle.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scEKMe__LagerMe_SD", scEKMe__LagerMe.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scRabattBasis__RabattArt_SD", scRabattBasis__RabattArt.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scArtikelSteuerung_SD", scArtikelSteuerung.SplitterDistance, "A"c, Nothing)

            Call subWriteInt32("frmEinstellungen_scDefaultAdressen_SD", scDefaultAdressen.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scTyp__Format_SD", scTyp__Format.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scAdressenSteuerung_SD", scAdressenSteuerung.SplitterDistance, "A"c, Nothing)

            Call subWriteInt32("frmEinstellungen_scStamm__Positionen_SD", scStamm__Positionen.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scPositionen__Datenanpassung_SD", scPositionen__Datenanpassung.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scFENBETO_SD", scFENBETO.SplitterDistance, "A"c, Nothing)
            ' The key has a single underscore while the control name has two. Whatever reads this
            ' value must use the key exactly as written here.
            Call subWriteInt32("frmEinstellungen_scAllgemeines_Kopfbereich_SD", scAllgemeines__Kopfbereich.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scKopf__Folgeseite_SD", scKopf__Folgeseite.SplitterDistance, "A"c, Nothing)
            ' The key again has one underscore where the control name has two. The key string, not
            ' the control name, is what must match when reading.
            Call subWriteInt32("frmEinstellungen_scFolgeseite_Fuss_SD", scFolgeseite__Fuss.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scSteuerung__ExterneGrafik_SD", scSteuerung__ExterneGrafik.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scStrgGrafiken__Drucken_SD", scStrgGrafiken__Drucken.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmEinstellungen_scSteuerung__Grafiken_SD", scSteuerung__Grafiken.SplitterDistance, "A"c, Nothing)

            '=============================================================================
            ' Datagrid FENBETO 
            '=============================================================================
            Dim i As Integer = 0
            ' Builds one entry per column as "Name:DisplayIndex:Width". For example, column A
            ' shown first at width 100 and column B second at width 80 give "A:0:100;B:1:80". A
            ' grid with no columns yields an empty string. The 2000 is only the starting capacity,
            ' and the builder grows past it.
            Dim sb As New System.Text.StringBuilder(2000)
            i = 0

            For Each col As DataGridViewColumn In dgvFENBETO.Columns
                i = i + 1
                ' The separator goes before every entry except the first, so the result has no
                ' leading or trailing ";".
                If i <> 1 Then sb.Append(";")
                sb.Append(col.Name.ToString + ":" + col.DisplayIndex.ToString + ":" + col.Width.ToString)
            Next
            Call subWriteString("frmEinstellungen_dgvFENBETO_SI", sb.ToString, "A"c, Nothing)

            '=============================================================================
            ' Datagrid FENBETO Details
            '=============================================================================

            Dim j As Integer = 0
            Dim sbDetails As New System.Text.StringBuilder(2000)
            j = 0

            ' The details grid uses the same format with its own counter and builder, so the two
            ' strings never mix.
            For Each col As DataGridViewColumn In dgvFENBETODetails.Columns
                j = j + 1
                If j <> 1 Then sbDetails.Append(";")
                sbDetails.Append(col.Name.ToString + ":" + col.DisplayIndex.ToString + ":" + col.Width.ToString)
            Next
            Call subWriteString("frmEinstellungen_dgvFENBETODetails_SI", sbDetails.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim strSource As String = "Schreiben Einstellungen"
            ' Any exception stops the remaining writes, while values already written stay stored.
            ' The array passes the form name, the label "subSchreibenSettings", the error number,
            ' its description and a fixed text to fctShowMessageError.
            Dim strMessage() As String = {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Fehler beim Schreiben der Einstellungen"}
            Call fctShowMessageError(strMessage, strSource, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "Buttons Abbrechen und Übernehmen"
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        ' Both buttons close the form in the same way. Only the value put into strClose tells code
        ' that reads it whether the user cancelled or accepted.
        strClose = "Abbrechen"
        Me.Close()
    End Sub


    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        strClose = "Uebernehmen"
        Me.Close()
    End Sub
#End Region

#Region "Adressen Default Buttons"
    ''' <summary>
    ''' Opens the lookup dialog modally with Aussensteuerung set. Only DialogResult.Yes triggers a
    ''' refresh: the address cross-reference data is reloaded first, then the named setting is read
    ''' again. The Using block disposes the dialog in both cases.
    ''' </summary>
    Private Sub btnAnrede_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmAnreden
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("ANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Anreden")
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same pattern as the salutation button: a Yes result reloads the address
    ''' cross-reference data, then re-reads "TITEL".
    ''' </summary>
    Private Sub btnTitel_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmTitel
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("TITEL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Titel")
        End Try
    End Sub


    ''' <summary>
    ''' Two settings are re-read after a Yes result, "ORT" and "PFPOSTLEITZAHL". The place combo and
    ''' the postcode combo both draw on place data in dsCrossRefAdressen.
    ''' </summary>
    Private Sub btnOrte_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmOrte
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("ORT")
                    Call subLesenSettings("PFPOSTLEITZAHL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Orte")
        End Try
    End Sub

    ''' <summary>
    ''' A Yes result reloads the address cross-reference data and then re-reads "ADRESSGRUPPE". Any
    ''' other result leaves everything unchanged.
    ''' </summary>
    Private Sub btnGruppe_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmAdressGruppen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("ADRESSGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Adress-Gruppen")
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same refresh sequence as the other address buttons, re-reading "BRIEFANREDE"
    ''' after a Yes result.
    ''' </summary>
    Private Sub btnBriefanrede_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmBriefanreden
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("BRIEFANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefanreden")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same refresh sequence, re-reading "BRIEFGRUSS" after a Yes result.
    ''' </summary>
    Private Sub btnBriefgruss_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmBriefgruesse
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefAdressen()
                    Call subLesenSettings("BRIEFGRUSS")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")
        End Try
    End Sub
#End Region

#Region "Artikel Default Buttons"
    ''' <summary>
    ''' The unit dialog can change all three unit lists, so the sales, purchase and stock settings
    ''' are re-read after the article cross-reference data. subEKLager_MeGruppe then reapplies the
    ''' unit group filter to the refreshed lists.
    ''' </summary>
    Private Sub btnMe_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmMe
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefArtikel()
                    Call subLesenSettings("VKME")
                    Call subLesenSettings("EKME")
                    Call subLesenSettings("LAGERME")

                    Call subEKLager_MeGruppe()

                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Mengeneinheiten")
        End Try
    End Sub

    ''' <summary>
    ''' A Yes result reloads the article cross-reference data and re-reads only
    ''' "ARTIKELWARENGRUPPE".
    ''' </summary>
    Private Sub btnWarengruppe_Click(sender As Object, e As EventArgs)
        Try
            Using frm As New frmWarenGruppen
                frm.Aussensteuerung = True
                frm.ShowDialog()
                If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Call subCrossRefArtikel()
                    Call subLesenSettings("ARTIKELWARENGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Warengruppe")
        End Try
    End Sub
#End Region

#Region "Ort"
    ''' <summary>
    ''' A right-click switches the combo between the short "Ort" display and the long "LongOrt"
    ''' display. Rows are sorted by SRF_1 first, then by the displayed column.
    ''' </summary>
    Private Sub cbOrt_MouseDown(sender As Object, e As MouseEventArgs) Handles cbOrt.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                ' Focus is set first so that the later LostFocus handler runs and restores the
                ' short display.
                cbOrt.Focus()

                Dim intOrtIdent As Integer
                ' The selected OrtIdent is captured before the rebinding, because assigning a new
                ' DataSource replaces the current selection. CInt turns a missing selection
                ' (Nothing) into 0.
                intOrtIdent = CInt(cbOrt.SelectedValue)

                If cbOrt.DisplayMember = "Ort" Then
                    Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("Orte"))
                    dvOrte.Sort = "SRF_1, LongOrt"
                    With cbOrt
                        ' BeginUpdate and EndUpdate suppress redrawing while the source, members
                        ' and selection are swapped. The saved ident is then reselected in the new
                        ' view.
                        .BeginUpdate()
                        .DataSource = dvOrte
                        .DisplayMember = "LongOrt"
                        .ValueMember = "OrtIdent"
                        .SelectedValue = intOrtIdent
                        .EndUpdate()
                    End With
                Else
                    Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("Orte"))
                    dvOrte.Sort = "SRF_1, Ort"
                    With cbOrt
                        .BeginUpdate()
                        .DataSource = dvOrte
                        .DisplayMember = "Ort"
                        .ValueMember = "OrtIdent"
                        .SelectedValue = intOrtIdent
                        .EndUpdate()
                    End With

                End If
            End If
        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "cbOrt_MouseDown", CStr(Err.Number), Err.Description, "Mausbetätigung beim Feld Ort"}
            Call fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbOrt_LostFocus(sender As Object, e As EventArgs) Handles cbOrt.LostFocus
        ' Only DisplayMember is reset, so the data source and sort from the last right-click stay
        ' in place. For example, after switching to long, the list keeps its "SRF_1, LongOrt"
        ' order but shows "Ort". The next right-click sees "Ort" and switches to long again.
        cbOrt.DisplayMember = "Ort"
    End Sub
#End Region

#Region "Postleitzahl"
    ''' <summary>
    ''' Works like the place combo but on the "PFPostleitzahlen" table, sorted by SRF and then by
    ''' "Postleitzahl" or "LongPlz". The selected OrtIdent is kept across the rebinding in the same
    ''' way.
    ''' </summary>
    Private Sub cbPFPostleitzahl_MouseDown(sender As Object, e As MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                cbPFPostleitzahl.Focus()

                Dim intOrtIdent As Integer
                intOrtIdent = CInt(cbPFPostleitzahl.SelectedValue)

                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("PFPostleitzahlen"))
                    dvOrte.Sort = "SRF, LongPlz"
                    With cbPFPostleitzahl
                        .BeginUpdate()
                        .DataSource = dvOrte
                        .DisplayMember = "LongPlz"
                        .ValueMember = "OrtIdent"
                        .SelectedValue = intOrtIdent
                        .EndUpdate()
                    End With
                Else
                    Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("PFPostleitzahlen"))
                    dvOrte.Sort = "SRF, Postleitzahl"
                    With cbPFPostleitzahl
                        .BeginUpdate()
                        .DataSource = dvOrte
                        .DisplayMember = "Postleitzahl"
                        .ValueMember = "OrtIdent"
                        .SelectedValue = intOrtIdent
                        .EndUpdate()
                    End With

                End If
            End If
        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "cbPFPostleitzahl_MouseDown", CStr(Err.Number), Err.Description, "Mausbetätigung beim Feld PFPlz"}
            Call fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPFPlz_LostFocus(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.LostFocus
        ' Leaving the field resets only DisplayMember to the short postcode, so the next
        ' right-click switches back to the long form.
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
    End Sub

#End Region

    '=================================================================================================
    ' RadioButtons Positionenspalte Drucken
    '=================================================================================================
    Private Sub rbSysPosSpalteChgJa_CheckedChanged(sender As Object, e As EventArgs)

        ' The checkbox's enabled state follows the Ja radio button only while intStart is 1. At
        ' other times a change of the radio button leaves the checkbox as it is.
        If intStart = 1 Then
            If rbSysPosSpalteChgJa.Checked = True Then
                chbPosSpalteDrucken.Enabled = True
            Else
                chbPosSpalteDrucken.Enabled = False
            End If
        End If

    End Sub

    '=================================================================================================
    ' Me 
    '=================================================================================================
    Public Sub subEKLager_MeGruppe()
        Try
            ' Filtering happens only while Start is 1, so both unit views keep their current
            ' filter otherwise.
            If Start = 1 Then
                Dim strMeGruppe As String = Nothing

                ' If no sales unit is chosen (value 0), or its MeIdent is not found in "MeVK",
                ' strMeGruppe stays Nothing. Find needs the view sorted by MeIdent, which the line
                ' before sets.
                If cbVKMe.SelectedValue <> 0 Then
                    Dim dv As New DataView(dsCrossRefArtikel.Tables("MeVK"))
                    dv.Sort = "MeIdent"
                    Dim intRowIndex As Integer = dv.Find(cbVKMe.SelectedValue)
                    If intRowIndex <> -1 Then strMeGruppe = CStr(dv(intRowIndex)("MeGruppe"))
                End If

                ' Keeps units of the sales unit's group plus those of group 'VB'. For example,
                ' group GEW gives "MeGruppe = 'GEW' OR MeGruppe = 'VB'". When strMeGruppe is
                ' Nothing, VB concatenates it as an empty string, so only 'VB' rows and rows with
                ' an empty group remain.
                dvEK.RowFilter = "MeGruppe = '" + strMeGruppe + "' OR MeGruppe = 'VB'"
                dvLager.RowFilter = "MeGruppe = '" + strMeGruppe + "' OR MeGruppe = 'VB'"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The filter is applied first, then both purchase and stock selections are cleared to 0, so no
    ''' unit from the previous group stays selected after the lists narrow.
    ''' </summary>
    Private Sub cbVKMe_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbVKMe.SelectedValueChanged
        Call subEKLager_MeGruppe()

        cbEKMe.SelectedValue = 0
        cbLagerMe.SelectedValue = 0
    End Sub

    '=============================================================================================================
    ' RefreshTimer
    '=============================================================================================================
    Private Sub chbRefreshAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles chbRefreshAktiv.CheckedChanged
        ' The refresh cycle can be edited only while automatic refresh is checked. Unchecking it
        ' disables the field but keeps its value.
        If chbRefreshAktiv.Checked Then
            nupRefreshZyklus.Enabled = True
        Else
            nupRefreshZyklus.Enabled = False
        End If
    End Sub
End Class
