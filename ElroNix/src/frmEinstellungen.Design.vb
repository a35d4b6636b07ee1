' Option Compare Text makes string comparisons in this file case-insensitive, including the
' DisplayMember = "Ort" test in cbOrt_MouseDown. With Option Infer Off, every local here is
' declared with an explicit As clause.
Option Compare Text
Option Explicit On
Option Infer Off
Partial Public Class frmEinstellungen

#Region "Lesen und Schreiben Design"

    ''' <summary>
    ''' Restores the splitter position of every SplitContainer on the settings form from stored
    ''' integers, using one key per container in the form "frmEinstellungen_&lt;name&gt;_SD". A
    ''' stored 0 means "nothing saved yet", so the container keeps its current designer distance.
    ''' Any other value replaces that distance. Each key is read twice, once for the test and once
    ''' for the assignment, and subSchreibenDesignSettings must write under the same key strings for
    ''' a position to survive.
    ''' </summary>
    Public Sub subLesenDesignSettingsSplitContainer()
        ' All assignments share one Try with an empty Catch. If SplitterDistance rejects a stored
        ' value, for example one that is too large for the container's current size, it throws.
        ' Restoration then stops silently at that line: containers above it are already restored,
        ' and those below it keep their designer distances.
        Try
            ' Worked example: if fctReadInt32 yields 250 for frmEinstellungen_scSicherheit_SD, the
            ' If returns 250 and the splitter moves there. If it yields 0, the If returns
            ' scSicherheit.SplitterDistance itself, so the assignment leaves the splitter where it
            ' is.
            scSicherheit.SplitterDistance = If(fctReadInt32("frmEinstellungen_scSicherheit_SD") = 0, scSicherheit.SplitterDistance, fctReadInt32("frmEinstellungen_scSicherheit_SD"))
            scNKStammdaten1.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKStammdaten1_SD") = 0, scNKStammdaten1.SplitterDistance, fctReadInt32("frmEinstellungen_scNKStammdaten1_SD"))
            scNKStammdaten2.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKStammdaten2_SD") = 0, scNKStammdaten2.SplitterDistance, fctReadInt32("frmEinstellungen_scNKStammdaten2_SD"))
            scNKAdressen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAdressen_SD") = 0, scNKAdressen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAdressen_SD"))
            scNKArtikel.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKArtikel_SD") = 0, scNKArtikel.SplitterDistance, fctReadInt32("frmEinstellungen_scNKArtikel_SD"))
            scNKLieferanten.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKLieferanten_SD") = 0, scNKLieferanten.SplitterDistance, fctReadInt32("frmEinstellungen_scNKLieferanten_SD"))
            scNKDokumente1.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKDokumente1_SD") = 0, scNKDokumente1.SplitterDistance, fctReadInt32("frmEinstellungen_scNKDokumente1_SD"))
            scNKDokumente2.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKDokumente2_SD") = 0, scNKDokumente2.SplitterDistance, fctReadInt32("frmEinstellungen_scNKDokumente2_SD"))
            scNKRechnungen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKRechnungen_SD") = 0, scNKRechnungen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKRechnungen_SD"))
            scNKGutschriften.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKGutschriften_SD") = 0, scNKGutschriften.SplitterDistance, fctReadInt32("frmEinstellungen_scNKGutschriften_SD"))
            scNKAngebote.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAngebote_SD") = 0, scNKAngebote.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAngebote_SD"))
            scNKLieferscheine.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKLieferscheine_SD") = 0, scNKLieferscheine.SplitterDistance, fctReadInt32("frmEinstellungen_scNKLieferscheine_SD"))
            scNKAuftBest.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKAuftBest_SD") = 0, scNKAuftBest.SplitterDistance, fctReadInt32("frmEinstellungen_scNKAuftBest_SD"))
            scNKBestellungen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scNKBestellungen_SD") = 0, scNKBestellungen.SplitterDistance, fctReadInt32("frmEinstellungen_scNKBestellungen_SD"))
            scQualitaeten.SplitterDistance = If(fctReadInt32("frmEinstellungen_scQualitaeten_SD") = 0, scQualitaeten.SplitterDistance, fctReadInt32("frmEinstellungen_scQualitaeten_SD"))
            scLager.SplitterDistance = If(fctReadInt32("frmEinstellungen_scLager_SD") = 0, scLager.SplitterDistance, fctReadInt32("frmEinstellungen_scLager_SD"))
            scPreise__Rabatte.SplitterDistance = If(fctReadInt32("frmEinstellungen_scPreise__Rabatte_SD") = 0, scPreise__Rabatte.SplitterDistance, fctReadInt32("frmEinstellungen_scPreise__Rabatte_SD"))
            scRabatte__Format.SplitterDistance = If(fctReadInt32("frmEinstellungen_scRabatte__Format_SD") = 0, scRabatte__Format.SplitterDistance, fctReadInt32("frmEinstellungen_scRabatte__Format_SD"))
            scFormatierungPreise.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFormatierungPreise_SD") = 0, scFormatierungPreise.SplitterDistance, fctReadInt32("frmEinstellungen_scFormatierungPreise_SD"))
            scFormatierungRabatte.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFormatierungRabatte_SD") = 0, scFormatierungRabatte.SplitterDistance, fctReadInt32("frmEinstellungen_scFormatierungRabatte_SD"))
            scFormatierungAllgemeines.SplitterDistance = If(fctReadInt32("frmEinstellungen_scformatierungallgemeines_SD") = 0, scFormatierungAllgemeines.SplitterDistance, fctReadInt32("frmEinstellungen_scformatierungallgemeines_SD"))
            scFormatierungSkonto.SplitterDistance = If(fctReadInt32("frmEinstellungen_scformatierungskonto_SD") = 0, scFormatierungSkonto.SplitterDistance, fctReadInt32("frmEinstellungen_scformatierungskonto_SD"))
            scDefaultArtikel.SplitterDistance = If(fctReadInt32("frmEinstellungen_scDefaultArtikel_SD") = 0, scDefaultArtikel.SplitterDistance, fctReadInt32("frmEinstellungen_scDefaultArtikel_SD"))
            scArtikelMeAlle.SplitterDistance = If(fctReadInt32("frmEinstellungen_scArtikelMeAlle_SD") = 0, scArtikelMeAlle.SplitterDistance, fctReadInt32("frmEinstellungen_scArtikelMeAlle_SD"))
            scEKMe__LagerMe.SplitterDistance = If(fctReadInt32("frmEinstellungen_scEKMe__LagerMe_SD") = 0, scEKMe__LagerMe.SplitterDistance, fctReadInt32("frmEinstellungen_scEKMe__LagerMe_SD"))
            scRabattBasis__RabattArt.SplitterDistance = If(fctReadInt32("frmEinstellungen_scRabattBasis__RabattArt_SD") = 0, scRabattBasis__RabattArt.SplitterDistance, fctReadInt32("frmEinstellungen_scRabattBasis__RabattArt_SD"))
            scArtikelSteuerung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scArtikelSteuerung_SD") = 0, scArtikelSteuerung.SplitterDistance, fctReadInt32("frmEinstellungen_scArtikelSteuerung_SD"))
            scDefaultAdressen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scDefaultAdressen_SD") = 0, scDefaultAdressen.SplitterDistance, fctReadInt32("frmEinstellungen_scDefaultAdressen_SD"))
            scTyp__Format.SplitterDistance = If(fctReadInt32("frmEinstellungen_scTyp__Format_SD") = 0, scTyp__Format.SplitterDistance, fctReadInt32("frmEinstellungen_scTyp__Format_SD"))
            scAdressenSteuerung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scAdressenSteuerung_SD") = 0, scAdressenSteuerung.SplitterDistance, fctReadInt32("frmEinstellungen_scAdressenSteuerung_SD"))
            scStamm__Positionen.SplitterDistance = If(fctReadInt32("frmEinstellungen_scStamm__Positionen_SD") = 0, scStamm__Positionen.SplitterDistance, fctReadInt32("frmEinstellungen_scStamm__Positionen_SD"))
            scPositionen__Datenanpassung.SplitterDistance = If(fctReadInt32("frmEinstellungen_scPositionen__Datenanpassung_SD") = 0, scPositionen__Datenanpassung.SplitterDistance, fctReadInt32("frmEinstellungen_scPositionen__Datenanpassung_SD"))

            ' The same zero-means-keep rule applies; the expression is only wrapped onto two
            ' lines.
            scFENBETO.SplitterDistance = If(fctReadInt32("frmEinstellungen_scFENBETO_SD") = 0,
                    scFENBETO.SplitterDistance, fctReadInt32("frmEinstellungen_scFENBETO_SD"))


            ' Same rule here. The read key ends in "Grafik_SD" and has to stay equal to the key
            ' written for scSteuerung__Grafiken further down.
            scSteuerung__Grafiken.SplitterDistance = If(fctReadInt32("frmEinstellungen_scSteuerung__Grafik_SD") = 0, scSteuerung__Grafiken.SplitterDistance, fctReadInt32("frmEinstellungen_scSteuerung__Grafik_SD"))


            ' The keys for the scAll_ containers are spelled "scALL_" with upper-case letters, and
            ' the writer uses the identical spelling, so the keys differ in case from the control
            ' names.
            scAll_Steuerung__Grafiken.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_Steuerung__Grafiken_SD") = 0, scAll_Steuerung__Grafiken.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_Steuerung__Grafiken_SD"))

            scAll_StrgGrafiken__Drucken.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_StrgGrafiken__Drucken_SD") = 0, scAll_StrgGrafiken__Drucken.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_StrgGrafiken__Drucken_SD"))


            scAll_Kopf__Folgeseiten.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_Kopf__Folgeseiten_SD") = 0, scAll_Kopf__Folgeseiten.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_Kopf__Folgeseiten_SD"))


            scAll_Folgeseiten__Fuss.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_Folgeseiten__Fuss_SD") = 0, scAll_Folgeseiten__Fuss.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_Folgeseiten__Fuss_SD"))

            scAll_Infoblock__KopfFuss.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_Infoblock__KopfFuss_SD") = 0, scAll_Infoblock__KopfFuss.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_Infoblock__KopfFuss_SD"))


            scALL_Grafikangaben__Bild.SplitterDistance = If(fctReadInt32("frmEinstellungen_scALL_Grafikangaben__Bild_SD") = 0, scALL_Grafikangaben__Bild.SplitterDistance, fctReadInt32("frmEinstellungen_scALL_Grafikangaben__Bild_SD"))


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Saves the window size and location, every splitter distance, and the column layout of
    ''' dgvFENBETO and dgvFENBETODetails. Values are written in a fixed sequence, and any exception
    ''' stops the remaining writes and shows an error dialog. The keys for the splitters must match
    ''' those read in subLesenDesignSettingsSplitContainer.
    ''' </summary>
    Public Sub subSchreibenDesignSettings()
        Try
            Dim i As Integer
            ' While bolSizeReset is True the method returns before writing anything, so the stored
            ' values stay as they are instead of being replaced by the form's current layout.
            If bolSizeReset = True Then
                Exit Sub
            End If
            ' Size and Location use their own typed writers. subLesenDesignSettingsSplitContainer
            ' does not read these two keys.
            subWriteSize("frmEinstellungen_Size", Me.Size)
            subWritePoint("frmEinstellungen_Location", Me.Location)
            ' The value written is whatever distance each splitter has right now, including
            ' distances the reader left at their designer value. A splitter whose distance really
            ' is 0 would therefore be read back as "not saved" and keep its designer value.
            subWriteInt32("frmEinstellungen_scSicherheit_SD", scSicherheit.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKStammdaten1_SD", scNKStammdaten1.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKStammdaten2_SD", scNKStammdaten2.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKAdressen_SD", scNKAdressen.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKArtikel_SD", scNKArtikel.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKLieferanten_SD", scNKLieferanten.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKDokumente1_SD", scNKDokumente1.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKDokumente2_SD", scNKDokumente2.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKRechnungen_SD", scNKRechnungen.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKGutschriften_SD", scNKGutschriften.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKAngebote_SD", scNKAngebote.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKLieferscheine_SD", scNKLieferscheine.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKAuftBest_SD", scNKAuftBest.SplitterDistance)
            subWriteInt32("frmEinstellungen_scNKBestellungen_SD", scNKBestellungen.SplitterDistance)
            subWriteInt32("frmEinstellungen_scLager_SD", scLager.SplitterDistance)
            subWriteInt32("frmEinstellungen_scQualitaeten_SD", scQualitaeten.SplitterDistance)
            subWriteInt32("frmEinstellungen_scPreise__Rabatte_SD", scPreise__Rabatte.SplitterDistance)
            subWriteInt32("frmEinstellungen_scRabatte__Format_SD", scRabatte__Format.SplitterDistance)
            subWriteInt32("frmEinstellungen_scFormatierungPreise_SD", scFormatierungPreise.SplitterDistance)
            subWriteInt32("frmEinstellungen_scFormatierungRabatte_SD", scFormatierungRabatte.SplitterDistance)
            subWriteInt32("frmEinstellungen_scFormatierungAllgemeines_SD", scFormatierungAllgemeines.SplitterDistance)
            subWriteInt32("frmEinstellungen_scFormatierungSkonto_SD", scFormatierungSkonto.SplitterDistance)
            subWriteInt32("frmEinstellungen_scDefaultArtikel_SD", scDefaultArtikel.SplitterDistance)
            subWriteInt32("frmEinstellungen_scArtikelMeAlle_SD", scArtikelMeAlle.SplitterDistance)
            subWriteInt32("frmEinstellungen_scEKMe__LagerMe_SD", scEKMe__LagerMe.SplitterDistance)
            subWriteInt32("frmEinstellungen_scRabattBasis__RabattArt_SD", scRabattBasis__RabattArt.SplitterDistance)
            subWriteInt32("frmEinstellungen_scArtikelSteuerung_SD", scArtikelSteuerung.SplitterDistance)
            subWriteInt32("frmEinstellungen_scDefaultAdressen_SD", scDefaultAdressen.SplitterDistance)
            subWriteInt32("frmEinstellungen_scTyp__Format_SD", scTyp__Format.SplitterDistance)
            subWriteInt32("frmEinstellungen_scAdressenSteuerung_SD", scAdressenSteuerung.SplitterDistance)
            subWriteInt32("frmEinstellungen_scStamm__Positionen_SD", scStamm__Positionen.SplitterDistance)
            subWriteInt32("frmEinstellungen_scPositionen__Datenanpassung_SD", scPositionen__Datenanpassung.SplitterDistance)
            subWriteInt32("frmEinstellungen_scFENBETO_SD", scFENBETO.SplitterDistance)
            subWriteInt32("frmEinstellungen_scSteuerung__Grafik_SD", scSteuerung__Grafiken.SplitterDistance)

            subWriteInt32("frmEinstellungen_scALL_Steuerung__Grafiken_SD", scAll_Steuerung__Grafiken.SplitterDistance)
            subWriteInt32("frmEinstellungen_scALL_StrgGrafiken__Drucken_SD", scAll_StrgGrafiken__Drucken.SplitterDistance)

            subWriteInt32("frmEinstellungen_scALL_Infoblock__KopfFuss_SD", scAll_Infoblock__KopfFuss.SplitterDistance)

            subWriteInt32("frmEinstellungen_scALL_Kopf__Folgeseiten_SD", scAll_Kopf__Folgeseiten.SplitterDistance)

            subWriteInt32("frmEinstellungen_scALL_Folgeseiten__Fuss_SD", scAll_Folgeseiten__Fuss.SplitterDistance)

            subWriteInt32("frmEinstellungen_scALL_Grafikangaben__Bild_SD", scALL_Grafikangaben__Bild.SplitterDistance)

            i = 0
            ' Builds one string per grid. Columns are joined by ";" and each column is written as
            ' Name:DisplayIndex:Width. Worked example: column "Nr" at display position 0 and width
            ' 60, plus column "Text" at position 1 and width 200, give "Nr:0:60;Text:1:200". The
            ' capacity of 2000 is only the starting buffer; the builder grows beyond it if needed.
            Dim sbTmp As New Text.StringBuilder(2000)
            Dim col As DataGridViewColumn

            i = 0
            ' Enumeration follows the Columns collection order, not the order on screen.
            ' DisplayIndex is stored separately so that a user's column reordering can be told
            ' apart from the collection order.
            For Each col In dgvFENBETO.Columns
                i += 1
                ' i counts the columns so that ";" goes only between entries, never before the
                ' first one. For a grid with no columns the stored string is empty.
                If i <> 1 Then sbTmp.Append(";")
                ' The format stays splittable only if column names contain neither ":" nor ";".
                ' DisplayIndex and Width are integers and cannot contain either character.
                sbTmp.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next

            ' The whole layout of dgvFENBETO is stored as a single string under the "_SI" key.
            subWriteString("frmEinstellungen_dgvFENBETO_SI", sbTmp.ToString)

            Dim sbTmp1 As New Text.StringBuilder(2000)
            Dim col1 As DataGridViewColumn

            ' The details grid uses its own builder, and its counter is reset to 0 so that its
            ' first entry again gets no leading separator.
            i = 0
            For Each col1 In dgvFENBETODetails.Columns
                i += 1
                If i <> 1 Then sbTmp1.Append(";")
                sbTmp1.Append(col1.Name.ToString & ":" & col1.DisplayIndex.ToString & ":" & col1.Width.ToString)
            Next

            subWriteString("frmEinstellungen_dgvFENBETODetails_SI", sbTmp1.ToString)

        Catch ex As Exception
            ' The error array holds the form name, a label for the failing step, Err.Number and
            ' Err.Description from the VB Err object, and a German message text. All of it is
            ' passed to fctShowMessageError.
            Dim strError() As String = _
            {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, _
             "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strError, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' strClose is set before Close so that the value "Abbrechen" is already in place when the
    ''' form's closing events run.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "Abbrechen"
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler is the counterpart of btnAbbrechen_Click and differs only in the value
    ''' "Uebernehmen" left in strClose.
    ''' </summary>
    Private Sub btnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        strClose = "Uebernehmen"
        Me.Close()
    End Sub


    ''' <summary>
    ''' Opens the salutation editor modally with Aussensteuerung set to True. Only a DialogResult of
    ''' Yes leads to a refresh: first subCrossRefAdressen is called, then the ANREDE setting is
    ''' re-read. Any other result leaves this form unchanged. The Using block disposes the dialog
    ''' once it returns.
    ''' </summary>
    Private Sub btnAnrede_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmAnreden
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("ANREDE")
                End If
            End Using
        Catch ex As Exception
            ' Any exception lands here, including one from the refresh calls after the dialog, and
            ' only this generic text is shown while the exception details are dropped.
            MessageBox.Show("Fehler beim Aufruf der Anreden")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for titles: modal editor, refresh only on Yes, address
    ''' cross-reference data first, then the TITEL setting.
    ''' </summary>
    Private Sub btnTitel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmTitel
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("TITEL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Titel")
        End Try

    End Sub

    ''' <summary>
    ''' Editing places refreshes two settings after the address cross-reference data is rebuilt: ORT
    ''' and PFPOSTLEITZAHL.
    ''' </summary>
    Private Sub btnOrte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmOrte
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("ORT")
                    subLesenSettings("PFPOSTLEITZAHL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Orte")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for address groups, and on Yes re-reads the ADRESSGRUPPE setting
    ''' after subCrossRefAdressen.
    ''' </summary>
    Private Sub btnGruppe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmAdressGruppen
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("ADRESSGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Adress-Gruppen")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for letter salutations, and on Yes re-reads the BRIEFANREDE
    ''' setting.
    ''' </summary>
    Private Sub btnBriefanrede_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmBriefanreden
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("BRIEFANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefanreden")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for letter closings, and on Yes re-reads the BRIEFGRUSS setting.
    ''' </summary>
    Private Sub btnBriefgruss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmBriefgruesse
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                    subLesenSettings("BRIEFGRUSS")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")
        End Try

    End Sub

    ''' <summary>
    ''' Units of measure belong to the article data, so on Yes subCrossRefArtikel runs instead of
    ''' the address refresh. Then the three unit settings are re-read. subEKLager_MeGruppe runs
    ''' last, after VKME, EKME and LAGERME are all current again.
    ''' </summary>
    Private Sub btnMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmMe
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefArtikel()
                    subLesenSettings("VKME")
                    subLesenSettings("EKME")
                    subLesenSettings("LAGERME")
                    subEKLager_MeGruppe()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Mengeneinheiten")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for product groups: the article cross-reference data first, then
    ''' the ARTIKELWARENGRUPPE setting.
    ''' </summary>
    Private Sub btnWarengruppe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using frmTmp As New frmWarenGruppen
                frmTmp.Aussensteuerung = True
                frmTmp.ShowDialog()
                If frmTmp.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefArtikel()
                    subLesenSettings("ARTIKELWARENGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Warengruppe")
        End Try

    End Sub

    ''' <summary>
    ''' A right-click switches cbOrt between the short "Ort" text and the long "LongOrt" text of the
    ''' same Orte table, and keeps the selected OrtIdent. Worked example: while "Ort" is shown, a
    ''' right-click binds a new view sorted by SRF_1 and then LongOrt, and shows LongOrt. Other
    ''' mouse buttons do nothing here.
    ''' </summary>
    Private Sub cbOrt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown
        Try
            Dim iTemp As Integer
            Dim dv As DataView
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The combo box takes the focus first, so leaving it later raises LostFocus, which
                ' sets the display back to the short text.
                Me.cbOrt.Focus()
                ' The selection is saved before the DataSource is replaced, because rebinding
                ' changes it. If nothing is selected, SelectedValue is Nothing and converts to 0,
                ' so afterwards only a row with OrtIdent 0 could be selected.
                iTemp = cbOrt.SelectedValue
                ' Because of Option Compare Text, this test is case-insensitive.
                If cbOrt.DisplayMember = "Ort" Then
                    dv = New DataView(dsCrossRefAdressen.Tables("Orte"))
                    dv.Sort = "SRF_1, LongOrt"
                    ' BeginUpdate and EndUpdate suppress repainting while the source, the display
                    ' member and the value member change. SelectedValue is set again only after
                    ' ValueMember, so it is matched against OrtIdent.
                    cbOrt.BeginUpdate()
                    cbOrt.DataSource = dv
                    cbOrt.DisplayMember = "LongOrt"
                    cbOrt.ValueMember = "OrtIdent"
                    cbOrt.SelectedValue = iTemp
                    cbOrt.EndUpdate()
                Else
                    ' Any DisplayMember other than "Ort" leads here, so the list returns to the
                    ' short text sorted by SRF_1 and then Ort.
                    dv = New DataView(dsCrossRefAdressen.Tables("Orte"))
                    dv.Sort = "SRF_1, Ort"
                    cbOrt.BeginUpdate()
                    cbOrt.DataSource = dv
                    cbOrt.DisplayMember = "Ort"
                    cbOrt.ValueMember = "OrtIdent"
                    cbOrt.SelectedValue = iTemp
                    cbOrt.EndUpdate()
                End If
            End If
        Catch ex As Exception
            ' The same error pattern is used as in subSchreibenDesignSettings, shown with an
            ' exclamation icon instead of a hand icon.
            Dim strError() As String = _
            {Me.Name, "cbOrt_MouseDown", Err.Number, Err.Description, _
             "Mausbetätigung beim Feld Ort"}
            fctShowMessageError(strError, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the field always switches the display back to "Ort", but the DataSource is not
    ''' rebound. After a right-click the view therefore stays sorted by SRF_1 and LongOrt while
    ''' showing short names. The next right-click sees "Ort" and switches to the long form again.
    ''' </summary>
    Private Sub cbOrt_LostFocus(sender As Object, e As EventArgs) Handles cbOrt.LostFocus
        cbOrt.DisplayMember = "Ort"
    End Sub

End Class
