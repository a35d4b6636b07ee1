' Handles the display and dialog parts of an article form: it switches four price grids between
' two column layouts, shortens unit names in narrow combo boxes, mirrors the article titles into a
' large label, filters stock grids by the selected row, and opens note and customer-price dialogs.
' Each layout toggle flips a stored boolean setting and then re-applies it, so the choice is kept
' and the grid shows it at once. The note and customer-price paths share one pattern: a permission
' check through ZRAlle with a module code and an action string, then either a refusal message or a
' dialog filled from the current grid row. Customer prices can also be narrowed by a group list
' whose filter text is held in strLoadGroupFilter and applied by subGroupFilter. Because Option
' Compare Text is in effect, string comparisons made with the = operator here, such as action
' codes and the show-all entry text, ignore case.
Option Compare Text

Partial Public Class frmArtikelSng_20160905
    Inherits Form

#Region "diverse subs"
    ''' <summary>
    ''' Applies the stored layout to the article discount grid. When the setting under key
    ''' frmArtikelSng_dgvArtikelRabatte_Aktiv is true, the validity-date and lock columns are
    ''' hidden, the active column is shown and AR_QualID1 stretches to fill the width. When it is
    ''' false the opposite columns show and AR_QualID1 stops auto-sizing. Any exception raised while
    ''' setting the columns is caught and discarded without a message.
    ''' </summary>
    Sub subArtikelRabatte_Aktiv()
        '-----------------------------------------------
        'Artikelrabatte 
        '-----------------------------------------------
        Try
            If subReadBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv", "A"c, Nothing) Then
                dgvArtikelRabatte.Columns("AR_GueltigVon").Visible = False
                dgvArtikelRabatte.Columns("AR_GueltigBis").Visible = False
                dgvArtikelRabatte.Columns("AR_Sperre").Visible = False
                dgvArtikelRabatte.Columns("AR_Aktiv").Visible = True
                dgvArtikelRabatte.Columns("AR_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgvArtikelRabatte.Columns("AR_GueltigVon").Visible = True
                dgvArtikelRabatte.Columns("AR_GueltigBis").Visible = True
                dgvArtikelRabatte.Columns("AR_Sperre").Visible = True
                dgvArtikelRabatte.Columns("AR_Aktiv").Visible = False
                dgvArtikelRabatte.Columns("AR_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the current setting, writes its negation back under the same key, then re-applies the
    ''' layout, so each click alternates between the two views. The read has to happen before the
    ''' write because the new value is derived from the old one.
    ''' </summary>
    Private Sub cmstArtikelRabatte_miAnzeigeArt_Click(sender As Object, e As EventArgs) Handles cmstArtikelRabatte_miAnzeigeArt.Click
        subWriteBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv", Not subReadBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv", "A"c, Nothing), "A"c, Nothing)
        subArtikelRabatte_Aktiv()
    End Sub

    ''' <summary>
    ''' Same two-layout switch as the discount grid, applied to the special-price grid. Here
    ''' SP_QualID2 sizes to its displayed cells in the date layout, and errors are shown in a
    ''' message box instead of being dropped.
    ''' </summary>
    Sub subSonderPreise_Aktiv()
        '-----------------------------------------------
        'Sonderpreise 
        '-----------------------------------------------
        Try
            If subReadBoolean("frmArtikelSng_dgvSonderPreise_Aktiv", "A"c, Nothing) Then
                dgvSonderPreise.Columns("SP_GueltigVon").Visible = False
                dgvSonderPreise.Columns("SP_GueltigBis").Visible = False
                dgvSonderPreise.Columns("SP_Sperre").Visible = False
                dgvSonderPreise.Columns("SP_Aktiv").Visible = True
                dgvSonderPreise.Columns("SP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgvSonderPreise.Columns("SP_GueltigVon").Visible = True
                dgvSonderPreise.Columns("SP_GueltigBis").Visible = True
                dgvSonderPreise.Columns("SP_Sperre").Visible = True
                dgvSonderPreise.Columns("SP_Aktiv").Visible = False
                dgvSonderPreise.Columns("SP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Flips the special-price layout setting and applies it straight away, so the grid and the
    ''' stored value stay in step.
    ''' </summary>
    Private Sub cmstSonderpreise_miAnzeigeArt_Click(sender As Object, e As EventArgs) Handles cmstSonderPreise_miAnzeigeArt.Click
        subWriteBoolean("frmArtikelSng_dgvSonderPreise_Aktiv", Not subReadBoolean("frmArtikelSng_dgvSonderPreise_Aktiv", "A"c, Nothing), "A"c, Nothing)
        subSonderPreise_Aktiv()
    End Sub

    ''' <summary>
    ''' Same switch for the customer-price grid, keyed by frmArtikelSng_dgvKundenPreise_Aktiv.
    ''' KP_QualID2 fills the width in the active layout and sizes to its displayed cells otherwise.
    ''' </summary>
    Sub subKundenPreise_Aktiv()
        '-----------------------------------------------
        'Kundenpreise
        '-----------------------------------------------
        Try
            If subReadBoolean("frmArtikelSng_dgvKundenPreise_Aktiv", "A"c, Nothing) Then
                dgvKundenPreise.Columns("KP_GueltigVon").Visible = False
                dgvKundenPreise.Columns("KP_GueltigBis").Visible = False
                dgvKundenPreise.Columns("KP_Sperre").Visible = False
                dgvKundenPreise.Columns("KP_Aktiv").Visible = True
                dgvKundenPreise.Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgvKundenPreise.Columns("KP_GueltigVon").Visible = True
                dgvKundenPreise.Columns("KP_GueltigBis").Visible = True
                dgvKundenPreise.Columns("KP_Sperre").Visible = True
                dgvKundenPreise.Columns("KP_Aktiv").Visible = False
                dgvKundenPreise.Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the customer-price layout setting and then re-applies it. The read must come before
    ''' the write.
    ''' </summary>
    Private Sub cmstKundenpreise_miAnzeigeArt_Click(sender As Object, e As EventArgs) Handles cmstKundenpreise_miAnzeigeArt.Click
        subWriteBoolean("frmArtikelSng_dgvKundenPreise_Aktiv", Not subReadBoolean("frmArtikelSng_dgvKundenPreise_Aktiv", "A"c, Nothing), "A"c, Nothing)
        subKundenPreise_Aktiv()
    End Sub

    ''' <summary>
    ''' Same switch for the standard-price grid. As in the discount grid, APS_QualID1 stops
    ''' auto-sizing in the date layout. Because the method is Public, other code can call it to
    ''' re-apply the stored layout.
    ''' </summary>
    Public Sub subArtikelPreiseStd_Aktiv()
        '-----------------------------------------------
        'Preise
        '-----------------------------------------------
        Try
            If subReadBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv", "A"c, Nothing) Then
                dgvArtikelPreiseStd.Columns("APS_GueltigVon").Visible = False
                dgvArtikelPreiseStd.Columns("APS_GueltigBis").Visible = False
                dgvArtikelPreiseStd.Columns("APS_Sperre").Visible = False
                dgvArtikelPreiseStd.Columns("APS_Aktiv").Visible = True
                dgvArtikelPreiseStd.Columns("APS_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgvArtikelPreiseStd.Columns("APS_GueltigVon").Visible = True
                dgvArtikelPreiseStd.Columns("APS_GueltigBis").Visible = True
                dgvArtikelPreiseStd.Columns("APS_Sperre").Visible = True
                dgvArtikelPreiseStd.Columns("APS_Aktiv").Visible = False
                dgvArtikelPreiseStd.Columns("APS_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Flips the standard-price layout setting and redraws the columns to match the new value.
    ''' </summary>
    Private Sub cmstArtikelPreiseStd_miAnzeigeArt_Click(sender As Object, e As EventArgs) Handles cmstArtikelPreiseStd_miAnzeigeArt.Click
        subWriteBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv", Not subReadBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv", "A"c, Nothing), "A"c, Nothing)
        subArtikelPreiseStd_Aktiv()
    End Sub
    ''' <summary>
    ''' Chooses the display text for each of the three unit combo boxes on its own. A box narrower
    ''' than 120 pixels shows the short unit name and a wider one shows the full name. For example,
    ''' a width of 119 shows MeBezeichnungKurz, while 120 shows MeBezeichnung.
    ''' </summary>
    Sub subBreiteMeStandard()

        If cbVKMe.Size.Width < 120 Then
            cbVKMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbVKMe.DisplayMember = "MeBezeichnung"
        End If

        If cbEKMe.Size.Width < 120 Then
            cbEKMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbEKMe.DisplayMember = "MeBezeichnung"
        End If

        If cbLagerMe.Size.Width < 120 Then
            cbLagerMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbLagerMe.DisplayMember = "MeBezeichnung"
        End If

    End Sub

    ''' <summary>
    ''' Re-evaluates the display member whenever any of the three unit boxes is resized, but only
    ''' while Start equals 1. With any other value of Start, resizing leaves the display member
    ''' unchanged.
    ''' </summary>
    Private Sub StdMe_Resize(sender As Object, e As EventArgs) Handles _
cbVKMe.Resize,
cbEKMe.Resize,
cbLagerMe.Resize
        If Start = 1 Then subBreiteMeStandard()
    End Sub

    ''' <summary>
    ''' Builds the label text from the first title and appends the second title and the series name,
    ''' each preceded by " // ", only when it is not empty. For example, titles "A" and "" with
    ''' series "S" give "A // S". IIf evaluates both branches, which does no harm here because both
    ''' are plain strings.
    ''' </summary>
    Sub subGrossschrift()
        ' aufbereiten der Kontrolle "Grossschrift" die nur ausgabe ist.
        lblGrossschrift.Text = txbArtikelbezeichnung1.Text &
            IIf(txbArtikelbezeichnung2.Text.Length = 0, "", " // " & txbArtikelbezeichnung2.Text) &
            IIf(txbSerienbezeichnung.Text.Length = 0, "", " // " & txbSerienbezeichnung.Text)
    End Sub

    ''' <summary>
    ''' Keeps the label in step with every edit to any of the three text boxes it is built from.
    ''' </summary>
    Private Sub Grossschrift(sender As Object, e As EventArgs) Handles _
        txbArtikelbezeichnung1.TextChanged,
        txbArtikelbezeichnung2.TextChanged,
        txbSerienbezeichnung.TextChanged

        subGrossschrift()

    End Sub
#End Region

#Region "diverse"
    Private Sub btnArtikelnummer_Click(sender As Object, e As EventArgs) Handles btnArtikelnummer.Click

        Dim SSForm As Form
        For Each SSForm In Application.OpenForms
        Next

    End Sub

    Private Sub cbFENBETO_TextChanged(sender As Object, e As EventArgs) Handles cbFENBETO.TextChanged
        Try
            If intStart = 1 Then ' damit direkt beim Laden des Formulars noch nicht durchlaufen wird
                ' Window redrawing stays locked for the whole rebuild. It is unlocked on the
                ' normal path and again in the catch block, so an error does not leave the form
                ' frozen.
                cLockUpdate.LockWindow(Me.Handle, True)

                ' The page named FENBETODaten is checked for, and TCReiter is removed, before the FENBETO
                ' data is built again.
                For i As Integer = 0 To tcStammdaten.TabCount - 1
                    If tcStammdaten.TabPages(i).Name = "FENBETODaten" Then
                        tcStammdaten.TabPages.Remove(TCReiter)
                    End If
                Next

                ' With no selection, SelectedValue is Nothing, which compares as 0, so the FENBETO
                ' page stays removed.
                If cbFENBETO.SelectedValue > 0 Then
                    ' Loads the feature metadata for all fields, then restyles the controls. The
                    ' last style argument is True only when strAktion is DEL.
                    subFENBETOMeta_Data("Alle")

                    ' Diese Sub überprüft wenn es aufgerufen wird, alle einzelnen Zusatzfelder 
                    subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
                    tcAlleZusatzdaten.SelectedIndex = 0
                    ' Index 4 is the fifth page of tcStammdaten, so reordering the tabs changes
                    ' which page this jumps to.
                    tcStammdaten.SelectedIndex = 4
                End If

                cLockUpdate.LockWindow(Me.Handle, False)
            End If
        Catch ex As Exception
            ' Unlocks redrawing first so the error dialog and the form can paint.
            cLockUpdate.LockWindow(Me.Handle, False)
            Const strNameSubFunction As String = "cbFENBETO_TextChanged"
            Const cMessageText As String = "Fehler beim Ändern der Sachmerkmale"
            ' The error details go to fctShowMessageError as a five-element array in this order:
            ' form name, method name, error number, description and message text. The other error
            ' handlers in this form use the same layout.
            Dim strReturnMessageError() As String = {Me.Name, strNameSubFunction, CStr(Err.Number), Err.Description, cMessageText}
            fctShowMessageError(strReturnMessageError, "Ändern Sachmerkmale", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters the stock positions each time a cell of the variant grid gets focus, but only once
    ''' intStart is 1.
    ''' </summary>
    Private Sub dgvArtikelVarianten_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvArtikelVarianten.CellEnter
        If intStart = 1 Then
            AktualisierenLagerPositionen()
        End If
    End Sub

    ''' <summary>
    ''' Restricts bsZusatzLager to the rows whose ArtikelvariantenIdent equals the identifier in the
    ''' current variant row. Nothing changes when there is no current row or when AV_QualID1 holds
    ''' Nothing, so the previous filter stays in place.
    ''' </summary>
    Sub AktualisierenLagerPositionen()

        Try
            '===================================================================
            'aktualisiert in Abhänigkeit der Filterbedingungen die Lager Positionen
            '-------------------------------------------------------------------
            If dgvArtikelVarianten.CurrentRow IsNot Nothing Then
                If dgvArtikelVarianten.CurrentRow.Cells("AV_QualID1").Value Is Nothing Then
                Else
                    Dim intArtVarianIdent As String = dgvArtikelVarianten.CurrentRow.Cells("AV_ArtikelvariantenIdent").Value.ToString
                    ' The identifier goes into the filter without quotes and is compared as a
                    ' number. For example, identifier 17 yields ArtikelvariantenIdent = 17.
                    Dim strCriteria As String = "ArtikelvariantenIdent = " & intArtVarianIdent
                    bsZusatzLager.Filter = strCriteria
                End If
            End If

        Catch ex As Exception
            Const strNameSubFunction As String = "AktualisierenLagerPositionen"
            Const cMessageText As String = "Fehler beim Aktualisieren der Lager-Positionen"
            Dim strReturnMessageError() As String = {Me.Name, strNameSubFunction, CStr(Err.Number), Err.Description, cMessageText}
            fctShowMessageError(strReturnMessageError, "Aktualisieren Lager-Positionen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Refilters the stock exceptions each time a cell of the stock grid gets focus, once intStart
    ''' is 1.
    ''' </summary>
    Private Sub dgvLager_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLager.CellEnter
        If intStart = 1 Then
            AktualisierenLagerAusnahmen()
        End If
    End Sub

    ''' <summary>
    ''' Filters the exceptions binding source to the LagerIdent of the current stock row. If there
    ''' is no current row, or the ident cell holds Nothing, the previous filter is left in place.
    ''' </summary>
    Sub AktualisierenLagerAusnahmen()

        Try
            '===================================================================                
            'aktualisiert in Abhänigkeit der Filterbedingungen die Lager Ausnahmen
            '-------------------------------------------------------------------
            If dgvLager.CurrentRow IsNot Nothing Then
                If dgvLager.CurrentRow.Cells("LAG_LagerIdent").Value Is Nothing Then
                Else
                    Dim strLagerIdent As String = dgvLager.CurrentRow.Cells("LAG_LagerIdent").Value.ToString
                    ' Unlike the variant filter, the value here is quoted and compared as text.
                    ' For example, ident 5 gives LagerIdent = '5'.
                    Dim strCriteria As String = "LagerIdent = '" & strLagerIdent & "'"
                    bsZusatzLagerAusnahmen.Filter = strCriteria
                End If
            End If

        Catch ex As Exception
            Const strNameSubFunction As String = "AktualisierenLagerAusnahmen"
            Const cMessageText As String = "Fehler beim Aktualisieren der Lager-Ausnahmen"
            Dim strReturnMessageError() As String = {Me.Name, strNameSubFunction, CStr(Err.Number), Err.Description, cMessageText}
            fctShowMessageError(strReturnMessageError, "Aktualisieren Lager-Ausnahmen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Gives every tab page that exists at call time in the three tab controls the same Gainsboro
    ''' background.
    ''' </summary>
    Sub subHintergrundTabControl()

        ' setzt die Hintergrundfarbe des Tabcontrols 
        For a As Integer = 0 To tcStammdaten.TabCount - 1
            tcStammdaten.TabPages(a).BackColor = System.Drawing.Color.Gainsboro
        Next

        For a As Integer = 0 To tcZusatzinfos.TabCount - 1
            tcZusatzinfos.TabPages(a).BackColor = System.Drawing.Color.Gainsboro
        Next

        For a As Integer = 0 To tcAlleZusatzdaten.TabCount - 1
            tcAlleZusatzdaten.TabPages(a).BackColor = System.Drawing.Color.Gainsboro
        Next

    End Sub
#End Region

#Region "Notizen--MultiArtikel"
    Private Sub dgvNotizen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNotizen.CellDoubleClick
        Try
            ' Row index -1 is the header row, so double-clicking a header does nothing. With an
            ' empty note list, fctLeeresDGV is called instead of opening the editor.
            If e.RowIndex >= 0 Then
                If bsNotizenMultiArtikel.Count = 0 Then
                    fctLeeresDGV("Notizen")
                Else
                    subShowNotizen("EDIT")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the note dialog for one action code after checking the ART_NOT permission for that
    ''' action. NEW only needs the article identifier. Every other action takes both identifiers
    ''' from the current note row.
    ''' </summary>
    Private Sub subShowNotizen(strAktion As String)

        ' The Using block disposes the dialog on every exit path, including the early Exit Sub
        ' when no row is selected.
        Using frmNeueNotizSNG As New frmNotizenSng

        If ZRAlle("ART_NOT", strAktion, False) = False Then
            subZRMeldundNoAccessAlle(strAktion)
        Else
            Dim strAllgemeinIdent As String = Nothing
            Dim strNotizenIdent As String = Nothing

            If strAktion = "NEW" Then
                strAllgemeinIdent = intArtikelIdent
            Else
                If dgvNotizen.CurrentRow Is Nothing Then
                    fctLeeresDGV("Notizen")
                    ' Leaves before any cell is read, because CurrentRow is Nothing.
                    Exit Sub
                End If
                strAllgemeinIdent = dgvNotizen.CurrentRow.Cells("AllgemeinIdent").Value.ToString
                strNotizenIdent = dgvNotizen.CurrentRow.Cells("NotizenIdent").Value.ToString
            End If

            ' The dialog receives its parameters packed into Tag as
            ' action;Artikel;noteIdent;generalIdent. For a new note on article 42 this is
            ' NEW;Artikel;;42, because the note ident is still Nothing and concatenates as an
            ' empty string.
            frmNeueNotizSNG.Tag = strAktion & ";" & "Artikel" & ";" & strNotizenIdent & ";" & strAllgemeinIdent
            frmNeueNotizSNG.NotizenSng_Artikelnummer = _01txbArtikelnummer.Text
            frmNeueNotizSNG.NotizenSng_ArtikelBezeichnung1 = txbArtikelbezeichnung1.Text
            frmNeueNotizSNG.NotizenSng_ArtikelBezeichnung2 = txbArtikelbezeichnung2.Text

            ' Shown modally with this form as owner, so code here continues only after the note
            ' dialog closes.
            frmNeueNotizSNG.ShowDialog(Me)
        End If
        End Using
    End Sub

    Private Sub cmstNotizen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miBearbeiten.Click
        subShowNotizen("EDIT")
    End Sub

    Private Sub cmstNotizen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miNeu.Click
        subShowNotizen("NEW")
    End Sub

    Private Sub cmstNotizen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miLoeschen.Click
        subShowNotizen("DEL")
    End Sub

    Private Sub cmstNotizen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miKopieren.Click
        subShowNotizen("COPY")
    End Sub

    Private Sub dgvNotizen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvNotizen.KeyDown
        ' Enter, Delete and Insert map to edit, delete and new. Setting Handled keeps the grid
        ' from also handling the key itself.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowNotizen("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowNotizen("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowNotizen("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Enables edit, copy and delete only when at least one note is bound. It then switches off
    ''' every item, New included, whose action the user is not permitted to perform. The permission
    ''' checks run after the count check, so they can only disable items.
    ''' </summary>
    Private Sub cmstNotizen_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstNotizen.Opening

        If bsNotizenMultiArtikel.Count = 0 Then
            cmstNotizen_miBearbeiten.Enabled = False
            cmstNotizen_miKopieren.Enabled = False
            cmstNotizen_miLoeschen.Enabled = False
        Else
            cmstNotizen_miBearbeiten.Enabled = True
            cmstNotizen_miKopieren.Enabled = True
            cmstNotizen_miLoeschen.Enabled = True
        End If

        If ZRAlle("ART_NOT", "NEW", False) = False Then cmstNotizen_miNeu.Enabled = False
        If ZRAlle("ART_NOT", "EDIT", False) = False Then cmstNotizen_miBearbeiten.Enabled = False
        If ZRAlle("ART_NOT", "COPY", False) = False Then cmstNotizen_miKopieren.Enabled = False
        If ZRAlle("ART_NOT", "DEL", False) = False Then cmstNotizen_miLoeschen.Enabled = False

    End Sub
#End Region

#Region "KundenPreise--MultiArtikel"
    Private Sub dgvKundenpreise_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvKundenPreise.CellDoubleClick
        Try
            ' Header double-clicks are ignored. An empty customer-price list reports through
            ' fctLeeresDGV instead of opening the dialog.
            If e.RowIndex >= 0 Then
                If bsKundenPreiseMultiArtikel.Count = 0 Then
                    fctLeeresDGV("Kundenpreise")
                Else
                    subShowKundenpreise("EDIT")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the customer-price dialog for one action after a permission check on ART_KUP. NEW
    ''' passes price identifier 0 and the article identifier. Other actions copy the price, article
    ''' and variant identifiers from the current row and end early when there is none. The dialog
    ''' opens only if a sales unit is present and, for NEW, at least one unblocked variant exists.
    ''' </summary>
    Private Sub subShowKundenpreise(strAktion As String)
        ' Stays 0 for NEW and is compared with each variant's identifier below when the lock flag
        ' is worked out.
        Dim intArtVarianIdent As Integer = 0

        Using frmKundenpreiseSNG As New frmKundenpreiseArtikelSng

            If ZRAlle("ART_KUP", strAktion, False) = False Then
                subZRMeldundNoAccessAlle(strAktion)
            Else
                If strAktion = "NEW" Then
                    frmKundenpreiseSNG.KundenpreiseSng_KundenpreisIdent = 0
                    frmKundenpreiseSNG.KundenpreiseSng_AllgemeinIdent = intArtikelIdent

                Else
                    If dgvKundenPreise.CurrentRow Is Nothing Then
                        fctLeeresDGV("Kundenpreise")
                        Exit Sub
                    End If
                    frmKundenpreiseSNG.KundenpreiseSng_KundenpreisIdent = dgvKundenPreise.CurrentRow.Cells("KP_KundenPreisIdent").Value
                    frmKundenpreiseSNG.KundenpreiseSng_AllgemeinIdent = dgvKundenPreise.CurrentRow.Cells("KP_ArtikelIdent").Value
                    intArtVarianIdent = dgvKundenPreise.CurrentRow.Cells("KP_ArtikelvariantenIdent").Value
                End If

                frmKundenpreiseSNG.KundenpreiseSng_Gruppe = "Artikel"
                frmKundenpreiseSNG.KundenpreiseSng_Aktion = strAktion
                frmKundenpreiseSNG.KundenpreiseSng_Artikelnummer = _01txbArtikelnummer.Text
                frmKundenpreiseSNG.KundenpreiseSng_ArtikelBezeichnung1 = txbArtikelbezeichnung1.Text
                frmKundenpreiseSNG.KundenpreiseSng_ArtikelBezeichnung2 = txbArtikelbezeichnung2.Text


                ' The first element of fctMeAlle's result is handed to the dialog as its sales
                ' unit.
                Dim objMe = fctMeAlle(dsArtikelSng, dsMeStaffel)
                frmKundenpreiseSNG.KundenpreiseSng_VKMe = objMe(0)

                If fctVKMeVorhanden() Then
                    ' übergibt den Status ob Variante gesperrt ist oder nicht
                    Dim blnSperreVariante As Boolean = False
                    Dim intAnzahlGesperrt As Integer = 0
                    Dim intAnzahlNichtGesperrt As Integer = 0

                    ' Counts the blocked and unblocked variants over the table's current,
                    ' non-deleted rows, which a default DataView shows. It sets the lock flag when
                    ' the selected price row's variant is blocked. For example, variant 3 blocked
                    ' and variant 5 open, with a price on variant 3, gives counts 1 and 1 and a
                    ' lock flag of True.
                    For Each drvVariante As DataRowView In New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
                        If drvVariante.Item("Sperre") = True Then
                            intAnzahlGesperrt += 1
                        Else
                            intAnzahlNichtGesperrt += 1
                        End If

                        If drvVariante.Item("Sperre") = True _
                        And drvVariante.Item("ArtikelvariantenIdent") = intArtVarianIdent Then blnSperreVariante = True

                    Next
                    frmKundenpreiseSNG.VariantenSperre = blnSperreVariante

                    ' The missing-variant message appears only for NEW when every variant is
                    ' blocked or none exist. Edit, copy and delete still open the dialog in that
                    ' case.
                    If intAnzahlNichtGesperrt = 0 And strAktion = "NEW" Then
                        MessageBox.Show("Bevor Sie Veränderungen an den Kundenpreisen vornehmen," _
                                        & vbNewLine & "muss eine Variante aufgenommen werden!",
                                            "Variante fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else

                        ' Shown modally without an owner, unlike the note dialog.
                        frmKundenpreiseSNG.ShowDialog()

                    End If
                Else
                    ' Reached when fctVKMeVorhanden reports no sales unit. No dialog opens for any
                    ' action.
                    MessageBox.Show("Kundenpreis kann nicht aufgerufen werden," _
                                    & vbNewLine & "da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" _
                                    & vbNewLine & vbNewLine & "Bitte Eintragung kontrollieren!",
                                    "Kontrolle Verkaufs-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            End If
        End Using
    End Sub

    Private Sub cmstKundenPreise_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstKundenpreise_miBearbeiten.Click
        subShowKundenpreise("EDIT")
    End Sub

    Private Sub cmstKundenPreise_miNeu_Click(sender As Object, e As EventArgs) Handles cmstKundenpreise_miNeu.Click
        subShowKundenpreise("NEW")
    End Sub

    Private Sub cmstKundenPreise_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstKundenpreise_miLoeschen.Click
        subShowKundenpreise("DEL")
    End Sub

    Private Sub cmstKundenPreise_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstKundenpreise_miKopieren.Click
        subShowKundenpreise("COPY")
    End Sub

    Private Sub dgvKundenPreise_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvKundenPreise.KeyDown
        ' Same key mapping as the note grid. Marking the key handled stops the grid from
        ' processing it as well.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowKundenpreise("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowKundenpreise("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowKundenpreise("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Same enabling rules as the note menu, checked against the ART_KUP permissions and the
    ''' customer-price binding source count.
    ''' </summary>
    Private Sub cmstKundenPreise_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstKundenpreise.Opening

        If bsKundenPreiseMultiArtikel.Count = 0 Then
            cmstKundenpreise_miBearbeiten.Enabled = False
            cmstKundenpreise_miKopieren.Enabled = False
            cmstKundenpreise_miLoeschen.Enabled = False
        Else
            cmstKundenpreise_miBearbeiten.Enabled = True
            cmstKundenpreise_miKopieren.Enabled = True
            cmstKundenpreise_miLoeschen.Enabled = True
        End If

        If ZRAlle("ART_KUP", "NEW", False) = False Then cmstKundenpreise_miNeu.Enabled = False
        If ZRAlle("ART_KUP", "EDIT", False) = False Then cmstKundenpreise_miBearbeiten.Enabled = False
        If ZRAlle("ART_KUP", "COPY", False) = False Then cmstKundenpreise_miKopieren.Enabled = False
        If ZRAlle("ART_KUP", "DEL", False) = False Then cmstKundenpreise_miLoeschen.Enabled = False

    End Sub

    Private Sub lbxGrouped_MouseDown(sender As Object, e As MouseEventArgs) Handles lbxGrouped.MouseDown
        ' Each right click rebuilds the list from the field chosen by intLoadGroup and then
        ' toggles that field. Successive right clicks therefore alternate between
        ' GroupedBezeichnung and GroupedNummer.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            subLoadGroup()
        End If
    End Sub

    Private Sub lbxGroup_SelectedValueChanged(sender As Object, e As EventArgs) Handles lbxGrouped.SelectedValueChanged

        ' The "-- Alle anzeigen --" entry is recognised by its text: the list is sorted, and a
        ' group text may sort before it.
        If lbxGrouped.Text = "-- Alle anzeigen --" Then
            ' An empty filter makes subGroupFilter remove any filter, so all customer prices show
            ' again together with their address numbers.
            strLoadGroupFilter = ""
            subGroupFilter()
            dgvKundenPreise.Columns("KP_Adressennummer").Visible = True
        Else
            ' Single quotes are doubled so that a group text such as A'B stays a valid literal.
            ' The text is matched against both group columns, so the filter works whichever field
            ' the list was built from.
            Dim strGroup As String = lbxGrouped.Text.Replace("'", "''")
            strLoadGroupFilter = "GroupedBezeichnung = '" & strGroup & "' OR GroupedNummer = '" & strGroup & "'"
            subGroupFilter()
            ' The address number column is hidden while a single group is shown.
            dgvKundenPreise.Columns("KP_Adressennummer").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Applies strLoadGroupFilter to the customer-price binding source, or removes any filter when
    ''' the string is empty.
    ''' </summary>
    Sub subGroupFilter()
        '===============================================
        If strLoadGroupFilter <> "" Then
            bsKundenPreiseMultiArtikel.Filter = strLoadGroupFilter

        Else
            bsKundenPreiseMultiArtikel.RemoveFilter()

        End If
        '===============================================
    End Sub

    ''' <summary>
    ''' Fills the list with the show-all entry plus each distinct value of the chosen group column
    ''' from the customer-price rows. Deleted rows are skipped because reading their fields throws.
    ''' </summary>
    Sub subLoadGroup()
        Try
            '===============================================
            lbxGrouped.Items.Clear()
            ' With Sorted set, all entries are kept in alphabetical order, and the show-all entry
            ' is sorted among them instead of staying first.
            lbxGrouped.Sorted = True
            ' BeginUpdate suspends repainting until EndUpdate while the entries are added.
            lbxGrouped.BeginUpdate()
            lbxGrouped.Items.Add("-- Alle anzeigen --")
            Dim strText As String = Nothing

            If intLoadGroup = 1 Then
                strText = "GroupedBezeichnung"
            Else
                strText = "GroupedNummer"
            End If

            ' Für jede Zeile im DataSet wird geschaut, ob der gesuchte Wert schon in der ListBox vorhanden ist
            For Each rowKunde As DataRow In dsKundenPreiseMultiArtikel.Tables("KundenPreise").Rows
                If rowKunde.RowState <> DataRowState.Deleted Then
                    ' für ein schnelles voranschreiten, dürfen keine doppelten Werte aufgenommen werden
                    If Not lbxGrouped.Items.Contains(rowKunde.Item(strText).ToString) Then
                        lbxGrouped.Items.Add(rowKunde.Item(strText).ToString)
                    End If
                End If
            Next

            ' aktualisieren des Feldes mit dem Liste der Gruppen
            '---------------------------------------                
            lbxGrouped.EndUpdate()

            '===============================================
            ' entfernen des Filters der auch automatisch die DataGridView gefüllt hat
            subGroupFilter()
            ' The filter is removed explicitly whatever subGroupFilter did, so the grid shows
            ' every row before a group is chosen.
            bsKundenPreiseMultiArtikel.RemoveFilter()

            ' Toggles the field for the next rebuild only after this one has used the current
            ' value.
            If intLoadGroup = 1 Then
                intLoadGroup = 2
            Else
                intLoadGroup = 1
            End If
            ' Selecting the show-all entry raises SelectedValueChanged. That handler clears
            ' strLoadGroupFilter and shows all customer prices, so after a reload the grid is never
            ' left filtered by a group that may no longer be listed.
            lbxGrouped.SelectedItem = "-- Alle anzeigen --"
            dgvKundenPreise.Columns("KP_Adressennummer").Visible = True

        Catch ex As Exception
            ' Errors while filling the list are reported through the same five-part error array
            ' used elsewhere in this form.
            Const strNameSubFunction As String = "subLoadGroup"
            Const cMessageText As String = "Fehler beim Füllen der ListBox mit Gruppen"
            Dim strReturnMessageError() As String = {Me.Name, strNameSubFunction, CStr(Err.Number), Err.Description, cMessageText}
            fctShowMessageError(strReturnMessageError, "Aktualisieren der Gruppen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region


End Class
