' Option Compare Text makes every string comparison in this class case-insensitive, including the
' action codes and the tab page name test. The methods switch the price and discount grids between
' two column layouts using stored boolean settings, pick short or long unit names by combo width,
' and build the headline from the designation fields. They also rebuild the feature tab when the
' selection changes, filter dependent binding sources to the current variant or warehouse row, and
' open note and customer-price dialogs. Those dialogs are opened with an action string after a
' rights check. Grid and combo handlers run only while the start flags equal 1, and each toggle
' writes its setting before the apply method reads it back.
Option Compare Text

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

#Region "Grunddaten - Events"


    ''' <summary>
    ''' Reads the stored flag for this grid under scope "A". True shows only the AR_Aktiv column and
    ''' hides the validity and lock columns; False does the reverse. Any exception, such as an
    ''' unknown column name, is swallowed without a message, while the three sibling methods below
    ''' show ex.Message.
    ''' </summary>
    Public Sub subArtikelRabatte_Aktiv()

        Try

            If modSettings.subReadBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv", "A"c, Nothing) Then
                With dgvArtikelRabatte
                    .Columns("AR_GueltigVon").Visible = False
                    .Columns("AR_GueltigBis").Visible = False
                    .Columns("AR_Sperre").Visible = False
                    .Columns("AR_Aktiv").Visible = True

                    ' In the Aktiv layout AR_QualID1 takes the width freed by the hidden columns;
                    ' the other layout sets None, so it keeps a fixed width.
                    .Columns("AR_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                End With
            Else
                With dgvArtikelRabatte
                    .Columns("AR_GueltigVon").Visible = True
                    .Columns("AR_GueltigBis").Visible = True
                    .Columns("AR_Sperre").Visible = True
                    .Columns("AR_Aktiv").Visible = False

                    .Columns("AR_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.None

                End With
            End If

        Catch ex As Exception
            '' Hier bewusst keine Meldung zurück
        End Try

    End Sub

    ''' <summary>
    ''' Flips the stored flag by reading it, negating it and writing it back under the same key and
    ''' scope. The apply method runs afterwards because it reads the setting again; calling it first
    ''' would show the old layout.
    ''' </summary>
    Private Sub cmstArtikelRabatte_miAnzeigeArt_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstArtikelRabatte_miAnzeigeArt.Click

        modSettings.subWriteBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv",
                                    Not modSettings.subReadBoolean("frmArtikelSng_dgvArtikelRabatte_Aktiv", "A"c, Nothing),
                                    "A"c, Nothing)

        subArtikelRabatte_Aktiv()

    End Sub

    ''' <summary>
    ''' Same two layouts as the discount grid, for the SP_ columns. In the dated layout SP_QualID2
    ''' sizes to the content of the displayed rows (DisplayedCells) instead of None. Errors are
    ''' shown with ex.Message.
    ''' </summary>
    Public Sub subSonderPreise_Aktiv()

        Try

            If modSettings.subReadBoolean("frmArtikelSng_dgvSonderPreise_Aktiv", "A"c, Nothing) Then
                With dgvSonderPreise
                    .Columns("SP_GueltigVon").Visible = False
                    .Columns("SP_GueltigBis").Visible = False
                    .Columns("SP_Sperre").Visible = False
                    .Columns("SP_Aktiv").Visible = True

                    .Columns("SP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                End With
            Else
                With dgvSonderPreise
                    .Columns("SP_GueltigVon").Visible = True
                    .Columns("SP_GueltigBis").Visible = True
                    .Columns("SP_Sperre").Visible = True
                    .Columns("SP_Aktiv").Visible = False

                    .Columns("SP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the special-price flag, then reapplies the layout; the order is required for the
    ''' same reason as in the discount toggle.
    ''' </summary>
    Private Sub cmstSonderpreise_miAnzeigeArt_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstSonderPreise_miAnzeigeArt.Click

        modSettings.subWriteBoolean("frmArtikelSng_dgvSonderPreise_Aktiv",
                                    Not modSettings.subReadBoolean("frmArtikelSng_dgvSonderPreise_Aktiv", "A"c, Nothing),
                                    "A"c, Nothing)

        subSonderPreise_Aktiv()

    End Sub

    ''' <summary>
    ''' Customer-price grid variant of the layout switch: KP_Aktiv only when the flag is True, the
    ''' validity and lock columns otherwise, with KP_QualID2 switching between Fill and
    ''' DisplayedCells.
    ''' </summary>
    Public Sub subKundenPreise_Aktiv()

        Try

            If modSettings.subReadBoolean("frmArtikelSng_dgvKundenPreise_Aktiv", "A"c, Nothing) Then
                With dgvKundenPreise
                    .Columns("KP_GueltigVon").Visible = False
                    .Columns("KP_GueltigBis").Visible = False
                    .Columns("KP_Sperre").Visible = False
                    .Columns("KP_Aktiv").Visible = True

                    .Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With
            Else
                With dgvKundenPreise
                    .Columns("KP_GueltigVon").Visible = True
                    .Columns("KP_GueltigBis").Visible = True
                    .Columns("KP_Sperre").Visible = True
                    .Columns("KP_Aktiv").Visible = False

                    .Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the negated customer-price flag, then calls subKundenPreise_Aktiv so the grid matches
    ''' the new value.
    ''' </summary>
    Private Sub cmstKundenpreise_miAnzeigeArt_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstKundenpreise_miAnzeigeArt.Click

        modSettings.subWriteBoolean("frmArtikelSng_dgvKundenPreise_Aktiv",
                                    Not modSettings.subReadBoolean("frmArtikelSng_dgvKundenPreise_Aktiv", "A"c, Nothing),
                                    "A"c, Nothing)

        subKundenPreise_Aktiv()

    End Sub

    ''' <summary>
    ''' Standard-price grid variant. Like the discount grid, APS_QualID1 switches between Fill and
    ''' None, but errors are shown here instead of swallowed.
    ''' </summary>
    Public Sub subArtikelPreiseStd_Aktiv()

        Try

            If modSettings.subReadBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv", "A"c, Nothing) Then
                With dgvArtikelPreiseStd
                    .Columns("APS_GueltigVon").Visible = False
                    .Columns("APS_GueltigBis").Visible = False
                    .Columns("APS_Sperre").Visible = False
                    .Columns("APS_Aktiv").Visible = True

                    .Columns("APS_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With
            Else
                With dgvArtikelPreiseStd
                    .Columns("APS_GueltigVon").Visible = True
                    .Columns("APS_GueltigBis").Visible = True
                    .Columns("APS_Sperre").Visible = True
                    .Columns("APS_Aktiv").Visible = False

                    .Columns("APS_QualID1").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Toggle for the standard-price layout: write the negated flag first, then apply it.
    ''' </summary>
    Private Sub cmstArtikelPreiseStd_miAnzeigeArt_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstArtikelPreiseStd_miAnzeigeArt.Click

        modSettings.subWriteBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv",
                                    Not modSettings.subReadBoolean("frmArtikelSng_dgvArtikelPreiseStd_Aktiv", "A"c, Nothing),
                                    "A"c, Nothing)

        subArtikelPreiseStd_Aktiv()

    End Sub

#End Region

#Region " Standard-Mengeneinheiten - Events "

    ''' <summary>
    ''' Each of the three unit combos is decided on its own width. Below 120 it shows
    ''' MeBezeichnungKurz, otherwise MeBezeichnung. A combo 100 wide gets the short name, while one
    ''' exactly 120 wide already gets the long name.
    ''' </summary>
    Public Sub subBreiteMeStandard()

        '' VK-Mengeneinheit
        If cbVKMe.Size.Width < 120 Then
            cbVKMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbVKMe.DisplayMember = "MeBezeichnung"
        End If

        '' EK-Mengeneinheit
        If cbEKMe.Size.Width < 120 Then
            cbEKMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbEKMe.DisplayMember = "MeBezeichnung"
        End If

        '' Lager-Mengeneinheit
        If cbLagerMe.Size.Width < 120 Then
            cbLagerMe.DisplayMember = "MeBezeichnungKurz"
        Else
            cbLagerMe.DisplayMember = "MeBezeichnung"
        End If

    End Sub

    ''' <summary>
    ''' A single handler serves all three combos and reruns the width check for all of them. It is
    ''' gated by Start, whereas the grid handlers in this class test intStart.
    ''' </summary>
    Private Sub StdMe_Resize(ByVal sender As System.Object, e As System.EventArgs) Handles cbVKMe.Resize, cbEKMe.Resize, cbLagerMe.Resize

        If Start = 1 Then
            subBreiteMeStandard()
        End If

    End Sub

#End Region

#Region " Kopf-Daten - Events"

    '' Grossschrift
    '' Erstellung der Grossschrift
    Public Sub subGrossschrift()
        ' Parts 2 and 3 are appended with " // " only when they are non-empty. For example,
        ' "Tisch", "" and "Eiche" give "Tisch // Eiche". An empty first designation with a second
        ' one "X" gives " // X".
        lblGrossschrift.Text = txbArtikelbezeichnung1.Text &
                                IIf(txbArtikelbezeichnung2.Text.Length = 0, "", " // " & txbArtikelbezeichnung2.Text) &
                                IIf(txbSerienbezeichnung.Text.Length = 0, "", " // " & txbSerienbezeichnung.Text)
    End Sub

    ''' <summary>
    ''' Any change in one of the three designation fields rebuilds the whole headline.
    ''' </summary>
    Private Sub Grossschrift(ByVal sender As System.Object, e As System.EventArgs) Handles txbArtikelbezeichnung2.TextChanged, txbArtikelbezeichnung1.TextChanged, txbSerienbezeichnung.TextChanged
        subGrossschrift()
    End Sub

    '' Test
    Private Sub btnArtikelnummer_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnArtikelnummer.Click

        Dim clsForm As Form

        For Each clsForm In Application.OpenForms
        Next

    End Sub

    ' Drop-down list: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbFENBETO_TextChanged(ByVal sender As System.Object, e As System.EventArgs) Handles cbFENBETO.SelectedIndexChanged

        Try

            ' Runs only when intStart = 1. Redrawing of the form is locked while the tab pages are
            ' rebuilt, and it is unlocked again on the normal path and in the Catch block.
            If intStart = 1 Then

                '' Bildaufbaufreigabe für ActiveForm setzen
                cLockUpdate.LockWindow(Handle, True)

                '' Reiter DatenFENBETO entfernen, damit vorherige Eingaben im Reiter aufgerufen einen Fehler verursachen.
                Dim intLoop As Integer
                With Me
                    ' Removes TCReiter whenever a page named FENBETODaten is present, so the feature
                    ' page is only shown again for a valid selection below.
                    For intLoop = 0 To tcStammdaten.TabCount - 1
                        If tcStammdaten.TabPages(intLoop).Name = "FENBETODaten" Then
                            tcStammdaten.TabPages.Remove(TCReiter)
                        End If
                    Next

                    ' Only a selected value greater than 0 loads the feature metadata and shows
                    ' the feature page again. Otherwise the page stays removed.
                    If cbFENBETO.SelectedValue > 0 Then

                        '' Auswahl für die Sachmerkmalparameter
                        subFENBETOMeta_Data("Alle")

                        '' StyleAndEvents aller Controls anpassen
                        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))

                        '' TabControl Sachmerkmale anzeigen
                        tcAlleZusatzdaten.SelectedIndex = 0

                        '' Reiter auswählen
                        tcStammdaten.SelectedIndex = 4

                    End If
                End With

                '' Bildaufbaufreigabe für ActiveForm zurücknehmen
                cLockUpdate.LockWindow(Me.Handle, False)

            End If

        Catch ex As Exception
            ' Releases the redraw lock first so the form can repaint behind the error message.
            cLockUpdate.LockWindow(Me.Handle, False)

            Dim strCaption As String = "Ändern Sachmerkmale"

            ' The message array holds the form name, the method name, Err.Number, Err.Description
            ' and a fixed text, and is shown with the Information icon.
            Dim strErrorMessage() As String = {Name, "cbFENBETO_TextChanged",
                                               CStr(Err.Number), Err.Description,
                                               "Fehler beim Ändern der Sachmerkmale"}

            Call fctShowMessageError(strErrorMessage,
                                     strCaption,
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Information,
                                     MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

#Region " Varianten - Events"

#Region "Filtern von Lager-Positionen nach Varianten"
    Private Sub dgvArtikelVarianten_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelVarianten.CellEnter

        ' Entering any cell of a variant row refilters the warehouse positions to that variant.
        If intStart = 1 Then

            '' Lager-Positionen aktualisieren
            AktualisierenLagerPositionen()

        End If

    End Sub

    ''' <summary>
    ''' Leaves bsZusatzLager.Filter unchanged when there is no current row or when AV_QualID1 is
    ''' Nothing, so the previous filter stays active. The guard checks AV_QualID1, but the filter
    ''' value is read from AV_ArtikelvariantenIdent.
    ''' </summary>
    Public Sub AktualisierenLagerPositionen()

        Try
            '' dgvLagerPositionen
            '' Filter übergeben
            If dgvArtikelVarianten.CurrentRow IsNot Nothing Then
                If dgvArtikelVarianten.CurrentRow.Cells.Item("AV_QualID1").Value IsNot Nothing Then

                    Dim intVariantenIdent As String = dgvArtikelVarianten.CurrentRow.Cells("AV_ArtikelvariantenIdent").Value.ToString()
                    ' The value is inserted unquoted, as a number, so ident 17 gives
                    ' "ArtikelvariantenIdent = 17". An invalid filter expression raises an
                    ' exception that ends in the error message below.
                    Dim strFilter As String = "ArtikelvariantenIdent = " & intVariantenIdent

                    bsZusatzLager.Filter = strFilter

                End If
            End If

        Catch ex As Exception

            Dim strCaption As String = "Aktualisieren Lager-Positionen"

            Dim strErrorMessage() As String = {Name, "AktualisierenLagerPositionen",
                                               CStr(Err.Number), Err.Description,
                                               "Fehler beim Aktualisieren der Lager-Positionen"}

            Call fctShowMessageError(strErrorMessage,
                                     strCaption,
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Information,
                                     MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

#End Region

#Region " Lager - Events"

    Private Sub dgvLager_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLager.CellEnter

        ' Moving to a warehouse row refilters its exceptions, but only once intStart = 1.
        If intStart = 1 Then
            '' Lager-Ausnahmen aktuallisieren
            AktualisierenLagerAusnahmen()
        End If

    End Sub

    ''' <summary>
    ''' Sets bsZusatzLagerAusnahmen.Filter from the current warehouse row. With no current row or a
    ''' Nothing ident, the old filter remains.
    ''' </summary>
    Public Sub AktualisierenLagerAusnahmen()

        Try
            '' dgvLagerAusnahmen
            '' Filter übergeben
            If dgvLager.CurrentRow IsNot Nothing Then
                If dgvLager.CurrentRow.Cells.Item("LAG_LagerIdent").Value IsNot Nothing Then

                    Dim strLagerIdent As String = dgvLager.CurrentRow.Cells("LAG_LagerIdent").Value.ToString()
                    ' Unlike the variant filter, the value is quoted as a string, so ident 5 gives
                    ' "LagerIdent = '5'".
                    Dim strFilter As String = "LagerIdent = '" & strLagerIdent & "'"

                    bsZusatzLagerAusnahmen.Filter = strFilter

                End If
            End If

        Catch ex As Exception

            Dim strCaption As String = "Aktualisieren Lager-Ausnahmen"

            Dim strErrorMessage() As String = {Name, "AktualisierenLagerAusnahmen",
                                               CStr(Err.Number), Err.Description,
                                               "Fehler beim Aktualisieren der Lager-Ausnahmen"}

            Call fctShowMessageError(strErrorMessage,
                                     strCaption,
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Information,
                                     MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

#Region "Hintergrund aller TabControl"

    ''' <summary>
    ''' Paints every page present at call time in all three tab controls Gainsboro. Pages added
    ''' afterwards keep their own colour until this runs again.
    ''' </summary>
    Public Sub subHintergrundTabControl()

        Dim intCount As Integer

        '' Tabcontrol1, Tabcontrol2 und alle 2teren sind zu erfassen
        For intCount = 0 To tcStammdaten.TabCount - 1
            tcStammdaten.TabPages(intCount).BackColor = Color.Gainsboro
        Next

        For intCount = 0 To tcZusatzinfos.TabCount - 1
            tcZusatzinfos.TabPages(intCount).BackColor = Color.Gainsboro
        Next

        For intCount = 0 To tcAlleZusatzdaten.TabCount - 1
            tcAlleZusatzdaten.TabPages(intCount).BackColor = Color.Gainsboro
        Next

    End Sub

#End Region

#Region "Notizen - Events"

    Private Sub dgvNotizen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotizen.CellDoubleClick

        Try
            ' A negative row index means the header was double-clicked, which does nothing.
            If e.RowIndex < 0 Then
                Return
            End If

            ' With no notes, a double click goes to fctLeeresDGV instead of opening the dialog.
            If bsNotizenMultiArtikel.Count = 0 Then

                '' Notiz erfassen, da keine Notiz vorhanden
                Call fctLeeresDGV("Notizen")

            Else

                '' Notiz anzeigen/editieren
                subShowNotizen("EDIT")

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches a note action. First the rights check for ART_NOT with this action, then a
    ''' current row is required for every action except NEW. Then the keys are gathered, passed in
    ''' Tag, and the dialog is opened modally.
    ''' </summary>
    Private Sub subShowNotizen(ByVal strAktion As String)

        '' Zugriffsrecht testen, dann Aktion abarbeiten
        If Not modZugriffsrechte.ZRAlle("ART_NOT", strAktion, False) Then
            Call subZRMeldundNoAccessAlle(strAktion)
            Return
        End If

        ' With no current note row there is nothing to edit, delete or copy.
        If strAktion <> "NEW" AndAlso dgvNotizen.CurrentRow Is Nothing Then
            Call fctLeeresDGV("Notizen")
            Return
        End If

        ' Both keys are kept as strings, despite their names, because they only end up in the Tag
        ' text.
        Dim intAllgIdent As String = Nothing
        Dim intNotizIdent As String = Nothing

        If strAktion = "NEW" Then

            ' For NEW the article itself is the owner and the note key stays Nothing, which
            ' concatenates as empty. For example, article 7 gives "NEW;Artikel;;7".
            intAllgIdent = intArtikelIdent

        Else

            ' For the other actions both keys come from the current grid row, so EDIT of note 42
            ' on owner 7 gives "EDIT;Artikel;42;7".
            intAllgIdent = dgvNotizen.CurrentRow.Cells("AllgemeinIdent").Value.ToString

            intNotizIdent = dgvNotizen.CurrentRow.Cells("NotizenIdent").Value.ToString

        End If

        Dim clsfrmNotizSng As New frmNotizenSng

        '' Hier wird die Aktion, die stimmige ObjIdent und die NotizIdent
        '' im Tag aus der Klasse gespeichert
        clsfrmNotizSng.Tag = strAktion & ";Artikel;" _
                                       & intNotizIdent & ";" _
                                       & intAllgIdent

        clsfrmNotizSng.NotizenSng_Artikelnummer = _01txbArtikelnummer.Text
        clsfrmNotizSng.NotizenSng_ArtikelBezeichnung1 = txbArtikelbezeichnung1.Text
        clsfrmNotizSng.NotizenSng_ArtikelBezeichnung2 = txbArtikelbezeichnung2.Text
        clsfrmNotizSng.NotizenSng_DirektAnzeige = False

        ' The dialog is modal with this form as owner. It is disposed explicitly because a form
        ' shown with ShowDialog is not disposed when it closes.
        clsfrmNotizSng.ShowDialog(Me)
        clsfrmNotizSng.Dispose()

    End Sub

    ''' <summary>
    ''' The four menu items only choose the action string; rights and current-row checks all happen
    ''' in subShowNotizen.
    ''' </summary>
    Private Sub cmstNotizen_miBearbeiten_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstNotizen_miBearbeiten.Click

        '' Notiz anzeigen/editieren
        subShowNotizen("EDIT")

    End Sub

    Private Sub cmstNotizen_miNeu_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstNotizen_miNeu.Click

        subShowNotizen("NEW")

    End Sub

    Private Sub cmstNotizen_miLoeschen_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstNotizen_miLoeschen.Click

        subShowNotizen("DEL")

    End Sub

    Private Sub cmstNotizen_miKopieren_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstNotizen_miKopieren.Click

        subShowNotizen("COPY")

    End Sub

    ''' <summary>
    ''' Creates a follow-up entry from the current note. DBNull values for the note ident, article
    ''' number and short text become 0 or "". The article ident is converted with CInt without a
    ''' DBNull test.
    ''' </summary>
    Private Sub cmstNotizen_miWVSetzen_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstNotizen_miWVSetzen.Click

        Try
            Dim clsfrmWieder As New frmWiedervorlagenSng

            ' Neu einsteigen erlaubt?
            If Not ZRAlle("WVAlle", "NEW", False) Then
                Call subZRMeldundNoAccessAlle("NEW")
                Exit Sub
            End If

            ' Ident 0 together with strAktion "NEW" asks the dialog to create an entry rather than
            ' load one.
            clsfrmWieder.WiedervorlageIdent = 0
            clsfrmWieder.VerweisIdent = CInt(If(IsDBNull(bsNotizenMultiArtikel.Current("NotizenIdent")), 0, bsNotizenMultiArtikel.Current("NotizenIdent")))
            clsfrmWieder.VerweisNummer = If(IsDBNull(bsNotizenMultiArtikel.Current("ArtikelNummer")), "", bsNotizenMultiArtikel.Current("ArtikelNummer"))
            clsfrmWieder.VerweisbasisIdent = 1
            clsfrmWieder.StammIdent = CInt(bsArtikel.Current("ArtikelIdent"))
            clsfrmWieder.Kurzbeschreibung = If(IsDBNull(bsNotizenMultiArtikel.Current("KurzNotiz")), "", bsNotizenMultiArtikel.Current("KurzNotiz"))

            clsfrmWieder.strAktion = "NEW"

            clsfrmWieder.ShowDialog()
            clsfrmWieder.Dispose()

        Catch ex As Exception
            ' ex.ToString also shows the exception type and stack trace, not just the message.
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    Private Sub dgvNotizen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvNotizen.KeyDown

        ' Enter maps to EDIT, Delete to DEL and Insert to NEW. Each branch marks the key as
        ' handled before opening the dialog, and other keys are left to the grid.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            '' Notiz editieren
            subShowNotizen("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True

            '' Notiz löschen
            subShowNotizen("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True

            '' Notiz erfassen
            subShowNotizen("NEW")

        End If

    End Sub

    ''' <summary>
    ''' Runs in two passes. The first enables or disables the row-based items by whether any note
    ''' exists. The second can only disable items the user has no rights for, so it must come after
    ''' the first or the count pass would re-enable them.
    ''' </summary>
    Private Sub cmstNotizen_Opening(ByVal sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstNotizen.Opening

        '' Zugriffsrechte testen und ReadOnly setzen
        If bsNotizenMultiArtikel.Count = 0 Then
            Me.cmstNotizen_miBearbeiten.Enabled = False
            Me.cmstNotizen_miKopieren.Enabled = False
            Me.cmstNotizen_miLoeschen.Enabled = False
            Me.cmstNotizen_miWVSetzen.Enabled = False
        Else
            Me.cmstNotizen_miBearbeiten.Enabled = True
            Me.cmstNotizen_miKopieren.Enabled = True
            Me.cmstNotizen_miLoeschen.Enabled = True
            Me.cmstNotizen_miWVSetzen.Enabled = True
        End If

        If Not ZRAlle("ART_NOT", "NEW", False) Then
            ' miNeu is only ever disabled here, never re-enabled.
            Me.cmstNotizen_miNeu.Enabled = False
        End If
        If Not ZRAlle("ART_NOT", "EDIT", False) Then
            Me.cmstNotizen_miBearbeiten.Enabled = False
        End If
        If Not ZRAlle("ART_NOT", "COPY", False) Then
            Me.cmstNotizen_miKopieren.Enabled = False
        End If
        If Not ZRAlle("ART_NOT", "DEL", False) Then
            Me.cmstNotizen_miLoeschen.Enabled = False
        End If
        If Not ZRAlle("WVAlle", "NEW", False) Then
            Me.cmstNotizen_miWVSetzen.Enabled = False
        End If

    End Sub

#End Region

#Region "Kundenpreise - Events"

    ''' <summary>
    ''' Dispatches a customer-price action. The dialog lives in a Using block, so every Exit Sub
    ''' below still disposes it. intVarIdentAkt stays 0 for NEW and otherwise holds the current
    ''' row's variant.
    ''' </summary>
    Private Sub subShowKundenpreise(ByVal strAktion As String)

        Dim intVarIdentAkt As Integer = 0

        Using clsfrmKupreArtikelSng As New frmKundenpreiseArtikelSng

            ' Checked against ART_KUP with the requested action before any grid data is read.
            If Not ZRAlle("ART_KUP", strAktion, False) Then
                Call subZRMeldundNoAccessAlle(strAktion)
                Exit Sub
            End If

            '' Hier Liste der erforderlichen Merkmale übergeben
            If strAktion = "NEW" Then

                clsfrmKupreArtikelSng.KundenpreiseSng_KundenpreisIdent = 0
                clsfrmKupreArtikelSng.KundenpreiseSng_AllgemeinIdent = intArtikelIdent

            Else

                ' EDIT, DEL and COPY need a selected row. Without one, control goes to
                ' fctLeeresDGV instead.
                If dgvKundenPreise.CurrentRow Is Nothing Then
                    Call fctLeeresDGV("Kundenpreise")
                    Exit Sub
                End If
                clsfrmKupreArtikelSng.KundenpreiseSng_KundenpreisIdent = CInt(dgvKundenPreise.CurrentRow.Cells("KP_KundenPreisIdent").Value)
                clsfrmKupreArtikelSng.KundenpreiseSng_AllgemeinIdent = CInt(dgvKundenPreise.CurrentRow.Cells("KP_ArtikelIdent").Value)
                intVarIdentAkt = CInt(dgvKundenPreise.CurrentRow.Cells("KP_ArtikelvariantenIdent").Value)

            End If

            clsfrmKupreArtikelSng.KundenpreiseSng_Gruppe = "Artikel"
            clsfrmKupreArtikelSng.KundenpreiseSng_Aktion = strAktion


            clsfrmKupreArtikelSng.KundenpreiseSng_Artikelnummer = _01txbArtikelnummer.Text
            clsfrmKupreArtikelSng.KundenpreiseSng_ArtikelBezeichnung1 = txbArtikelbezeichnung1.Text
            clsfrmKupreArtikelSng.KundenpreiseSng_ArtikelBezeichnung2 = txbArtikelbezeichnung2.Text

            '' Proof festlegen, dass die VK-Mengeneinheit eingetragen wurde
            Dim objMe As Object = modFunktionen.fctMeAlle(dsArtikelSng, dsMeStaffel)
            ' The sales unit is taken from element 0 of the fctMeAlle result and handed over
            ' before fctVKMeVorhanden decides whether the dialog may open.
            clsfrmKupreArtikelSng.KundenpreiseSng_VKMe = CShort(objMe(0))
            If fctVKMeVorhanden() = True Then

                '' Sind alle Varianten gesperrt, dann ist dies auch die aktuelle Variante?
                Dim blnSperreVar As Boolean = False
                Dim intVarAnzGes As Integer = 0
                Dim intVarAnzAkt As Integer = 0
                Dim rowView As DataRowView
                Dim dvVariante As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                ' intVarAnzGes counts variants with Sperre True and intVarAnzAkt counts the rest.
                ' blnSperreVar becomes True when the current row's variant is one of the locked
                ' ones. For example, variant 1 locked and variant 2 open, editing a price of
                ' variant 1, gives 1, 1 and True.
                For Each rowView In dvVariante
                    If rowView.Item("Sperre") = True Then
                        intVarAnzGes += 1
                    Else
                        intVarAnzAkt += 1
                    End If
                    If rowView.Item("Sperre") = True And rowView.Item("ArtikelvariantenIdent") = intVarIdentAkt Then
                        blnSperreVar = True
                    End If
                Next

                clsfrmKupreArtikelSng.VariantenSperre = blnSperreVar

                '' Melden alle VArianten gesperrt und neuer Preis soll eingegeben werden
                If intVarAnzAkt = 0 And strAktion = "NEW" Then
                    MessageBox.Show("Bevor Sie Veränderungen an den Kundenpreisen vornehmen," & vbNewLine &
                                    "muss eine Variante aufgenommen werden!",
                                    "Variante fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Opened without an owner, unlike the note dialog.
                clsfrmKupreArtikelSng.ShowDialog()

            Else
                MessageBox.Show("Kundenpreis kann nicht aufgerufen werden," & vbNewLine &
                                "da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbNewLine & vbNewLine &
                                "Bitte Eintragung kontrollieren!",
                                "Kontrolle Verkaufs-Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Using

    End Sub

    Private Sub dgvKundenpreise_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKundenPreise.CellDoubleClick

        Try
            ' Ignores header double-clicks. With an empty list it calls fctLeeresDGV and does not
            ' open the dialog.
            If e.RowIndex < 0 Then
                Return
            End If

            If bsKundenPreiseMultiArtikel.Count = 0 Then

                '' Vorbereitung der Detaildaten für die Neueingabe
                Call fctLeeresDGV("Kundenpreise")
                Exit Sub
            End If

            '' Kundenpreis anzeigen/editieren
            subShowKundenpreise("EDIT")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The menu items and keys below only supply the action string; all checks live in
    ''' subShowKundenpreise.
    ''' </summary>
    Private Sub cmstKundenPreise_miBearbeiten_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstKundenpreise_miBearbeiten.Click

        subShowKundenpreise("EDIT")

    End Sub

    Private Sub cmstKundenPreise_miNeu_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstKundenpreise_miNeu.Click

        subShowKundenpreise("NEW")

    End Sub

    Private Sub cmstKundenPreise_miLoeschen_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstKundenpreise_miLoeschen.Click

        subShowKundenpreise("DEL")

    End Sub

    Private Sub cmstKundenPreise_miKopieren_Click(ByVal sender As System.Object, e As System.EventArgs) Handles cmstKundenpreise_miKopieren.Click

        subShowKundenpreise("COPY")

    End Sub

    Private Sub dgvKundenPreise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvKundenPreise.KeyDown

        ' Same key mapping as the notes grid: Enter is EDIT, Delete is DEL and Insert is NEW.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            '' Kundenpreis editieren
            subShowKundenpreise("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True

            '' Kundenpreis löschen
            subShowKundenpreise("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True

            '' Kundenpreis erfassen
            subShowKundenpreise("NEW")

        End If

    End Sub

    ''' <summary>
    ''' Same two passes as the notes menu: row-based items follow the list count, then ART_KUP
    ''' rights may only disable items. miNeu is never enabled here.
    ''' </summary>
    Private Sub cmstKundenPreise_Opening(ByVal sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstKundenpreise.Opening

        If bsKundenPreiseMultiArtikel.Count = 0 Then
            Me.cmstKundenpreise_miBearbeiten.Enabled = False
            Me.cmstKundenpreise_miKopieren.Enabled = False
            Me.cmstKundenpreise_miLoeschen.Enabled = False
        Else
            Me.cmstKundenpreise_miBearbeiten.Enabled = True
            Me.cmstKundenpreise_miKopieren.Enabled = True
            Me.cmstKundenpreise_miLoeschen.Enabled = True
        End If

        If Not ZRAlle("ART_KUP", "NEW", False) Then
            Me.cmstKundenpreise_miNeu.Enabled = False
        End If
        If Not ZRAlle("ART_KUP", "EDIT", False) Then
            Me.cmstKundenpreise_miBearbeiten.Enabled = False
        End If
        If Not ZRAlle("ART_KUP", "COPY", False) Then
            Me.cmstKundenpreise_miKopieren.Enabled = False
        End If
        If Not ZRAlle("ART_KUP", "DEL", False) Then
            Me.cmstKundenpreise_miLoeschen.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' frmKundenpreiseArtikelSng speichert selbst; die Listenzeile gilt danach als unverändert.
    ''' </summary>
    Private Sub sbpKundenpreise_RowChanged(sender As Object, e As DataRowChangeEventArgs)
        ' Added and changed rows are marked Unchanged at once, so the table never reports them as
        ' pending changes. Neither handler has a Handles clause; they act only where they are
        ' attached with AddHandler.
        If e.Action = DataRowAction.Add Or e.Action = DataRowAction.Change Then e.Row.AcceptChanges()
    End Sub

    Private Sub sbpKundenpreise_RowDeleted(sender As Object, e As DataRowChangeEventArgs)
        ' AcceptChanges on a deleted row removes it from its DataTable, so the deletion is not
        ' kept as a pending change.
        e.Row.AcceptChanges()
    End Sub

#End Region

End Class
