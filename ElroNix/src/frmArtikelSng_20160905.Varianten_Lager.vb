' Handles the article form's discount, variant and stock grids, and assigns units of measure to
' the article through two list boxes. Menu items, double clicks and Enter/Delete/Insert keys pass
' an action string (NEW, EDIT, DEL, COPY) to subShowArtikelVarianten or subShowLager. Those
' routines check the right with ZRAlle, fill a modal dialog from the current article or grid row
' and from the unit set of fctMeAlle, and show it. Opening handlers enable row-dependent menu
' items only when the binding source has rows, then disable any item ZRAlle refuses. subListBoxen
' builds dsMeStaffel and bsMeStaffel, which btnMeHinzu_Click, lbxZu_Click and the dialog routines
' read afterwards.
Option Compare Text

Imports System.ComponentModel

Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form


#Region "Rabatte Grid"

    ''' <summary>
    ''' Edit, copy, delete and price preview depend first on whether the discount binding source has
    ''' rows. The rights checks that follow can only switch items off, so an item allowed by the
    ''' data but refused under "ART_ARTR" ends up disabled. This handler never sets the New item
    ''' back to True, so a disabled New item stays disabled for later openings of the menu.
    ''' </summary>
    Private Sub cmstArtikelRabatte_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstArtikelRabatte.Opening
        If bsArtikelRabatteMulti.Count = 0 Then
            cmstArtikelRabatte_miBearbeiten.Enabled = False
            cmstArtikelRabatte_miKopieren.Enabled = False
            cmstArtikelRabatte_miLoeschen.Enabled = False
            cmstArtikelRabatte_miPreisVorschau.Enabled = False
        Else
            cmstArtikelRabatte_miBearbeiten.Enabled = True
            cmstArtikelRabatte_miKopieren.Enabled = True
            cmstArtikelRabatte_miLoeschen.Enabled = True
            cmstArtikelRabatte_miPreisVorschau.Enabled = True
        End If

        If ZRAlle("ART_ARTR", "NEW", False) = False Then
            cmstArtikelRabatte_miNeu.Enabled = False
        End If
        If ZRAlle("ART_ARTR", "EDIT", False) = False Then
            cmstArtikelRabatte_miBearbeiten.Enabled = False
        End If
        If ZRAlle("ART_ARTR", "COPY", False) = False Then
            cmstArtikelRabatte_miKopieren.Enabled = False
        End If
        If ZRAlle("ART_ARTR", "DEL", False) = False Then
            cmstArtikelRabatte_miLoeschen.Enabled = False
        End If
    End Sub

#End Region

#Region "Artikel Varianten"
    ''' <summary>
    ''' strAktion is both the right checked under "ART_VAR" and the action handed to the dialog. NEW
    ''' starts from the article's current row. Every other action reads its idents from the selected
    ''' variant row, so with no current row the access throws and lands in the Catch. After the
    ''' dialog closes, the stock positions are refreshed.
    ''' </summary>
    Private Sub subShowArtikelVarianten(ByVal strAktion As String)

        Try
            ' The dialog is created before the rights check and the input checks, so each early
            ' Exit Sub still leaves through the Using and disposes it.
            Using myFrm As New frmArtikelVariantenSng
                '---------------------------------------------------------------------------
                '   Zugriffsrechte prüfen
                '---------------------------------------------------------------------------
                If ZRAlle("ART_VAR", strAktion, False) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Exit Sub
                End If
                '---------------------------------------------------------------------------
                If strAktion = "NEW" Then
                    ' For NEW, 0 is passed as the variant ident and the supplier ident, and the
                    ' article ident comes from the article binding source's current row.
                    myFrm.ArtikelVariantenSng_ArtikelVariantenIdent = 0
                    myFrm.ArtikelVariantenSng_ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                    myFrm.ArtikelVariantenSng_LieferantenIdent = 0

                Else
                    myFrm.ArtikelVariantenSng_ArtikelVariantenIdent = dgvArtikelVarianten.CurrentRow.Cells("AV_ArtikelvariantenIdent").Value
                    myFrm.ArtikelVariantenSng_ArtikelIdent = dgvArtikelVarianten.CurrentRow.Cells("AV_ArtikelIdent").Value
                    myFrm.ArtikelVariantenSng_LieferantenIdent = dgvArtikelVarianten.CurrentRow.Cells("AV_LieferantenIdent").Value
                End If
                myFrm.ArtikelVariantenSng_Gruppe = "Artikel"    'Übergabe, welche Maske geöffnet wurde, Artikel, Projekt, etc.
                myFrm.ArtikelVariantenSng_Aktion = strAktion
                Dim sngMe As Object
                ' The indices used below follow the comment further down: 0 sales, 1 purchase, 2
                ' base, 3 stock unit. The base unit in slot 2 is not passed to this dialog.
                sngMe = fctMeAlle(dsArtikelSng, dsMeStaffel)
                myFrm.ArtikelVariantenSng_VKMe = sngMe(0)
                myFrm.ArtikelVariantenSng_EKMe = sngMe(1)
                myFrm.ArtikelVariantenSng_LagerMe = sngMe(3)
                ' The VAT rate is looked up from the article's tax number for the current date and
                ' time.
                myFrm.ArtikelVariantenSng_MwstSatz = fctUmsatzsteuersatz(bsArtikel.Current("UmsatzsteuerNummer"), Date.Now)
                myFrm.ArtikelVariantenSng_Artikelnummer = _01txbArtikelnummer.Text
                myFrm.ArtikelVariantenSng_ArtikelBez1 = txbArtikelbezeichnung1.Text
                myFrm.ArtikelVariantenSng_ArtikelBez2 = txbArtikelbezeichnung2.Text

                ' These checks apply only to NEW. EDIT, DEL and COPY open the dialog even when the
                ' number, description or units are empty.
                If strAktion = "NEW" Then
                    'Wenn Artikelnummer1 oder Artikelbezeichnung1 leer ist, Hinweis anzeigen
                    If _01txbArtikelnummer.Text.Trim.Length = 0 Or txbArtikelbezeichnung1.Text.Trim.Length = 0 Then
                        MessageBox.Show("Bevor Artikel-Varianten angelegt werden," & vbCrLf &
                                        "bitte die Daten für Artikelnummer" & vbCrLf &
                                        "und/oder Artikelbezeichnung 1 erfassen!", "Datenanpassung")
                        Exit Sub
                    End If
                    ' A 0 in the purchase slot or the stock slot blocks creation. The sales unit
                    ' is not checked here.
                    If sngMe(1) = 0 Or sngMe(3) = 0 Then '0=Verkauf(VK),1=Einkauf(EK),2=Basis(BE),3=Lager(LM)
                        MessageBox.Show("Bitte zunächst die Felder Lager-Mengeneinheit" & vbCrLf &
                                        "und Einkaufs-Mengeneinheit setzen" & vbCrLf & vbCrLf &
                                        "Hinweis:" & vbCrLf &
                                        "Wird die Verkaufs-Mengeneinheit belegt, so wird diese," & vbCrLf &
                                        "sofern die anderen Mengengeneinheiten leer sein sollten, " & vbCrLf &
                                        "automatisch übernommen!", "Datenanpassung ME")
                        Exit Sub
                    End If
                End If

                myFrm.ShowDialog()
                ' The refresh runs whatever the dialog returned, including a cancel, because the
                ' ShowDialog result is not checked.
                AktualisierenLagerPositionen()
            End Using
        Catch ex As Exception
            MessageBox.Show(Me.Name & " cmstProjekt_miAANeu", "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' Clicks on a header have RowIndex -1 and are ignored. When the variant source is empty,
    ''' fctLeeresDGV is called with the grid's name instead of opening the dialog. Any exception is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub dgvArtikelVarianten_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelVarianten.CellDoubleClick
        Try
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If bsZusatzArtikelVarianten.Count = 0 Then
                fctLeeresDGV("ArtikelVarianten")
            Else
                subShowArtikelVarianten("EDIT")
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The menu items pass their action straight through. The Opening handler below decides whether
    ''' each item is enabled.
    ''' </summary>
    Private Sub cmstArtikelVarianten_miBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelVarianten_miBearbeiten.Click
        subShowArtikelVarianten("EDIT")
    End Sub

    Private Sub cmstArtikelVarianten_miNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelVarianten_miNeu.Click
        subShowArtikelVarianten("NEW")
    End Sub

    Private Sub cmstArtikelVarianten_miLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelVarianten_miLoeschen.Click
        subShowArtikelVarianten("DEL")
    End Sub

    Private Sub cmstArtikelVarianten_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstArtikelVarianten_miKopieren.Click
        subShowArtikelVarianten("COPY")
    End Sub

    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW. Handled = True stops the grid's own
    ''' handling, such as Enter moving to the next row. Unlike the double click, there is no empty
    ''' check here, so a missing current row is left to the Catch in subShowArtikelVarianten.
    ''' </summary>
    Private Sub dgvArtikelVarianten_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArtikelVarianten.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowArtikelVarianten("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowArtikelVarianten("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowArtikelVarianten("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the discount menu, with rights under "ART_VAR" and no price
    ''' preview item. The New item is only ever switched off here.
    ''' </summary>
    Private Sub cmstArtikelVarianten_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstArtikelVarianten.Opening
        If bsZusatzArtikelVarianten.Count = 0 Then
            cmstArtikelVarianten_miBearbeiten.Enabled = False
            cmstArtikelVarianten_miKopieren.Enabled = False
            cmstArtikelVarianten_miLoeschen.Enabled = False
        Else
            cmstArtikelVarianten_miBearbeiten.Enabled = True
            cmstArtikelVarianten_miKopieren.Enabled = True
            cmstArtikelVarianten_miLoeschen.Enabled = True
        End If

        If ZRAlle("ART_VAR", "NEW", False) = False Then
            cmstArtikelVarianten_miNeu.Enabled = False
        End If

        If ZRAlle("ART_VAR", "EDIT", False) = False Then
            cmstArtikelVarianten_miBearbeiten.Enabled = False
        End If

        If ZRAlle("ART_VAR", "COPY", False) = False Then
            cmstArtikelVarianten_miKopieren.Enabled = False
        End If

        If ZRAlle("ART_VAR", "DEL", False) = False Then
            cmstArtikelVarianten_miLoeschen.Enabled = False
        End If

    End Sub

#End Region

#Region "Lager"

    ''' <summary>
    ''' The stock counterpart checks rights under "ART_LAG". NEW needs at least one variant whose
    ''' Sperre flag is not True. For every action, the variant ident and the supplier ident come
    ''' from the row currently selected in the variant grid, so the stock dialog is tied to that
    ''' variant even when editing an existing stock row.
    ''' </summary>
    Private Sub subShowLager(ByVal strAktion As String)

        Try
            Using myFrm As New frmLagerSng
                If ZRAlle("ART_LAG", strAktion, False) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Exit Sub
                End If

                If strAktion = "NEW" Then
                    'Prüfen ob eine Variante vorhanden ist
                    Dim intAvAktiv As Integer = 0
                    Dim intAvInactiv As Integer = 0
                    ' A new DataView with no filter sees the current rows of the variant table.
                    ' For example, two blocked variants and no unblocked one give intAvAktiv = 0
                    ' and stop the NEW.
                    Dim dv As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
                    For Each myDr As DataRowView In dv
                        ' Comparing Sperre with True needs a non-null value. A DBNull there
                        ' throws, and the exception text is shown by the Catch.
                        If myDr("Sperre") = True Then
                            intAvInactiv = intAvInactiv + 1
                        Else
                            intAvAktiv = intAvAktiv + 1
                        End If
                    Next
                    If intAvAktiv = 0 And strAktion = "NEW" Then
                        MessageBox.Show("Bevor Sie Veränderungen am Lager vornehmen," & vbCrLf _
                                        & "muss eine Variante aufgenommen werden!", "Variante fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    myFrm.LagerSng_LagerIdent = 0
                    myFrm.LagerSng_ArtikelIdent = bsArtikel.Current("ArtikelIdent")
                Else
                    myFrm.LagerSng_LagerIdent = dgvLager.CurrentRow.Cells("LAG_LagerIdent").Value
                    myFrm.LagerSng_ArtikelIdent = dgvLager.CurrentRow.Cells("LAG_ArtikelIdent").Value
                End If

                myFrm.LagerSng_Aktion = strAktion
                myFrm.LagerSng_AusBuchung = False  'Gibt an, ob mit Fertigmeldung aus der Produktion ausgebucht wird

                Dim sngMe As Object

                ' Only the sales unit (slot 0) and the stock unit (slot 3) are passed to the stock
                ' dialog.
                sngMe = fctMeAlle(dsArtikelSng, dsMeStaffel)
                myFrm.LagerSng_VKMe = sngMe(0)
                myFrm.LagerSng_LagerMe = sngMe(3)

                'Artikelvarianten
                myFrm.LagerSng_ArtikelvariantenIdent = dgvArtikelVarianten.CurrentRow.Cells("AV_ArtikelvariantenIdent").Value
                ' The supplier also comes from the selected variant row, not from the stock row.
                myFrm.LagerSng_LieferantenIdent = dgvArtikelVarianten.CurrentRow.Cells("AV_LieferantenIdent").Value
                ' Unlike the variant path, nothing is refreshed after the stock dialog closes.
                myFrm.ShowDialog()

            End Using
        Catch ex As Exception
            ' Errors here show only the exception text.
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Same guard as the variant grid. Header clicks are ignored, an empty stock source goes to
    ''' fctLeeresDGV with "Lager", and exceptions are swallowed.
    ''' </summary>
    Private Sub dgvLager_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLager.CellDoubleClick
        Try
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If bsZusatzLager.Count = 0 Then
                fctLeeresDGV("Lager")
            Else
                subShowLager("EDIT")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstLager_miBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstLager_miBearbeiten.Click
        subShowLager("EDIT")
    End Sub

    Private Sub cmstLager_miNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstLager_miNeu.Click
        subShowLager("NEW")
    End Sub

    Private Sub cmstLager_miLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstLager_miLoeschen.Click
        subShowLager("DEL")
    End Sub

    Private Sub cmstLager_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstLager_miKopieren.Click
        subShowLager("COPY")
    End Sub

    ''' <summary>
    ''' Same key mapping as the variant grid. With an empty or unselected stock grid, an EDIT or DEL
    ''' fails on CurrentRow inside subShowLager and is reported there.
    ''' </summary>
    Private Sub dgvLager_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvLager.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowLager("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowLager("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowLager("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the variant menu, using the stock binding source and rights under "ART_LAG".
    ''' </summary>
    Private Sub cmstLager_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstLager.Opening
        If bsZusatzLager.Count = 0 Then
            cmstLager_miBearbeiten.Enabled = False
            cmstLager_miKopieren.Enabled = False
            cmstLager_miLoeschen.Enabled = False
        Else
            cmstLager_miBearbeiten.Enabled = True
            cmstLager_miKopieren.Enabled = True
            cmstLager_miLoeschen.Enabled = True
        End If

        If ZRAlle("ART_LAG", "NEW", False) = False Then
            cmstLager_miNeu.Enabled = False
        End If

        If ZRAlle("ART_LAG", "EDIT", False) = False Then
            cmstLager_miBearbeiten.Enabled = False
        End If

        If ZRAlle("ART_LAG", "COPY", False) = False Then
            cmstLager_miKopieren.Enabled = False
        End If

        If ZRAlle("ART_LAG", "DEL", False) = False Then
            cmstLager_miLoeschen.Enabled = False
        End If
    End Sub

#End Region

#Region "Mengen"
    ''' <summary>
    ''' Puts every unit description into lbxVon, loads the units assigned to the article, and moves
    ''' their descriptions over to lbxZu. Each call replaces dsMeStaffel, daMeStaffel, cmbMeStaffel
    ''' and bsMeStaffel with new objects, so anything bound to the old binding source is not updated
    ''' by this method.
    ''' </summary>
    Public Sub subListBoxen(ByVal intArtikelIdent As Integer)
        Dim dtMeAlle As DataTable
        Dim dtArtikelMaße As DataTable

        Try
            dtMeAlle = dsCrossRefArtikel.Tables("MeAlleLBox")   '0=MeIdent,1=Typ,2=Bezeichnung

            'ListBox für Staffelgrößen füllen
            lbxVon.BeginUpdate()
            ' Item(2) is the description column, following the inline index comment.
            For i As Integer = 0 To dsCrossRefArtikel.Tables("MeAlleLBox").Rows.Count - 1 ' 0=MeIdent,1=Typ,2=Bezeichnung
                lbxVon.Items.Add(dsCrossRefArtikel.Tables("MeAlleLBox").Rows(i).Item(2).ToString)
            Next
            lbxVon.EndUpdate()

            dsMeStaffel = New DataSet
            ' cmd is a shared field that is overwritten here. It runs on the form's existing
            ' connection con.
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectMeStaffelMulti"   '29.07.2010
            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            End With
            daMeStaffel = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key and column details from the database into the
            ' table schema, as the inline comment notes for the AutoIncrement columns.
            daMeStaffel.MissingSchemaAction = MissingSchemaAction.AddWithKey  'damit die AutoIncrement-Felder berücksichtigt werden
            ' Constraints are off while the rows load and back on afterwards. If the loaded rows
            ' break a key, switching them on throws, and the error lands in the Catch.
            dsMeStaffel.EnforceConstraints = False
            daMeStaffel.Fill(dsMeStaffel, "MeStaffel")
            dsMeStaffel.EnforceConstraints = True
            ' The command builder derives insert, update and delete commands from daMeStaffel's
            ' select. It is kept in a field so the adapter can write MeStaffel changes later.
            cmbMeStaffel = New SqlCommandBuilder(daMeStaffel)
            bsMeStaffel = New BindingSource
            bsMeStaffel.DataMember = "MeStaffel"
            bsMeStaffel.DataSource = dsMeStaffel

            '=======================================================================
            '   Listboxen füllen zugewiesene Maße
            '=======================================================================
            dtArtikelMaße = dsMeStaffel.Tables("MeStaffel")

            If dtArtikelMaße.Rows.Count > 0 Then
                Dim intMeIdent As Integer = 0

                lbxZu.BeginUpdate()
                For i As Integer = 0 To dtArtikelMaße.Rows.Count - 1
                    ' The string is converted implicitly to Integer. A null MeIdent gives an empty
                    ' string, which cannot be converted and throws.
                    intMeIdent = dtArtikelMaße.Rows(i).Item("MeIdent").ToString
                    Dim strMe As String = fctLookupMeBezeichnung(dtMeAlle, intMeIdent)
                    ' When the lookup finds no description, the raw MeIdent is shown in lbxZu, so
                    ' the assignment stays visible.
                    If strMe Is Nothing = False Then
                        lbxZu.Items.Add(strMe)
                        lbxVon.Items.Remove(strMe)
                    Else
                        'falls MeIdent noch aktiv ist
                        lbxZu.Items.Add(dtArtikelMaße.Rows(i).Item("MeIdent").ToString)
                    End If
                Next
                lbxZu.EndUpdate()
                ' Selecting the first entry raises SelectedValueChanged, which runs lbxZu_Click
                ' and positions bsMeStaffel on that unit.
                lbxZu.SelectedIndex = 0
            End If

            'rausfiltern der Mengen, welche bereits vergeben wurden
            For Each strListItem As String In lbxZu.Items
                ' This also removes entries that were already in lbxZu before this call.
                ' Items.Remove does nothing when the item is absent.
                lbxVon.Items.Remove(strListItem.ToString)
            Next

            subMeFelderAktiv()

        Catch ex As Exception
            ' Err.Number and Err.Description carry the caught exception into the array passed to
            ' fctShowMessageError.
            Dim strMessage As String = "Laden / Zuweisung der Staffel-Mengeneinheiten"
            Dim strStrProcedure() As String = {Me.Name,
                                               "subListBoxen",
                                               Err.Number,
                                               Err.Description,
                                               "Laden / Zuweisung der Staffel-Mengeneinheiten"}

            fctShowMessageError(strStrProcedure, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the unit selected in lbxVon to dsMeStaffel as a new row. Quantity, weight, volume and
    ''' area are zero, and all four role flags are False. The description then moves from lbxVon to
    ''' lbxZu, and subMeStaffelUpdate and subMeSetzenAusListBox are called in that order.
    ''' </summary>
    Private Sub btnMeHinzu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeHinzu.Click
        Dim dv1 As DataView
        Dim dvStaffel As DataView
        Dim intRowFind As Integer
        Dim myDtrNeu As DataRow
        Dim dt As DataTable
        Dim intRows As Integer
        Dim strSelectedIndex As String

        Try

            '28.07.2010
            If lbxVon.SelectedIndex >= 0 Then
                '================================================================================
                '   Dataview erzeugen aus der aktuellen MeStaffel Tabelle
                '================================================================================

                dvStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                ' A DataView shows only current rows by default, so deleted MeStaffel rows do not
                ' count toward the next Position.
                intRows = dvStaffel.Count 'Anzahl der Rows ermitteln für Berechnung Reset

                '================================================================================
                '    Dataview erzeugen aus MeAlle_LBox
                '================================================================================
                dv1 = New DataView(dsCrossRefArtikel.Tables("MeAlleLBox"))
                ' Find searches the sort column, so the selected text must match a MeBezeichnung.
                ' A result of -1 is reported as an inactive unit.
                dv1.Sort = "MeBezeichnung" '(1)=MeBezeichnung

                intRowFind = dv1.Find(lbxVon.SelectedItem.ToString)

                If intRowFind <> -1 Then
                    '------------------------------------------------------------------------------------------------
                    '   Datarows erzeugen und mit der aktuellen Me ausfüllen.
                    '------------------------------------------------------------------------------------------------
                    dt = dsMeStaffel.Tables("MeStaffel")
                    myDtrNeu = dt.NewRow

                    With myDtrNeu
                        ' intArtikelIdent here is the form's field, not the parameter of
                        ' subListBoxen.
                        .Item("ArtikelIdent") = intArtikelIdent
                        .Item("MeIdent") = dv1(intRowFind).Item("MeIdent")
                        ' With no rows yet the position is 10, otherwise ten times the row count
                        ' plus one, e.g. 3 existing rows give 40.
                        .Item("Position") = IIf(intRows = 0, 10, (intRows + 1) * 10)
                        .Item("SRFGruppe") = dv1(intRowFind).Item("SRFGruppe")
                        .Item("SRF") = dv1(intRowFind).Item("SRF")
                        .Item("Anzahl") = 0.0
                        .Item("AnzahlMeIdent") = 0
                        .Item("AnzahlMeIdentPro") = 0  '26.05.2010

                        .Item("Gewicht") = 0.0
                        .Item("GewichtMeIdent") = 0

                        .Item("Volumen") = 0.0
                        .Item("VolumenMeIdent") = 0

                        .Item("Flaeche") = 0.0
                        .Item("FlaecheMeIdent") = 0

                        .Item("VKMe") = False
                        .Item("EKMe") = False
                        .Item("BasisMe") = False
                        .Item("LagerMe") = False
                    End With
                    ' The row is added to the local table in the Added state. Nothing is written
                    ' to the database in this method.
                    dt.Rows.Add(myDtrNeu)
                    myDtrNeu.EndEdit()
                    '------------------------------------------------------------------------------------------------
                    '   Listboxen neu füllen
                    '------------------------------------------------------------------------------------------------
                    lbxZu.Items.Add(lbxVon.SelectedItem.ToString)
                    strSelectedIndex = lbxVon.SelectedItem.ToString
                    ' FindString matches by prefix, ignores case and returns the first hit. For
                    ' example, selecting "Kart" when lbxZu already holds "Karton" ahead of it
                    ' selects "Karton".
                    intRowFind = lbxZu.FindString(strSelectedIndex)
                    lbxZu.SetSelected(intRowFind, True)
                    lbxVon.Items.Remove(lbxVon.SelectedItem.ToString)
                    '------------------------------------------------------------------------------------------------
                    bsMeStaffel.MoveLast()
                    ' Each numeric field receives focus once, in turn, before focus returns to
                    ' lbxZu.
                    _03nbFlaeche.Focus()
                    _03nbGewicht.Focus()
                    _03nbVolumen.Focus()
                    _03nbAnzahl.Focus()
                    lbxZu.Focus()
                    subMeStaffelUpdate()
                    subMeSetzenAusListBox()
                Else
                    MessageBox.Show("Mengeneinheit ist nicht mehr aktiv", "Status Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("Bitte Mengeneinheit zur Übertragung selektieren", "Selektion Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' This runs after both the success path and the two message paths.
            subMeFelderAktiv()
        Catch ex As Exception
            Dim strMessage As String = "Hinzufügen Me in Bearbeitungsbereich"
            Dim strStrProcedure() As String = {Me.Name,
                                               "btnMeHinzu_Click",
                                               Err.Number,
                                               Err.Description,
                                               "Fehler bei Hinzufügen einer Mengeneinheit in den Bearbeitungsraum"}

            fctShowMessageError(strStrProcedure, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles SelectedValueChanged, so it also fires from code, for example
    ''' SetSelected in btnMeHinzu_Click and SelectedIndex in subListBoxen. It looks up the MeIdent
    ''' for the selected description and moves bsMeStaffel to that row. The call order here is the
    ''' reverse of btnMeHinzu_Click. Errors, such as a missing SelectedItem, are swallowed.
    ''' </summary>
    Private Sub lbxZu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxZu.SelectedValueChanged
        Try
            Dim dt As DataTable

            dt = dsCrossRefArtikel.Tables("MeAlleLBox") ' 0=MeIdent,1=Typ,2=Bezeichnung

            If lbxZu.Items.Count > 0 Then
                bsMeStaffel.Position = bsMeStaffel.Find("MeIdent", fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString))
            End If

            subMeSetzenAusListBox()
            subMeStaffelUpdate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does anything only while the form field Start equals 1. If the quantity-unit combo still
    ''' holds 0, the MeIdent is taken from the "MeAlle" table by matching the selected lbxZu text.
    ''' An unknown description leaves 0. In every case where Start is 1, the combo is then locked as
    ''' a disabled Simple box.
    ''' </summary>
    Public Sub subMeSetzenAusListBox()

        Try
            Dim intRowFind As Integer
            Dim intMeIdent As Integer
            Dim dv2 As DataView

            If Start = 1 Then
                If cbAnzahlMeIdent.SelectedValue = 0 Then
                    intMeIdent = 0
                    dv2 = New DataView(dsCrossRefArtikel.Tables("MeAlle"))
                    dv2.Sort = "MeBezeichnung" '(1)=MeBezeichnung

                    ' SelectedItem is passed as an object. When nothing is selected, Find receives
                    ' Nothing, and whatever error it raises is shown by the Catch.
                    intRowFind = dv2.Find(lbxZu.SelectedItem)
                    If intRowFind <> -1 Then

                        intMeIdent = dv2(intRowFind).Item("MeIdent")
                    End If

                    cbAnzahlMeIdent.SelectedValue = intMeIdent '//06.10.2009  0=MeIdent,1=Typ,2=Bezeichnung
                End If

                cbAnzahlMeIdent.DropDownStyle = ComboBoxStyle.Simple
                cbAnzahlMeIdent.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
