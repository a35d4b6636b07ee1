' Handles the view menu and status bar of the data center form, and builds the data grid for a
' chosen data group. Each menu toggle flips its item's check mark and the visibility of the
' matching panel or bar. The transparency items set the form's opacity, clear all five check marks
' through subOpacity and then check the chosen one. Two timers refresh the status-bar clock and
' call fctSetLogInAktivCurrentTime for the current user. subOverview_Show replaces the grid with a
' new DataGridView and adjusts the context menu for the group. It then binds the grid through a
' new BindingSource to the group's table in dsDatenPool, wires grid and table events to the form's
' handlers, and ends with subRecordwechsel.
Option Compare Text

Imports System.Drawing.Text
Imports System.Data.OleDb
Imports System.Drawing

Imports sev.Extensions



Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'BindingSource

    'Steuerelemente

    ' *** Datagrid - Übersicht
    ' -------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Statusleiste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miStatusleiste.Click
        Try
            ' Checked and Visible are each negated on their own rather than one copied from the
            ' other, so they stay in step only if they start in step; the same holds for every
            ' toggle below.
            mstDataCenter_miStatusleiste.Checked = Not (mstDataCenter_miStatusleiste.Checked)
            sstDataCenter.Visible = Not sstDataCenter.Visible
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Komfortfilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miKomfortfilter.Click
        Try
            mstDataCenter_miKomfortfilter.Checked = Not (mstDataCenter_miKomfortfilter.Checked)
            panSuchen.Visible = Not panSuchen.Visible
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Quickfilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miQuickfilter.Click
        mstDataCenter_miQuickfilter.Checked = Not (mstDataCenter_miQuickfilter.Checked)
        panFilter.Visible = Not panFilter.Visible
    End Sub

    Private Sub Grossschrift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miGrossschrift.Click
        mstDataCenter_miGrossschrift.Checked = Not (mstDataCenter_miGrossschrift.Checked)
        panBigfont.Visible = Not panBigfont.Visible
    End Sub

    Private Sub Symbolleiste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miSymbolleiste.Click
        mstDataCenter_miSymbolleiste.Checked = Not (mstDataCenter_miSymbolleiste.Checked)
        mstDataCenter_miSymbolleiste.Checked = Not (mstDataCenter_miSymbolleiste.Checked)
        tstDataCenter.Visible = Not tstDataCenter.Visible
    End Sub

    Private Sub Infozeile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miInfozeile.Click
        mstDataCenter_miInfozeile.Checked = Not (mstDataCenter_miInfozeile.Checked)
        panInfo.Visible = Not panInfo.Visible
    End Sub

    Private Sub Menuleiste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mstDataCenter_miMenuleiste.Click
        Try
            'Überprüfen ob Menu Visible
            If mstDataCenter_miMenuleiste.Checked = False Then
                mstDataCenter_miMenuleiste.Checked = True
                mstDataCenter.Visible = True
            Else
                mstDataCenter_miMenuleiste.Checked = False
                mstDataCenter.Visible = False
            End If


            ' When the bar has just been hidden, the context-menu entry cmstDaten_miMenuleiste and
            ' its separator are shown and the message points the user to them; nothing in this
            ' method hides them again when the bar returns.
            If mstDataCenter_miMenuleiste.Checked = False Then
                cmstDaten_miMenuleiste.Visible = True
                cmstDaten_Sep2.Visible = True

                MessageBox.Show("Menuleiste über Kontext-Menü " + vbNewLine + "der Datentabelle aktivieren!", "Ansicht", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The item names count transparency while Opacity counts coverage, so mi20 sets 0.8, mi40 0.6,
    ''' mi60 0.4, mi80 0.2, and Keine restores 1.
    ''' </summary>
    Private Sub sstAdressenMulti_sbDurchsicht_mi20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstAdressenMulti_sbDurchsicht_mi20.Click
        Me.Opacity = 0.8
        ' subOpacity must run before the chosen item is checked, because it clears all five marks
        ' including this one.
        subOpacity()
        sstAdressenMulti_sbDurchsicht_mi20.Checked = True
    End Sub

    Private Sub sstAdressenMulti_sbDurchsicht_miKeine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstAdressenMulti_sbDurchsicht_miKeine.Click
        Me.Opacity = 1
        subOpacity()
        sstAdressenMulti_sbDurchsicht_miKeine.Checked = True
    End Sub

    Private Sub sstAdressenMulti_sbDurchsicht_mi40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstAdressenMulti_sbDurchsicht_mi40.Click
        Me.Opacity = 0.6
        subOpacity()
        sstAdressenMulti_sbDurchsicht_mi40.Checked = True
    End Sub

    Private Sub sstAdressenMulti_sbDurchsicht_mi60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstAdressenMulti_sbDurchsicht_mi60.Click
        Me.Opacity = 0.4
        subOpacity()
        sstAdressenMulti_sbDurchsicht_mi60.Checked = True
    End Sub

    Private Sub sstAdressenMulti_sbDurchsicht_mi80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstAdressenMulti_sbDurchsicht_mi80.Click
        Me.Opacity = 0.2
        subOpacity()
        sstAdressenMulti_sbDurchsicht_mi80.Checked = True
    End Sub

    ''' <summary>
    ''' Clears the check mark of all five transparency items so the caller can then check exactly
    ''' one. It does not touch Opacity itself.
    ''' </summary>
    Public Sub subOpacity()
        sstAdressenMulti_sbDurchsicht_miKeine.Checked = False
        sstAdressenMulti_sbDurchsicht_mi20.Checked = False
        sstAdressenMulti_sbDurchsicht_mi40.Checked = False
        sstAdressenMulti_sbDurchsicht_mi60.Checked = False
        sstAdressenMulti_sbDurchsicht_mi80.Checked = False
    End Sub

    Private Sub DataCenter_Zeit_Ausgabe(ByVal sender As Object, ByVal e As System.EventArgs) Handles timUhrzeit.Tick
        Try


            'Ausgabe Datum/Uhrzeit via Timer
            sstDataCenter_tsslDatum.Text = Date.Now.ToString("dddd, d. MMMM yyyy  HH:mm:ss")

        Catch ex As Exception

            MessageBox.Show(ex.ToString)

        End Try
    End Sub

    Private Sub DataCenter_Zeit_ActiveUser(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLogInAktivTime.Tick
        Try


            ' Passes projAnwenderIdent on each timLogInAktivTime tick, so the timer's interval
            ' sets how often the stored active time is refreshed.
            fctSetLogInAktivCurrentTime(projAnwenderIdent)

        Catch ex As Exception

            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    Private Sub dgvAdressenMulti_CellMouseDown(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Try

            'Mit rechter Maustaste auswählen
            If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
                bsDaten.Position = e.RowIndex
            End If

        Catch ex As Exception
            ' Form name, method name, error number, description and a fixed text are passed to
            ' fctShowMessageError in this order.
            Dim strExceptionArray() As String = {Me.Name, "dgvAdressenMulti_CellMouseDown", CStr(Err.Number), Err.Description, "Fehler beim Aktivieren der Zeile"}
            'Fehlerabfrage , Fehlertext, Fehlerquelle
            Call fctShowMessageError(strExceptionArray, "Mauszeiger", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the view for a group in a set order. The grid is configured and columns are added
    ''' before it joins panDaten, and scrollbars come on only after that. The BindingSource is bound
    ''' before column properties and the search column are set. Handlers are attached last, so
    ''' events raised during setup do not reach subRecordwechsel.
    ''' </summary>
    Sub subOverview_Show(ByVal strGruppe As String, Optional ByVal GrpSprung As Boolean = False)
        Try

            intFENBETOIdent = 0

            'Wenn bereits Tabelle geladen und aktiv, keine weitere Verarbeitung bei GruppenWechsel
            If GrpSprung = False AndAlso strDatenGruppe = strGruppe Then
                ' Because of Option Compare Text, this check ignores letter case. A repeat call
                ' for the same group returns here, but only after intFENBETOIdent has already been
                ' reset to 0. GrpSprung = True forces a full rebuild even when the group is
                ' unchanged.
                Exit Sub
            End If

            ' Runs before strDatenGruppe changes and before the new grid exists, so what it clears
            ' belongs to the previous view.
            subDisposeControls(True)

            strDatenGruppe = strGruppe

            ' A fresh grid is created on every rebuild, so all grid handlers attached below belong
            ' to this instance only.
            dgvDaten = New DataGridView()
            With dgvDaten
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize

                .AllowDrop = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = False
                .ContextMenuStrip = cmstDataCenter
                .Location = New System.Drawing.Point(0, 0)
                .MultiSelect = False
                .Name = "dgvDaten"
                .ReadOnly = True
                .Dock = DockStyle.Fill
                .RowHeadersVisible = False
                .ScrollBars = System.Windows.Forms.ScrollBars.None
            End With

            'Zusätzliche Menüeinträge verstecken
            cmstDaten_Sep3.Visible = False
            cmstDaten_miArtikelAlleBuchungen.Visible = False
            cmstDaten_miAdressenAlleBuchungen.Visible = False
            cmstDaten_miLiefererAlleBuchungen.Visible = False
            cmstDaten_miAdressenAlleArtikel.Visible = False
            cmstDaten_miArtikelAlleAdressen.Visible = False

            cmstDaten_Sep1.Visible = False
            cmstDaten_miDrucken.Visible = False
            cmstDaten_miVorschau.Visible = False


            ' The With block and the lines after it hid every group-specific entry, so each case
            ' shows only what its group needs and nothing from the previous group stays visible.
            ' Matching ignores letter case under Option Compare Text.
            Select Case strDatenGruppe

                ' Only these six document groups get the print and preview entries.
                Case "Rechnungen", "Gutschriften", "Angebote", "Lieferscheine", "Bestellungen", "AuftBest"

                    cmstDaten_Sep1.Visible = True
                    cmstDaten_miDrucken.Visible = True
                    cmstDaten_miDrucken.Image = My.Resources.Printer_Doc_24
                    cmstDaten_miVorschau.Visible = True
                    cmstDaten_miVorschau.Image = My.Resources.Doc8_Inspect_24


                    ' The outer case already limits the group to these six names, so exactly one
                    ' branch runs and only swaps the New, Edit, Copy and Delete icons.
                    Select Case strDatenGruppe

                        Case "Rechnungen"
                            cmstDaten_miNeu.Image = My.Resources.Invoice_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Invoice_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Invoice_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Invoice_Remove_24

                        Case "Gutschriften"
                            cmstDaten_miNeu.Image = My.Resources.Credit_Note_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Credit_Note_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Credit_Note_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Credit_Note_Remove_24

                        Case "Angebote"
                            cmstDaten_miNeu.Image = My.Resources.Delivery_Note_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Delivery_Note_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Delivery_Note_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Delivery_Note_24

                        Case "Lieferscheine"
                            cmstDaten_miNeu.Image = My.Resources.Packing_list2_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Packing_list2_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Packing_list2_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Packing_list2_Remove_24

                        Case "Bestellungen"
                            cmstDaten_miNeu.Image = My.Resources.Order_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Order_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Order_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Order_Remove_24

                        Case "AuftBest"
                            cmstDaten_miNeu.Image = My.Resources.Complaint_Add_24
                            cmstDaten_miBearbeiten.Image = My.Resources.Complaint_Write_24
                            cmstDaten_miKopieren.Image = My.Resources.Complaint_Copy_24
                            cmstDaten_miLoeschen.Image = My.Resources.Complaint_Remove_24


                    End Select

                ' Artikel and Adressen each show two cross-lookup entries behind Sep3; Lieferanten
                ' below shows one.
                Case "Artikel"

                    cmstDaten_Sep3.Visible = True
                    cmstDaten_miArtikelAlleBuchungen.Visible = True

                    cmstDaten_miArtikelAlleAdressen.Visible = True

                    cmstDaten_miNeu.Image = My.Resources.Fliesen_Add_24
                    cmstDaten_miBearbeiten.Image = My.Resources.Fliesen_Write_24
                    cmstDaten_miKopieren.Image = My.Resources.Fliesen_Copy_24
                    cmstDaten_miLoeschen.Image = My.Resources.Fliesen_Remove_24

                    cmstDaten_miArtikelAlleAdressen.Image = My.Resources.Users_24
                    cmstDaten_miArtikelAlleBuchungen.Image = My.Resources.Tax_Form_24


                Case "Adressen"

                    cmstDaten_Sep3.Visible = True
                    cmstDaten_miAdressenAlleBuchungen.Visible = True

                    cmstDaten_miAdressenAlleArtikel.Visible = True

                    cmstDaten_miNeu.Image = My.Resources.Users_Add_24
                    cmstDaten_miBearbeiten.Image = My.Resources.Users_Write_24
                    cmstDaten_miKopieren.Image = My.Resources.Users_Copy_24
                    cmstDaten_miLoeschen.Image = My.Resources.Users_Remove_24

                    cmstDaten_miAdressenAlleArtikel.Image = My.Resources.Fliesen_24Bit
                    cmstDaten_miAdressenAlleBuchungen.Image = My.Resources.Tax_Form_24


                Case "Lieferanten"

                    cmstDaten_Sep3.Visible = True
                    cmstDaten_miLiefererAlleBuchungen.Visible = True

                    cmstDaten_miNeu.Image = My.Resources.Company_Add_24
                    cmstDaten_miBearbeiten.Image = My.Resources.Company_Write_24
                    cmstDaten_miKopieren.Image = My.Resources.Company_Copy_24
                    cmstDaten_miLoeschen.Image = My.Resources.Company_Remove_24


                    cmstDaten_miAdressenAlleArtikel.Image = My.Resources.Fliesen_24Bit
                    cmstDaten_miLiefererAlleBuchungen.Image = My.Resources.Tax_Form_24


                ' These groups replace cmstDataCenter with their own strip, so the cmstDaten
                ' entries adjusted above are not on the grid's menu for them.
                Case "Notizen"
                    dgvDaten.ContextMenuStrip = cmstDataCenterNotizen
                Case "AlternativAdressen"
                    dgvDaten.ContextMenuStrip = cmstDataCenterAA
                Case "Ansprechpartner"
                    dgvDaten.ContextMenuStrip = cmstDataCenterAP
                Case "Lager"
                    dgvDaten.ContextMenuStrip = cmstDataCenterLager
                Case "Wiedervorlagen"
                    dgvDaten.ContextMenuStrip = cmstDataCenterWV
                Case "OffenePosten"
                    dgvDaten.ContextMenuStrip = cmstDataCenterOP
                Case "Mahnungen"
                    dgvDaten.ContextMenuStrip = cmstDataCenterMahnungen
                Case "FENBETO"
                    dgvDaten.ContextMenuStrip = cmstDataCenterFENBETO
                ' Any group not listed keeps cmstDataCenter, the same strip the With block
                ' assigned.
                Case Else
                    dgvDaten.ContextMenuStrip = cmstDataCenter
            End Select

            '*** Spalten hinzufügen und Standardwerte zuweisen
            '-------------------------------------------------------------------------------------------------------------------------------------
            Call subOverview_SetColumn(strGruppe)

            'Weitere Spalten aus TablesDetails hinzufügen 
            Call subOverview_SetUnknownColumns(dsDatenPool, strGruppe)

            '-------------------------------------------------------------------------------------------------------------------------------------
            panDaten.Controls.Add(dgvDaten)
            ' Scrollbars stayed off while columns were added and the grid was docked; they are
            ' switched on only now.
            dgvDaten.ScrollBars = System.Windows.Forms.ScrollBars.Both

            ' Called after the grid was added, so the new grid is among panDaten's controls at
            ' this point.
            Call subControlStyle(panDaten, True, False)

            ' Reset for every group. Only three groups get a base filter, which keeps rows with a
            ' positive ident: an Artikel row with ArtikelIdent 0 or -1 is hidden, and all other
            ' groups show every row.
            strGrundfilterScript = ""
            Select Case strDatenGruppe

                Case "Artikel"
                    strGrundfilterScript = "ArtikelIdent > 0"
                Case "Adressen"
                    strGrundfilterScript = "AdressenIdent > 0"
                Case "Lieferanten"
                    strGrundfilterScript = "LieferantenIdent > 0"
            End Select

            'Datagridview Eigenschaften
            '-------------------------------------------------------------------------------------------------------------------------------------
            bsDaten = New BindingSource()
            ' The group name doubles as the table name in dsDatenPool, so each group passed in
            ' needs a table of that name.
            With bsDaten
                .DataMember = strGruppe
                .DataSource = dsDatenPool
                .Filter = strGrundfilterScript

            End With
            'Binding Source bestückt sich automatisch


            dgvDaten.DataSource = bsDaten
            ' Runs after DataSource is assigned, when the grid's columns from binding exist
            ' alongside those added earlier.
            subSpaltentypen(dgvDaten)
            dgvDaten.Focus()

            'Eigenschaften einzelner Spalten nach Databindung setzten
            Call subOverview_SetSpaltenEigenschaften(strGruppe)

            'Suchen-Spalte festlegen
            Call subOverview_SetSearchColumn()

            '-------------------------------------------------------------------------------------------------------------------------------------
            AddHandler dgvDaten.SelectionChanged, AddressOf subRecordwechsel

            ' subSpaltendaten runs each time the grid loses focus, not only when the view is
            ' closed.
            AddHandler dgvDaten.LostFocus, AddressOf subSpaltendaten
            AddHandler dgvDaten.CellDoubleClick, AddressOf dgvDaten_CellDoubleClick
            AddHandler dgvDaten.KeyDown, AddressOf dgvDaten_KeyDown
            AddHandler dgvDaten.CellMouseDown, AddressOf dgvDaten_CellMouseDown
            AddHandler dgvDaten.CellPainting, AddressOf dgvDaten_CellPainting

            ' A header click goes to subDGVChangeFilterColumn, in addition to any sorting the grid
            ' does itself.
            AddHandler dgvDaten.ColumnHeaderMouseClick, AddressOf subDGVChangeFilterColumn

            '-------------------------------------------------------------------------------------------------------------------------------------

            With dsDatenPool.Tables(strDatenGruppe)
                ' Adding, changing or deleting rows in the group's table calls subRecordwechsel,
                ' the same as a selection change in the grid.
                AddHandler .TableNewRow, AddressOf subRecordwechsel
                AddHandler .RowChanged, AddressOf subRecordwechsel
                AddHandler .RowDeleted, AddressOf subRecordwechsel
            End With

            ' Runs once binding and all handlers are in place, so it works on the finished view.
            Call subOverview_LastView(strGruppe)

            ' Called directly once so the record-dependent state matches the current row even when
            ' no event fired during setup.
            Call subRecordwechsel()

        Catch ex As Exception
            ' Any failure in the steps above stops the rebuild at that step and is reported with
            ' this method's name and a fixed text.
            Dim strExceptionArray() As String = {Me.Name, "subOverview_Show", CStr(Err.Number), Err.Description, "Fehler beim Anzeigen der Daten"}
            'Fehlerabfrage , Fehlertext, Fehlerquelle
            Call fctShowMessageError(strExceptionArray, "Erzeugen Übersicht Daten", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
