' Handles the discount and skonto inputs of the booking form and the grid of booking positions.
' Changes to combos, checkboxes and text boxes write the chosen ident into the current row of
' bsBuchungenSng and then call subComputePositionen; most of them do so only while intStart = 1.
' Editing, creating, copying or deleting a position goes through subShowDetails, which hands
' header values and the shared datasets to a modal frmBuchungsDetailsSng and recomputes after OK.
' The up and down menu items swap the numbering fields of two neighbouring positions of one main
' group inside dsBuchDetailsMulti and then renumber. Option Compare Text makes string tests such
' as strAktion = "DEL" case-insensitive.
Option Compare Text

Imports System
Imports FktDruck
Imports Microsoft.Reporting.WinForms
Imports ElroNix.modProgSettings
Imports System.Data.SqlClient
Imports ElroNix.modDB
Imports ElroNix.modDialoge
Imports ElroNix.modStyleAndEvents

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

#Region "Formular-Konstantenm.Variablen"

#End Region

#Region "modul-Variablen"

#End Region

#Region "Klassen"

#End Region
    Private Sub subSkontoText()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "Validierungen"
    ''' <summary>
    ''' Filters keystrokes for the total turnover box. Character code 44 is a comma and 45 a minus
    ''' sign, and each may appear only once. A second one is swallowed by setting Handled, because
    ''' IndexOf already finds it in the text. A first minus is let through, but the caret is moved
    ''' to position 0 so the control inserts it in front. For example, with nothing selected, typing
    ''' - into 12,5 yields -12,5. All other keys pass unchanged.
    ''' </summary>
    Private Sub _04nbGesamtUmsatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _04nbGesamtUmsatz.KeyPress
        Select Case Asc(e.KeyChar)
            Case 44, 45
                If _04nbGesamtUmsatz.Text.IndexOf(e.KeyChar) >= 0 Then
                    e.Handled = True
                ElseIf CStr(e.KeyChar) = "-" Then
                    _04nbGesamtUmsatz.SelectionStart = 0
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Same rule of one comma and one leading minus for the summary discount box; any exception in
    ''' the filter is caught and ignored.
    ''' </summary>
    Private Sub _03nbSummenRabatt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _03nbSummenRabatt.KeyPress
        Try
            Select Case Asc(e.KeyChar)
                Case 44, 45
                    If _03nbSummenRabatt.Text.IndexOf(e.KeyChar) >= 0 Then
                        e.Handled = True
                    ElseIf CStr(e.KeyChar) = "-" Then
                        _03nbSummenRabatt.SelectionStart = 0
                    End If
                Case Else
            End Select
        Catch ex As Exception
            'Mein Exceptionhandler
        End Try
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Recomputes the positions when the summary discount text changes, but only while intStart = 1
    ''' and the box is not empty, so clearing the box leaves the last computed state in place.
    ''' </summary>
    Private Sub SummenRabattTextChanged() Handles _03nbSummenRabatt.TextChanged
        'Angaben in der Buchungsmaske
        Try
            If intStart = 1 Then ' nur bei laufendem Start
                If Not _03nbSummenRabatt.Text.Length = 0 Then
                    ' If the text does not convert, for example a lone minus sign, CDbl throws,
                    ' the recalculation is skipped and the conversion error below is shown.
                    Dim decTextbox As Decimal = CDbl(_03nbSummenRabatt.Text)
                    subComputePositionen()
                End If
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "subNeuberechnung", Err.Number, Err.Description, "Vorgabe hat ein falsches Format. Bitte prüfen!"},
                        "Konvertierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Ticking the VAT-exemption box forces both base combos to value 1 and locks them; unticking
    ''' only unlocks them and keeps whatever value they hold. Unlike the other handlers here, this
    ''' one recomputes without checking intStart, and any error is dropped silently.
    ''' </summary>
    Private Sub chbUmsatzsteuerBefreit_Click(sender As Object, e As EventArgs) Handles chbUmsatzsteuerBefreit.Click

        Try
            ' wenn umsatzsteuerbefreit (=EU-Land, Netto) dann wird Nettobasis automatisch gesetzt
            If chbUmsatzsteuerBefreit.Checked Then
                ' Setting SelectedValue in code can raise the combos' own change handlers, so with
                ' intStart = 1 they may already store the ident and recompute before the call at
                ' the end.
                cbBuchungsBasis.SelectedValue = CByte(1)
                cbBuchungsBasis.Enabled = False
                cbSkontoBasis.SelectedValue = CByte(1)
                cbSkontoBasis.Enabled = False
            Else
                cbBuchungsBasis.Enabled = True
                cbSkontoBasis.Enabled = True
            End If
            subComputePositionen()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A change of discount type only triggers a recalculation while intStart = 1; unlike the
    ''' skonto and base combos, it stores nothing in bsBuchungenSng.
    ''' </summary>
    Private Sub cbRabattArt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbRabattArt.SelectedValueChanged

        Try
            'Angaben in der Buchungsmaske
            If intStart = 1 Then ' nur bei laufendem Start
                subComputePositionen()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbSkonto_TextChanged(sender As Object, e As EventArgs) Handles cbSkonto.TextChanged
        'Angaben in der Buchungsmaske
        Try
            If intStart = 1 Then ' nur bei laufendem Start
                ' The ident is written into the current header row before subComputePositionen
                ' runs, so the row already carries the new skonto when the positions are
                ' recomputed.
                bsBuchungenSng.Current("SkontoIdent") = cbSkonto.SelectedValue
                subComputePositionen()
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "cbSkonto_TextChanged", Err.Number, Err.Description, "Fehler bei der Übernahme des Skontos oder der Neuberechnung!"},
                                "Berechnungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a DataView over the Skontos table of dsCrossRefZusatz, filtered by concatenating the
    ''' selected skonto ident into the filter expression; any exception while building or filtering
    ''' the view is caught and ignored.
    ''' </summary>
    Public Sub subSetSkontodaten()

        Try
            Dim dv As New DataView(dsCrossRefZusatz.Tables("Skontos"))
            dv.RowFilter = "SkontoIdent = " & cbSkonto.SelectedValue

            For Each drv As DataRowView In dv
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Unlocks an already issued document after a Yes/No confirmation whose default button is No,
    ''' so pressing Enter leaves the document locked.
    ''' </summary>
    Private Sub btnBearbeiten_Click(sender As Object, e As EventArgs) Handles btnBearbeiten.Click
        Try

            Dim reply As DialogResult = MessageBox.Show("Dokument wurde bereits ausgegeben!" & vbNewLine & vbNewLine _
                                                                                             & "Sind Sie sicher, dass Sie Veränderungen" & vbNewLine _
                                                                                             & "vornehmen wollen?",
                                                        "Kontrolle Dokumenten-Änderung", MessageBoxButtons.YesNo,
                                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button2)
            'Rückmeldung des MessageBox in das Steuerfeld
            If reply = DialogResult.Yes Then
                ' On Yes the form controls are restyled via subControlStyle(Me, False, False) and
                ' the button is disabled, so it cannot be used again until something re-enables
                ' it.
                subControlStyle(Me, False, False)
                btnBearbeiten.Enabled = False
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "btnBearbeiten_Click", Err.Number, Err.Description, "Steuerung zur Bearbeitung des Dokumentes enthält Fehler!"},
                                "Steuerungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the new booking base in the header row and recomputes; the grid and numeric-field
    ''' settings are refreshed only after the recalculation has run.
    ''' </summary>
    Private Sub cbBuchungsBasis_textChanged(sender As Object, e As EventArgs) Handles cbBuchungsBasis.TextChanged
        Try
            'Angaben in der Buchungsmaske
            If intStart = 1 Then ' nur bei laufendem Start
                bsBuchungenSng.Current("BuchungsBasisIdent") = cbBuchungsBasis.SelectedValue
                subComputePositionen()
                subSettingsDGV()
                subSettingsNumFields()
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "cbBuchungsBasis_textChanged", Err.Number, Err.Description, "Fehler bei der Übernahme der Buchungsbasis oder der Neuberechnung!"},
                                "Berechnungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the skonto base in the header row and recomputes while intStart = 1; errors are
    ''' dropped without a message, unlike in the booking base handler.
    ''' </summary>
    Private Sub cbSkontoBasis_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbSkontoBasis.SelectedValueChanged
        'Angaben in der Buchungsmaske
        Try
            If intStart = 1 Then ' nur bei laufendem Start
                bsBuchungenSng.Current("SkontoBasisIdent") = cbSkontoBasis.SelectedValue
                subComputePositionen()
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region


#Region "Form Subs"
    ''' <summary>
    ''' Opens the position dialog for strAktion NEW, EDIT, DEL or COPY and recalculates after it
    ''' closes with OK. A True result from fctValidierung stops the call before anything is opened.
    ''' </summary>
    Private Sub subShowDetails(ByVal strAktion As String)
        Try

            ' Kontrollen, ob schon alle Eingaben im Header gemacht wurden
            If fctValidierung() Then Exit Sub
            ' Mono: the dialog's views of the header table would index a row still in edit twice.
            bsBuchungenSng.EndEdit()

            ' A fresh dialog instance is created on each call and disposed in both branches after
            ' ShowDialog returns.
            Dim frmSelPosDetails As New frmBuchungsDetailsSng
            ' For NEW the dialog gets the header's intBuchungsIdent and detail ident 0; for every
            ' other action both idents come from the grid's current row. If there is no current
            ' row, reading its cells throws and the error message below is shown.
            If strAktion = "NEW" Then
                ' Beim Übergang von 1.Position wird bereits Header gespeichert
                '  ergibt intBuchungsIdent und intAdressenIdent
                ' es wird rückübergeben:  intBuchungsIdent
                frmSelPosDetails.intBuchungsIdent = intBuchungsIdent
                ' für eine neue Position, BuchDetailIdent setzen
                frmSelPosDetails.intBuchDetailIdent = 0

            Else
                ' aus DataGridView in Detailfenster gehen
                frmSelPosDetails.intBuchungsIdent = CInt(dgvPositionen.CurrentRow.Cells.Item("BD_BuchungsIdent").Value)
                frmSelPosDetails.intBuchDetailIdent = CInt(dgvPositionen.CurrentRow.Cells.Item("BD_BuchDetailIdent").Value)
                ' es wird rückübergeben: intBuchDetailIdent, intBuchungsIdent
            End If
            ' allgemeine Daten:
            ' wichtig für korrektes Speichern im Detail-Fenster
            ' hier: wird auch für EU-UST (USTSatzNS) benötigt
            frmSelPosDetails.intAdressenIdent = bsBuchungenSng.Current("AdressenIdent")


            ' Header values are read from the current row of bsBuchungenSng. Below, when the form
            ' was opened with strAktionOrig = "DEL", every request is passed on as DEL regardless
            ' of strAktion.
            frmSelPosDetails.byteBuchungsArtIdent = bsBuchungenSng.Current("BuchungsArtIdent")
            ' Suchbegriff: Löschen
            frmSelPosDetails.strAktion = If(strAktionOrig = "DEL", "DEL", strAktion)

            'Eigenschaften des Details-frm. vor dem Öffnen definieren - hier: komplett ins Detail-Fenster
            frmSelPosDetails.UStSatzES = bsBuchungenSng.Current("UStSatzES")
            ' Wert, um zu entscheiden, ob EU-Lieferung oder nicht
            frmSelPosDetails.UStSatzNS = bsBuchungenSng.Current("UStSatzNS")
            ' The ADS and VAT values are copied from the header row one by one, so the dialog
            ' works with the header state as it was when the dialog opened.
            frmSelPosDetails.ADSMenge = bsBuchungenSng.Current("ADSMenge")
            frmSelPosDetails.ADSPreisBrutto = bsBuchungenSng.Current("ADSPreisBrutto")
            frmSelPosDetails.ADSPreisNetto = bsBuchungenSng.Current("ADSPreisNetto")
            frmSelPosDetails.UmsatzsteuerBefreit = bsBuchungenSng.Current("UmsatzsteuerBefreit")
            frmSelPosDetails.ADSUStProz = bsBuchungenSng.Current("ADSUStProz")
            frmSelPosDetails.bolOnlyRead = bolOnlyRead
            ' The dialog receives the same DataSet, DataTable and adapter objects this form uses,
            ' so rows it adds, changes or deletes in BuchDetails are visible here once it closes.
            frmSelPosDetails.dtPositionen = dsBuchDetailsMulti.Tables("BuchDetails")
            frmSelPosDetails.dsBuchStamm = dsBuchungenSng
            frmSelPosDetails.BuchungsBasisIdent = bsBuchungenSng.Current("BuchungsBasisIdent")
            frmSelPosDetails.dsBuchDetailsMulti = dsBuchDetailsMulti
            frmSelPosDetails.dsBuchungsStammSng = dsBuchungenSng
            frmSelPosDetails.daBuchungsStammSng = daBuchungenSng
            ' ShowDialog blocks until the dialog closes; its DialogResult then decides whether a
            ' recalculation follows.
            frmSelPosDetails.ShowDialog(Me)

            If frmSelPosDetails.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' CloseOnlyWithOK is sticky: once True it stays True; otherwise it takes the
                ' dialog's flag. For example, False here and True from the dialog gives True,
                ' while True here and False from the dialog still gives True.
                CloseOnlyWithOK = If(CloseOnlyWithOK, CloseOnlyWithOK, frmSelPosDetails.CloseOnlyWithOK)
                ' The recalculation runs only after OK, so a cancelled dialog leaves the positions
                ' unrecomputed.
                subComputePositionen()
                frmSelPosDetails.Close()
                frmSelPosDetails.Dispose()
            Else
                frmSelPosDetails.Dispose()
            End If

        Catch ex As Exception
            fctShowMessageError({Name, "subShowDetails", Err.Number, Err.Description, "Fehler beim Aufruf der Positionen!"},
                        "Aufruffehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Row index -1 is the header row, so double-clicks there do nothing. With no positions at all,
    ''' fctLeeresDGV shows its notice instead of opening the dialog. The mode is chosen from
    ''' strAktion here, while the context menu uses strAktionOrig.
    ''' </summary>
    Private Sub dgvPositionen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPositionen.CellDoubleClick

        Try
            ' wenn Klick auf Header, eine Zeile oder keine Zeile existiert
            If e.RowIndex < 0 Then Exit Sub

            ' Fall: dgv leer und DoubleClick
            If bsBuchDetailsMulti.Count = 0 Then
                fctLeeresDGV("Positionen")
                Exit Sub
            End If

            If strAktion = "DEL" Then
                subShowDetails("DEL")
            Else
                subShowDetails("EDIT")
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This handler needs no empty-grid check of its own, because cmstPos_Opening disables this
    ''' item when bsBuchDetailsMulti is empty.
    ''' </summary>
    Private Sub cmstPositionen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miBearbeiten.Click
        If strAktionOrig = "DEL" Then
            subShowDetails("DEL")
        Else
            subShowDetails("EDIT")
        End If
    End Sub

    ''' <summary>
    ''' cmstPos_Opening never switches this item off, so New stays usable on an empty grid.
    ''' </summary>
    Private Sub cmstPositionen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miNeu.Click
        subShowDetails("NEW")
    End Sub

    ''' <summary>
    ''' Delete and copy hand over the current row, because subShowDetails reads its idents from
    ''' dgvPositionen.CurrentRow.
    ''' </summary>
    Private Sub cmstPositionen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miLoeschen.Click
        subShowDetails("DEL")
    End Sub

    Private Sub cmstPositionen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miKopieren.Click
        subShowDetails("COPY")
    End Sub

    ''' <summary>
    ''' Enter opens the current row, or opens it for deletion when strAktion is DEL. Delete opens it
    ''' for deletion and Insert starts a new position. Setting Handled keeps the grid from also
    ''' acting on the key, for example moving down a row on Enter.
    ''' </summary>
    Private Sub dgvPositionen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPositionen.KeyDown
        ' eine andere Möglichkeit wäre gewesen: dgvData.ReadOnly = True zu setzen, aber dann tut SHIFT + RETURN
        ' in der Datagridansicht nicht mehr
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If strAktion = "DEL" Then
                subShowDetails("DEL")
            Else
                subShowDetails("EDIT")
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowDetails("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowDetails("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Enables the position menu to match the data. With rows present, all items are enabled except
    ''' Edit when the form was opened for deletion.
    ''' </summary>
    Private Sub cmstPos_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstPositionen.Opening

        Try
            ' Without rows, Edit, Copy, Delete, both move items and both renumber items are
            ' disabled; the early exit keeps the enabling code below from undoing that.
            If bsBuchDetailsMulti.Count = 0 Then
                cmstPositionen_miBearbeiten.Enabled = False
                cmstPositionen_miKopieren.Enabled = False
                cmstPositionen_miLoeschen.Enabled = False
                cmstPositionen_miOben.Enabled = False
                cmstPositionen_miUnten.Enabled = False
                cmstPositionen_miNeuNumAlle.Enabled = False
                cmstPositionen_miNeuNumHG.Enabled = False
                Exit Sub
            End If

            If strAktionOrig = "DEL" Then
                cmstPositionen_miBearbeiten.Enabled = False
            Else
                cmstPositionen_miBearbeiten.Enabled = True
            End If
            cmstPositionen_miKopieren.Enabled = True
            cmstPositionen_miLoeschen.Enabled = True
            cmstPositionen_miOben.Enabled = True
            cmstPositionen_miUnten.Enabled = True
            cmstPositionen_miNeuNumAlle.Enabled = True
            cmstPositionen_miNeuNumHG.Enabled = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Moves the current position one place up within its main group by swapping PositionsNummer,
    ''' HG_POS and HG_POS_SORT with the row above it in HG_POS_SORT order; the rows themselves keep
    ''' their BuchDetailIdent. For example, with rows A (sort 1) and B (sort 2) of one group and the
    ''' cursor on B, B takes sort 1 and A takes sort 2, so B is listed first.
    ''' </summary>
    Private Sub cmstPos_miOben_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miOben.Click
        Try

            ' AcceptChanges first commits every pending change in dsBuchDetailsMulti, so all rows
            ' start as Unchanged and deleted rows leave the table before the swap edits anything.
            dsBuchDetailsMulti.AcceptChanges()

            Dim intIndex As Integer,
                strHG_POS_SORT As String
            ' Position des Cursors / Datensätze ermittel
            strHG_POS_SORT = bsBuchDetailsMulti.Current("HG_POS_SORT")
            ' The BuchDetailIdent of the current row is kept so the cursor can be put back on the
            ' same record after the sort changes.
            Dim intCurrentPosition As Integer = bsBuchDetailsMulti.Current("BuchDetailIdent")

            ' für Hilfsdatenansicht: neue DataView anlegen
            Dim dvPositionen = New DataView(dsBuchDetailsMulti.Tables("BuchDetails"))
            ' A separate DataView over BuchDetails, sorted by HG_POS_SORT, gives the display order
            ' without touching the binding source.
            dvPositionen.Sort = "HG_POS_SORT"
            intIndex = dvPositionen.Find(strHG_POS_SORT)
            ' Find returns -1 when no row has this key; then nothing is swapped, the cursor is not
            ' reset and no renumbering happens.
            If intIndex <> -1 Then
                ' wenn Position ungleich 0, also nicht ganz oben in der DataView
                If intIndex > 0 Then
                    ' Index 0 is the top row and has no row to swap with, so it gets the message
                    ' further down. Otherwise the neighbour at intIndex - 1 must share
                    ' BuchungsDetailHGIdent, so positions never cross main group borders.
                    Dim intBuchungsDetailHGIdent1 As Integer, intBuchungsDetailHGIdent2 As Integer
                    Dim intPosIdent1 As Integer, intPosIdent2 As Integer
                    intBuchungsDetailHGIdent1 = dvPositionen(intIndex)("BuchungsDetailHGIdent")
                    intBuchungsDetailHGIdent2 = dvPositionen(intIndex - 1)("BuchungsDetailHGIdent")
                    ' passt: gleiche Hauptgruppe
                    If intBuchungsDetailHGIdent1 = intBuchungsDetailHGIdent2 Then
                        ' ermittle hier alle Positionsdaten
                        Dim strPositionsNummer1 As String, strPositionsNummer2 As String,
                            strHG_POS1 As String, strHG_POS2 As String,
                            strHG_POS_SORT1 As String, strHG_POS_SORT2 As String
                        ' für Hilfsdatenansicht: alte Index-Position
                        intPosIdent1 = dvPositionen(intIndex)("BuchDetailIdent")
                        ' All three fields of both rows are read before any write, because the
                        ' first write overwrites the values the partner row must receive.
                        strPositionsNummer1 = dvPositionen(intIndex)("PositionsNummer")
                        strHG_POS1 = dvPositionen(intIndex)("HG_POS")
                        strHG_POS_SORT1 = dvPositionen(intIndex)("HG_POS_SORT")
                        ' für Hilfsdatenansicht: neue Index-Position
                        intPosIdent2 = dvPositionen(intIndex - 1)("BuchDetailIdent")
                        strPositionsNummer2 = dvPositionen(intIndex - 1)("PositionsNummer")
                        strHG_POS2 = dvPositionen(intIndex - 1)("HG_POS")
                        strHG_POS_SORT2 = dvPositionen(intIndex - 1)("HG_POS_SORT")

                        ' ziehe alten Index-Zeile an neue Index-Zeile nach oben
                        dvPositionen(intIndex).BeginEdit()
                        ' BeginEdit and EndEdit group the three field changes, so the view
                        ' re-sorts only once, after all of them are set.
                        dvPositionen(intIndex)("PositionsNummer") = strPositionsNummer2  ' übergebe Positions-Nummer aus vorgängiger Zeile
                        dvPositionen(intIndex)("HG_POS") = strHG_POS2  ' übergebe HauptGruppen-Nummer aus vorgängiger Zeile
                        dvPositionen(intIndex)("HG_POS_SORT") = strHG_POS_SORT2  ' übergebe Sortier-Nummer aus vorgängiger Zeile
                        dvPositionen(intIndex).EndEdit()

                        ' ziehe neuen Index-Zeile an alten Index-Zeile nach unten
                        dvPositionen.Sort = "BuchDetailIdent"
                        ' After EndEdit the changed HG_POS_SORT re-sorts the view and both rows
                        ' may hold the same sort key, so the old indexes no longer point at the
                        ' right rows; the view is therefore re-sorted by BuchDetailIdent and the
                        ' partner row is found by its ident.
                        intIndex = dvPositionen.Find(intPosIdent2)
                        If intIndex <> -1 Then
                            dvPositionen(intIndex).BeginEdit()
                            ' The partner row receives the saved values of the moved row, which
                            ' completes the swap.
                            dvPositionen(intIndex)("PositionsNummer") = strPositionsNummer1  ' übergebe letzte Positions-Nummer als neue Positions-Nummer
                            dvPositionen(intIndex)("HG_POS") = strHG_POS1  ' übergebe letzte HauptGruppen-Nummer als neue HauptGruppen-Nummer
                            dvPositionen(intIndex)("HG_POS_SORT") = strHG_POS_SORT1  ' übergebe letzte Sortier-Nummer als neue Sortier-Nummer
                            dvPositionen(intIndex).EndEdit()
                        End If
                    Else
                        MessageBox.Show("Verschiebungen nur innerhalb " & vbNewLine &
                                        "der Haupt-Gruppe möglich!",
                                        "Keine Verschiebung möglich")
                    End If
                Else
                    MessageBox.Show("Verschiebung der ersten Position " & vbNewLine & _
                                    "nach oben nicht möglich!", _
                                    "Keine Verschiebung möglich")
                End If

                ' Position des Cursors auf letzte gefundene zurücksetzen
                intIndex = bsBuchDetailsMulti.Find("BuchDetailIdent", intCurrentPosition)
                ' The cursor index is looked up by the remembered BuchDetailIdent. The binding
                ' source is then sorted ascending by HG_POS_SORT and positioned on that index, and
                ' subAktualisierenPositionsnummer renumbers afterwards.
                bsBuchDetailsMulti.Sort = "HG_POS_SORT Asc"
                bsBuchDetailsMulti.Position = intIndex
                subAktualisierenPositionsnummer()
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "cmstPos_miOben_Click", Err.Number, Err.Description, "Fehler beim Tauschen der Position nach oben!"},
                                "Fehler beim Zeilentausch", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror image of the up move: swaps the three numbering fields with the next row in
    ''' HG_POS_SORT order, and refuses both the last row (intIndex = Count - 1) and any neighbour
    ''' from another main group. For example, with five rows the row at index 4 cannot move, while
    ''' the row at index 3 swaps with index 4 if both share BuchungsDetailHGIdent.
    ''' </summary>
    Private Sub cmstPos_miUnten_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miUnten.Click
        Try

            ' Pending changes are committed the same way as in the up move, before any row is
            ' edited.
            dsBuchDetailsMulti.AcceptChanges()

            Dim intIndex As Integer,
                strHG_POS_SORT As String
            ' Position des Cursors / Datensätze ermittel
            strHG_POS_SORT = bsBuchDetailsMulti.Current("HG_POS_SORT")
            Dim intCurrentPosition As Integer = bsBuchDetailsMulti.Current("BuchDetailIdent")

            ' für Hilfsdatenansicht: neue DataView anlegen
            Dim dvPositionen = New DataView(dsBuchDetailsMulti.Tables("BuchDetails"))
            dvPositionen.Sort = "HG_POS_SORT"
            intIndex = dvPositionen.Find(strHG_POS_SORT)
            If intIndex <> -1 Then
                ' wenn Position ungleich der letzten, also nicht ganz unten in der DataView
                If intIndex < dvPositionen.Count - 1 Then
                    ' The neighbour at intIndex + 1 must exist and share BuchungsDetailHGIdent
                    ' with the current row.
                    Dim intBuchungsDetailHGIdent1 As Integer, intBuchungsDetailHGIdent2 As Integer
                    Dim intPosIdent1 As Integer, intPosIdent2 As Integer
                    intBuchungsDetailHGIdent1 = dvPositionen(intIndex)("BuchungsDetailHGIdent")
                    intBuchungsDetailHGIdent2 = dvPositionen(intIndex + 1)("BuchungsDetailHGIdent")
                    ' passt: gleiche Hauptgruppe
                    If intBuchungsDetailHGIdent1 = intBuchungsDetailHGIdent2 Then
                        ' ermittle hier alle Positionsdaten
                        Dim strPositionsNummer1 As String, strPositionsNummer2 As String,
                            strHG_POS1 As String, strHG_POS2 As String,
                            strHG_POS_SORT1 As String, strHG_POS_SORT2 As String
                        ' für Hilfsdatenansicht: alte Index-Position
                        intPosIdent1 = dvPositionen(intIndex)("BuchDetailIdent")
                        strPositionsNummer1 = dvPositionen(intIndex)("PositionsNummer")
                        strHG_POS1 = dvPositionen(intIndex)("HG_POS")
                        strHG_POS_SORT1 = dvPositionen(intIndex)("HG_POS_SORT")
                        ' für Hilfsdatenansicht: neue Index-Position
                        intPosIdent2 = dvPositionen(intIndex + 1)("BuchDetailIdent")
                        strPositionsNummer2 = dvPositionen(intIndex + 1)("PositionsNummer")
                        strHG_POS2 = dvPositionen(intIndex + 1)("HG_POS")
                        strHG_POS_SORT2 = dvPositionen(intIndex + 1)("HG_POS_SORT")

                        ' ziehe alten Index-Zeile an neue Index-Zeile nach unten
                        dvPositionen(intIndex).BeginEdit()
                        dvPositionen(intIndex)("PositionsNummer") = strPositionsNummer2  ' übergebe Positions-Nummer aus nachgängiger Zeile
                        dvPositionen(intIndex)("HG_POS") = strHG_POS2  ' übergebe HauptGruppen-Nummer aus nachgängiger Zeile
                        dvPositionen(intIndex)("HG_POS_SORT") = strHG_POS_SORT2  ' übergebe Sortier-Nummer aus nachgängiger Zeile
                        dvPositionen(intIndex).EndEdit()

                        ' ziehe neuen Index-Zeile an alten Index-Zeile nach oben
                        dvPositionen.Sort = "BuchDetailIdent"
                        ' As in the up move, once the first row's sort key has changed, the
                        ' partner row is found by BuchDetailIdent in a view re-sorted on that
                        ' column rather than by its old index.
                        intIndex = dvPositionen.Find(intPosIdent2)
                        If intIndex <> -1 Then
                            dvPositionen(intIndex).BeginEdit()
                            dvPositionen(intIndex)("PositionsNummer") = strPositionsNummer1  ' übergebe letzte Positions-Nummer als neue Positions-Nummer
                            dvPositionen(intIndex)("HG_POS") = strHG_POS1  ' übergebe letzte HauptGruppen-Nummer als neue HauptGruppen-Nummer
                            dvPositionen(intIndex)("HG_POS_SORT") = strHG_POS_SORT1  ' übergebe letzte Sortier-Nummer als neue Sortier-Nummer
                            dvPositionen(intIndex).EndEdit()
                        End If
                    Else
                        MessageBox.Show("Verschiebungen nur innerhalb " & vbNewLine &
                                        "der Haupt-Gruppe möglich!",
                                        "Keine Verschiebung möglich")
                    End If
                Else
                    MessageBox.Show("Verschiebung der letzten Position " & vbNewLine & _
                                    "nach unten nicht möglich!", _
                                    "Keine Verschiebung möglich")
                End If

                ' Position des Cursors auf letzte gefundene zurücksetzen
                intIndex = bsBuchDetailsMulti.Find("BuchDetailIdent", intCurrentPosition)
                ' Cursor restore and renumbering run whether or not a swap happened, as long as
                ' the current row was found in the view.
                bsBuchDetailsMulti.Sort = "HG_POS_SORT Asc"
                bsBuchDetailsMulti.Position = intIndex
                subAktualisierenPositionsnummer()
            End If
        Catch ex As Exception
            fctShowMessageError({Name, "cmstPos_miUnten_Click", Err.Number, Err.Description, "Fehler beim Tauschen der Position nach unten!"},
                                "Fehler beim Zeilentausch", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


End Class
