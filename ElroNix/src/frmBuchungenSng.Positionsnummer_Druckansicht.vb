' Renumbers the booking positions shown in the positions grid, writes the new numbers back to the
' database, opens the discount dialog, prepares and starts printing, and restores stored splitter
' positions. For renumbering, the context menu handler assigns PositionsNummer, HG_POS and
' HG_POS_SORT in the dataset and then calls subAktualisierenPositionsnummer. That method sends
' only PositionsNummer back, using the command from fctCreateUpdateCommand_Pos. The right-click
' handler moves the binding source to the clicked row first, so the renumbering menu reads its
' group from that row.
Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports ElroNix.modFunktionen
Imports ElroNix.modSettings
Imports ElroNix.modDialoge
Imports ElroNix.modZugriffsrechte
Imports ElroNix.modDB
Imports ElroNix.modDrucken
Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form


#Region "Nummerierung"

    Private Sub cmstPos_miNeuNumAllgemein_Click(sender As Object, e As EventArgs) Handles cmstPositionen_miNeuNumAlle.Click, cmstPositionen_miNeuNumHG.Click
        Try

            'Nicht AllgID, da diese erst die Neue ist
            Dim allgID As Integer

            ' AcceptChanges makes the current values the original ones, so the rows modified
            ' afterwards are the renumbered ones. The update command's WHERE clause then matches
            ' on the accepted BuchDetailIdent.
            dsBuchDetailsMulti.AcceptChanges()

            ' This is the group ident of the selected row, which the "HG only" item uses to limit
            ' renumbering to that group's rows.
            allgID = CInt(bsBuchDetailsMulti.Current("BuchungsDetailHGIdent"))

            Dim dv As New DataView(dsBuchDetailsMulti.Tables("BuchDetails"))
            ' Rows are numbered in the existing HG_POS_SORT order, so the relative order is kept
            ' and only the numbers change.
            dv.Sort = "HG_POS_SORT"


            ' "Alle" renumbers every row of the table as one sequence across groups. "HG"
            ' renumbers only the rows that share the selected row's group ident.
            If sender.name = "cmstPositionen_miNeuNumHG" Then
                dv.RowFilter = "BuchungsDetailHGIdent = " & allgID
            End If


            Dim StartWert As Integer = fctReadInt16("DefPosStartwert", "S", Nothing)
            Dim Stufung As Integer = fctReadByte("DefPosNumericStufung", "S", Nothing)
            Dim Stellen As Integer = fctReadByte("DefPosStellen", "S", Nothing)
            Dim LeadingZero As Boolean = subReadBoolean("DefPosLeadingZero", "S", Nothing)
            Dim count As Integer = 0
            Dim NewPosNummer As Integer = 0

            For Each oRow As DataRowView In dv

                If count = 0 Then
                    NewPosNummer = StartWert
                Else
                    ' With StartWert 10 and Stufung 5, the rows get 10, 15, 20, and so on. The
                    ' count = 0 branch gives the same value the formula would.
                    NewPosNummer = StartWert + (count * Stufung)
                End If

                ' With LeadingZero set and Stellen 3, the number 10 becomes "010". Without
                ' LeadingZero it stays "10".
                oRow("PositionsNummer") = IIf(LeadingZero, NewPosNummer.ToString("D" & Stellen), NewPosNummer.ToString)

                'Überarbeitung der Darstellung HG POS
                oRow("HG_POS") = IIf(oRow("BuchungsDetailHGIdent") = 0, oRow("PositionsNummer"), _
                                          If(IsDBNull(oRow("HGKennung")), "", Trim(oRow("HGKennung"))) & fctReadString("DefPosTZ", "S", Nothing) & oRow("PositionsNummer"))

                ' The sort key pads the number to five digits, so string sorting matches numeric
                ' order. "00020" sorts before "00100", but "20" would sort after "100". Rows with
                ' group ident 0 get no group prefix.
                oRow("HG_POS_SORT") = IIf(oRow("BuchungsDetailHGIdent") = 0, NewPosNummer.ToString("D5"), _
                If(IsDBNull(oRow("HGKennung")), "", Trim(oRow("HGKennung"))) & fctReadString("DefPosTZ", "S", Nothing) & NewPosNummer.ToString("D5"))

                count += 1
            Next

            ' Renumbering only changes the dataset. This call writes PositionsNummer to the
            ' database.
            Call subAktualisierenPositionsnummer()

        Catch ex As Exception
            Dim strTitel As String = "Nummerierungs-Fehler (Alle oder HG)"
            Dim strError() As String = {Me.Name, "cmstPos_miNeuNumAllgemein_Click", CStr(Err.Number), Err.Description, "Fehler bei der Neu-Nummerierung (Alle oder nur HG)!"}
            Call fctShowMessageError(strError,
                                     strTitel,
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error,
                                     MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    Public Sub subAktualisierenPositionsnummer()

        Try

            daBuchDetailsMulti.UpdateCommand = fctCreateUpdateCommand_Pos(con)

            ' The update runs only when fctHatGeaendert reports changes for BuchDetails.
            If fctHatGeaendert(dsBuchDetailsMulti, "BuchDetails", strAktion, "") Then
                daBuchDetailsMulti.Update(dsBuchDetailsMulti, "BuchDetails")
            End If

        Catch x As Data.DBConcurrencyException
            ' The adapter raises this when an update affects no row, for example when the matching
            ' BuchDetailIdent no longer exists in the table.
            MessageBox.Show("Die Positionen konnten mit ihren" & vbNewLine & _
                            "neuen Pos.-Nrn. nicht aktualisiert werden" & vbNewLine & vbNewLine & _
                            "Bitte Maske schliessen und neu aufrufen!")

        Catch ex As Exception

            Dim strTitel As String = "Datenaktualisierung Positionen"
            Dim strError() As String = {Me.Name, "subAktualisierenPositionsnummer", CStr(Err.Number), Err.Description, "Probleme beim Aktualisieren der Positions-Nummern"}
            Call fctShowMessageError(strError,
                                     strTitel,
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error,
                                     MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Public Function fctCreateUpdateCommand_Pos(con As SqlConnection) As SqlCommand

        Dim cmd As New SqlCommand
        Dim param As SqlParameterCollection
        Dim p As SqlParameter

        ' Only PositionsNummer is written. HG_POS and HG_POS_SORT stay as display and sort values
        ' in the dataset.
        cmd.CommandText = "UPDATE tblBuchungsDetails SET PositionsNummer = @PositionsNummer WHERE BuchDetailIdent = @BuchDetailIdent"

        ' Provide the SqlConnection object.
        cmd.Connection = con

        ' Populate the parameter collection.

        ' Neu 16.02.06, Nummerierung
        param = cmd.Parameters
        ' The source column mapping makes the adapter fill this parameter from each modified row's
        ' current PositionsNummer.
        param.Add(New SqlParameter("@PositionsNummer", SqlDbType.VarChar, 5, "PositionsNummer"))

        '' Where-Clause für optmistic Concurrency
        p = New SqlParameter("@BuchDetailIdent", SqlDbType.Int, 4, "BuchDetailIdent")
        param.Add(p)
        ' The key is taken from the row's original version, so the WHERE clause targets the record
        ' as it was loaded or last accepted.
        p.SourceVersion = DataRowVersion.Original

        Return cmd
    End Function

#End Region
    Private Sub dgvPositionen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvPositionen.CellMouseDown
        ' Moving the position on right-click makes the context menu act on the row under the
        ' pointer. RowIndex -1 is the header row, which is skipped.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsBuchDetailsMulti.Position = e.RowIndex
        End If
    End Sub

    Private Sub btnSkonto_Click(sender As Object, e As EventArgs) Handles btnSkonto.Click

        Try

            Using frm As New frmSkontos
                With frm

                    Dim ZR() As Boolean = ZRRef("SKT")
                    ' Without the Suchen right the discount dialog is never shown.
                    If Not ZR(GetZR.Suchen) Then
                        ' The dialog is not opened without the right checked here.
                        Call subZRMeldungNoAccessRef()
                        Return
                    End If

                    .ZR = ZR

                    ' Aussensteuerung is set to True before the modal dialog is shown.
                    .Aussensteuerung = True
                    .ShowDialog()

                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            Call subCrossRefArtikel()
                            ' The existing bindings are cleared before subDatenBindung binds
                            ' again. A second binding to the same property would raise an error.
                            cbSkonto.DataBindings.Clear()
                            subDatenBindung("SKONTO")
                    End Select

                End With
            End Using

        Catch lex As Exception

            MessageBox.Show("Fehler beim Aufruf der Skontos")

        End Try

    End Sub

#Region "Druckansicht"

    Private Sub btnDruckansicht_Click(sender As Object, e As EventArgs) Handles btnDruckansicht.Click

        Dim dgRes As DialogResult

        Try

            'Option Druckzugriffsrechte
            Select Case bsBuchungenSng.Current("BuchungsartIdent")
                ' Each listed booking type has its own right key. Booking types not listed here
                ' reach printing without a right check.
                Case eSysBuchart.Rechnung
                    If Not ZRAlle("VK_RG", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If
                Case eSysBuchart.Lieferschein
                    If Not ZRAlle("VK_LS", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If
                Case eSysBuchart.Gutschrift
                    If Not ZRAlle("VK_GS", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If
                Case eSysBuchart.Angebot '25.01.13, Praxistest
                    If Not ZRAlle("VK_AG", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If
                Case eSysBuchart.Auftragsbestaetigung
                    If Not ZRAlle("VK_AGB", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If
                Case eSysBuchart.Bestellung
                    If Not ZRAlle("VK_BG", "DV", False) Then
                        Call subZRMeldundNoAccessAlle("DV")
                        Return
                    End If

            End Select

            ' EndEdit pushes pending control edits into the dataset, so fctHatGeaendert sees them.
            bsBuchungenSng.EndEdit()

            ' CloseOnlyWithOK forces the save prompt even when no change is detected. Answering No
            ' still prints.
            If fctHatGeaendert(dsBuchungenSng, "Buchungen", strAktion, "") Or CloseOnlyWithOK Then

                dgRes = MessageBox.Show("Es liegen Änderungen an der Buchung vor!" & vbNewLine & vbNewLine &
                    "Sollen die Anpassungen vor dem Druck gespeichert werden?", "Anpassungen speichern",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                Select Case dgRes
                    Case Windows.Forms.DialogResult.Yes
                        Call fctDatenaktualisierung()
                End Select
            End If

            'Beschleunigung Druck (12.07.10)
            '23.05.12, Ganze Zahlenformate fällig für den Export
            _03nbUmsatzsteuerES.Text = CDec(_03nbUmsatzsteuerES.Text).ToString("N2")
            ' The totals are reformatted with two decimals, for example 1234.5 becomes 1,234.50
            ' with culture-specific separators. Text that CDec cannot convert ends in the catch
            ' block, and nothing is printed.
            _03nbUmsatzsteuerNS.Text = CDec(_03nbUmsatzsteuerNS.Text).ToString("N2")
            _03nbSummenRabatt.Text = CDec(_03nbSummenRabatt.Text).ToString("N2")
            _04nbGesamtUmsatz.Text = CDec(_04nbGesamtUmsatz.Text).ToString("N2")

            ' The booking type and ident of the current booking select what subDrucken prints.
            Call subDrucken(CInt(bsBuchungenSng.Current("BuchungsartIdent")), _
                            CInt(bsBuchungenSng.Current("BuchungsIdent")), "")

        Catch ex As Exception
            MessageBox.Show(String.Format("Exception beim Druck: {0}", ex))
        End Try

    End Sub

#End Region

    Private Sub frmBuchungenSng_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try

            ' Tab 2 is selected while the splitters are set, and tab 0 is selected afterwards. As
            ' a result, every resize leaves the first tab visible.
            tcPositionen.SelectedTab = tcPositionen.TabPages(2)
            ' A stored value of 0 keeps the current splitter distance. Any other value is applied.
            ' Errors here are ignored by the empty catch.
            scProjekt__Adresse_Beschreibung.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Beschreibung_SD", "A", Nothing) = 0, _
                                                                  scProjekt__Adresse_Beschreibung.SplitterDistance, fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Beschreibung_SD", "A", Nothing))
            scProjekt__Adresse_Zusatz.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Zusatz_SD", "A", Nothing) = 0, _
                                                                  scProjekt__Adresse_Zusatz.SplitterDistance, fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Zusatz_SD", "A", Nothing))
            tcPositionen.SelectedTab = tcPositionen.TabPages(0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub tcPositionen_Click(sender As Object, e As EventArgs) Handles tcPositionen.Click
        Try

            Select Case tcPositionen.SelectedIndex

                Case 2
                    ' Clicking onto tab 2 restores only this splitter. The Zusatz splitter is set
                    ' only in the resize handler.
                    scProjekt__Adresse_Beschreibung.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Beschreibung_SD", "A", Nothing) = 0, _
                        scProjekt__Adresse_Beschreibung.SplitterDistance, fctReadInt32("frmBuchungenSng_scProjekt__Adresse_Beschreibung_SD", "A", Nothing))

            End Select

        Catch ex As Exception

        End Try
    End Sub


End Class
