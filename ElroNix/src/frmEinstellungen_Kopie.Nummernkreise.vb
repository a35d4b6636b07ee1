' Maintains the numbering and settings tabs of the settings form. Each number-format box is sent
' through fctCheckNummernFormat, and the indexed result fills that kind's preview, range and
' start-value boxes. The name-slot checkboxes keep the active slots 1 to 5 contiguous from slot 1.
' The decimal spinners push their values into the matching number controls. subDBZugriff loads two
' stored-procedure results into datasets and binding sources behind a master grid and a details
' grid, and the grid events open modal dialogs that share those tables. Since the grid handlers
' use the binding sources that subDBZugriff creates, it has to run first.
Option Compare Text
Option Explicit On

Imports System.Data.SqlClient


Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

#Region "Variablen"


    'FENBETO
    Private Sub txbFormatArtikel_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatArtikel.TextChanged

        ' The result is used as an indexed object with at least four slots. Slot 1 is the preview,
        ' slots 2 and 3 are the range start and end, and slot 0 is an alternative preview. The
        ' other number kinds below follow the same pattern with their own boxes.
        Dim strNummer As Object = fctCheckNummernFormat(txbFormatArtikel.Text)

        txbVorschauArtikel.Text = strNummer(1)
        txbNKVonArtikel.Text = strNummer(2)
        txbNKBisArtikel.Text = strNummer(3)

        ' Slot 0 replaces the preview only when it holds text. With an empty slot 0 the box keeps
        ' slot 1.
        If strNummer(0).length > 0 Then
            txbVorschauArtikel.Text = strNummer(0)
        End If

        ' The start value is reset to the range start on every edit of the format, so a start
        ' value typed in by hand is overwritten whenever the format text changes.
        txbStartwertArtikel.Text = strNummer(2)

    End Sub
    ''' <summary>
    ''' Same slot mapping as for articles, applied to the supplier boxes.
    ''' </summary>
    Private Sub txbFormatLieferanten_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatLieferanten.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatLieferanten.Text)

        txbVorschauLieferanten.Text = strNummer(1)
        txbNKVonLieferanten.Text = strNummer(2)
        txbNKBisLieferanten.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauLieferanten.Text = strNummer(0)
        End If

        txbStartwertLieferanten.Text = strNummer(2)

    End Sub
    Private Sub txbFormatAngebote_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatAngebote.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatAngebote.Text)

        txbVorschauAngebote.Text = strNummer(1)
        txbNKVonAngebote.Text = strNummer(2)
        txbNKBisAngebote.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauAngebote.Text = strNummer(0)
        End If

        txbStartwertAngebote.Text = strNummer(2)

    End Sub
    Private Sub txbFormatRechnungen_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatRechnungen.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatRechnungen.Text)

        txbVorschauRechnungen.Text = strNummer(1)
        txbNKVonRechnungen.Text = strNummer(2)
        txbNKBisRechnungen.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauRechnungen.Text = strNummer(0)
        End If

        txbStartwertRechnungen.Text = strNummer(2)

    End Sub
    Private Sub txbFormatGutschriften_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatGutschriften.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatGutschriften.Text)

        txbVorschauGutschriften.Text = strNummer(1)
        txbNKVonGutschriften.Text = strNummer(2)
        txbNKBisGutschriften.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauGutschriften.Text = strNummer(0)
        End If

        txbStartwertGutschriften.Text = strNummer(2)

    End Sub

    ''' <summary>
    ''' Same slot mapping, applied to the LScheine boxes. As with the other kinds, the start value
    ''' follows slot 2.
    ''' </summary>
    Private Sub txbFormatLScheine_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatLScheine.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatLScheine.Text)

        txbVorschauLScheine.Text = strNummer(1)
        txbNKVonLScheine.Text = strNummer(2)
        txbNKBisLScheine.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauLScheine.Text = strNummer(0)
        End If

        txbStartwertLScheine.Text = strNummer(2)

    End Sub
    Private Sub txbFormatBestellungen_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatBestellungen.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatBestellungen.Text)

        txbVorschauBestellungen.Text = strNummer(1)
        txbNKVonBestellungen.Text = strNummer(2)
        txbNKBisBestellungen.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauBestellungen.Text = strNummer(0)
        End If

        txbStartwertBestellungen.Text = strNummer(2)

    End Sub

    ''' <summary>
    ''' Same slot mapping, applied to the AuftBest boxes.
    ''' </summary>
    Private Sub txbFormatAuftBest_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbFormatAuftBest.TextChanged

        Dim strNummer As Object = fctCheckNummernFormat(txbFormatAuftBest.Text)

        txbVorschauAuftBest.Text = strNummer(1)
        txbNKVonAuftBest.Text = strNummer(2)
        txbNKBisAuftBest.Text = strNummer(3)

        If strNummer(0).length > 0 Then
            txbVorschauAuftBest.Text = strNummer(0)
        End If

        txbStartwertAuftBest.Text = strNummer(2)

    End Sub

#End Region

#Region "Events chbLID..."
    ''' <summary>
    ''' The Click event is raised after the box has toggled, so each handler sees the new state and
    ''' undoes it when the rule is broken. Slot 1 can never be cleared. Setting Checked in code does
    ''' not raise Click again.
    ''' </summary>
    Private Sub chbLID1Aktiv_Click(sender As System.Object, e As System.EventArgs) Handles chbLID1Aktiv.Click

        If (chbLID1Aktiv.Checked = False) Then
            MessageBox.Show("Name 1 kann nicht deaktiviert werden", "Lagerpositionen")
            chbLID1Aktiv.Checked = True
        End If

    End Sub
    Private Sub chbLID2Aktiv_Click(sender As System.Object, e As System.EventArgs) Handles chbLID2Aktiv.Click

        ' A slot can be cleared only while every higher slot is clear. For example, with slots 1
        ' to 3 active, clearing 2 is undone because 3 is still on.
        If (chbLID2Aktiv.Checked = False) AndAlso ((chbLID5Aktiv.Checked = True) Or _
          (chbLID4Aktiv.Checked = True) Or (chbLID3Aktiv.Checked = True)) Then
            MessageBox.Show("Namen 3 bis 5 müssen zunächst" & vbCrLf & "deaktiviert werden", "Lagerpositionen")
            chbLID2Aktiv.Checked = True
        End If

    End Sub
    Private Sub chbLID3Aktiv_Click(sender As System.Object, e As System.EventArgs) Handles chbLID3Aktiv.Click

        If (chbLID3Aktiv.Checked = False) AndAlso ((chbLID5Aktiv.Checked = True) Or _
           (chbLID4Aktiv.Checked = True)) Then
            MessageBox.Show("Namen 4 und 5 müssen zunächst" & vbCrLf & "deaktiviert werden", "Lagerpositionen")
            chbLID3Aktiv.Checked = True
        End If

        ' The second check covers switching the slot on. Slot 3 stays active only if slot 2 is
        ' active. Turning slots on goes from the bottom up, turning them off from the top down.
        If (chbLID3Aktiv.Checked = True) AndAlso (chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Name 2 muss zunächst" & vbCrLf & "aktiviert werden", "Lagerpositionen")
            chbLID3Aktiv.Checked = False
        End If

    End Sub
    Private Sub chbLID4Aktiv_Click(sender As System.Object, e As System.EventArgs) Handles chbLID4Aktiv.Click

        If (chbLID4Aktiv.Checked = False) AndAlso (chbLID5Aktiv.Checked = True) Then
            MessageBox.Show("Name 5 muss zunächst" & vbCrLf & "deaktiviert werden", "Lagerpositionen")
            chbLID4Aktiv.Checked = True
        End If

        ' The parentheses group the two Or tests, so slot 4 is cleared again when either slot 3 or
        ' slot 2 is off.
        If (chbLID4Aktiv.Checked = True) AndAlso (chbLID3Aktiv.Checked = False _
           Or chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Namen 2 und 3 müssen zunächst" & vbCrLf & "aktiviert werden", "Lagerpositionen")
            chbLID4Aktiv.Checked = False
        End If

    End Sub
    Private Sub chbLID5Aktiv_Click(sender As System.Object, e As System.EventArgs) Handles chbLID5Aktiv.Click

        ' Slot 5 is the top slot, so only the switching-on rule applies: slots 2, 3 and 4 must all
        ' be active.
        If (chbLID5Aktiv.Checked = True) AndAlso (chbLID4Aktiv.Checked = False _
           Or chbLID3Aktiv.Checked = False Or chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Namen 2 bis 4 müssen zunächst" & vbCrLf & "aktiviert werden", "Lagerpositionen")
            chbLID5Aktiv.Checked = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Copies each spinner's value, as an integer, into the Decimale setting of the matching number
    ''' control. This lets the sample fields show the chosen number of decimal places.
    ''' </summary>
    Private Sub subSettingsDezimalstellen()

        nbPreisNetto.Decimale = CInt(nupPreisNetto.Value)
        nbPreisBrutto.Decimale = CInt(nupPreisBrutto.Value)

        nbSumPreisNetto.Decimale = CInt(nupSumPreisNetto.Value)
        nbSumPreisBrutto.Decimale = CInt(nupSumPreisBrutto.Value)

        nbRabattProzent.Decimale = CInt(nupRabattProzent.Value)
        nbRabattEuro.Decimale = CInt(nupRabattEuro.Value)
        nbUStProzent.Decimale = CInt(nupUStProzent.Value)
        nbMenge.Decimale = CInt(nupMenge.Value)
        nbSkontoProzent.Decimale = CInt(nupSkontoProzent.Value)

    End Sub
    ''' <summary>
    ''' Any of the nine spinners triggers this, and all nine settings are reapplied each time, not
    ''' only the one that changed.
    ''' </summary>
    Private Sub Preise_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nupPreisNetto.ValueChanged, nupPreisBrutto.ValueChanged, _
                                                                                            nupSumPreisNetto.ValueChanged, nupSumPreisBrutto.ValueChanged, _
                                                                                            nupRabattProzent.ValueChanged, nupRabattEuro.ValueChanged, _
                                                                                            nupUStProzent.ValueChanged, nupMenge.ValueChanged, _
                                                                                            nupSkontoProzent.ValueChanged

        subSettingsDezimalstellen()

    End Sub

#Region "Events FENBETO Einstellungen"
    Public Sub subDBZugriff()

        ' subAktuelleDatenbank runs before the connection string is read from modDB.
        subAktuelleDatenbank()

        Dim intRowsAffected As Integer
        Dim strConnectionString As String

        strConnectionString = modDB.strConnectionString
        intRowsAffected = 0

        Try

            con = New SqlConnection
            con.ConnectionString = strConnectionString

            dsFENBETOMulti = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectFENBETOEinstellungenMulti"

            With cmd.Parameters
                ' An IdentLast value of 0 and the current bolDelFlag are passed to the procedure.
                ' The details query below uses the same pair.
                .Add("@FENBETOIdentLast", SqlDbType.Int).Value = 0
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag

            End With

            daFENBETOMulti = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the new table, so the binding source and the
            ' dialogs can work on keyed rows.
            daFENBETOMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off during Fill so rows can be loaded in any order. Turning them
            ' back on checks the whole table, and a violation raises an exception that lands in
            ' the Catch below.
            dsFENBETOMulti.EnforceConstraints = False
            intRowsAffected = daFENBETOMulti.Fill(dsFENBETOMulti, "FENBETO")
            dsFENBETOMulti.EnforceConstraints = True

            ' The master grid is bound at this point, before the details binding source exists.
            ' Its SelectionChanged handler therefore has to allow bsFENBETODetailsMulti to be
            ' Nothing.
            bsFENBETOMulti = New BindingSource
            bsFENBETOMulti.DataMember = "FENBETO"
            bsFENBETOMulti.DataSource = dsFENBETOMulti

            With dgvFENBETO
                .DataSource = bsFENBETOMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            dsFENBETODetailsMulti = New DataSet
            ' cmd gets a new object here. daFENBETOMulti still keeps the first command as its select
            ' command, so the main list's query is not changed.
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectFENBETOEinstellungenDetailsMulti"

            With cmd.Parameters
                .Add("@FENBETOMerkmalIdentlast", SqlDbType.Int).Value = 0
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            daFENBETODetailsMulti = New SqlDataAdapter(cmd)
            daFENBETODetailsMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            dsFENBETODetailsMulti.EnforceConstraints = False
            intRowsAffected = daFENBETODetailsMulti.Fill(dsFENBETODetailsMulti, "FENBETODetails")
            dsFENBETODetailsMulti.EnforceConstraints = True

            ' The details grid gets the whole details table. The master grid's SelectionChanged
            ' handler narrows it by filter.
            bsFENBETODetailsMulti = New BindingSource
            bsFENBETODetailsMulti.DataMember = "FENBETODetails"
            bsFENBETODetailsMulti.DataSource = dsFENBETODetailsMulti

            With dgvFENBETODetails
                .DataSource = bsFENBETODetailsMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            Dim strHeader As String = "Datenbankzugriff"
            ' Inside Catch the Err object holds the exception, so its number and description go
            ' into the message together with the form and method name.
            Dim errorstring() As String = {Me.Name, "subDBZugriff", CStr(Err.Number), Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(errorstring, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try


    End Sub
    Private Sub dgvFENBETO_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvFENBETO.CellMouseDown

        ' A right click moves the current row to the row under the mouse, so the context-menu
        ' actions work on that row. Header clicks are skipped because they have a RowIndex of -1.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then

            bsFENBETOMulti.Position = e.RowIndex

        End If

    End Sub
    Private Sub dgvFENBETO_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles dgvFENBETO.SelectionChanged

        If bsFENBETODetailsMulti Is Nothing OrElse dgvFENBETO.CurrentRow Is Nothing Then Exit Sub
        ' For example, a current master row with FENBETOIdent 7 gives the filter "FENBETOIdent =
        ' 7", and only its detail rows stay visible.
        bsFENBETODetailsMulti.Filter = "FENBETOIdent = " & CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)

    End Sub
    Private Sub subShowFENBETO(strAktion As String)

        ' Only NEW works without a current row. Under Option Compare Text the action strings are
        ' compared case-insensitively.
        If strAktion <> "NEW" AndAlso dgvFENBETO.CurrentRow Is Nothing Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
            Exit Sub
        End If

        Using frm As New ElroNix.frmFENBETOEinstellungenSng

            If strAktion = "NEW" Then
                ' Ident 0 marks a new record for the dialog. EDIT and DEL pass the ident of the
                ' current master row.
                frm.FENBETOEinstellungenSng_FENBETOIdent = 0
            Else
                frm.FENBETOEinstellungenSng_FENBETOIdent = CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)
            End If

            frm.FENBETOEinstellungenSng_Aktion = strAktion
            ' The dialog gets this form's table and binding source as references, so anything it
            ' changes there shows in dgvFENBETO.
            frm.dtFENBETO = dsFENBETOMulti.Tables("FENBETO")
            frm.bsFENBETO = bsFENBETOMulti

            ' The dialog is modal. Using disposes it once ShowDialog returns.
            Call frm.ShowDialog()

        End Using

    End Sub
    Private Sub dgvFENBETOEinstellungen_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvFENBETO.DoubleClick

        ' The Count check stops an empty list from reaching subShowFENBETO.
        If bsFENBETOMulti.Count = 0 Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
        Else
            Call subShowFENBETO("EDIT")
        End If

    End Sub


    Private Sub cmstFENBETOEinstellungen_miBearbeiten_Click(sender As System.Object, e As System.EventArgs) Handles cmstFENBETOEinstellungen_miBearbeiten.Click
        Call subShowFENBETO("EDIT")
    End Sub
    Private Sub cmstFENBETOEinstellungen_miNeu_Click(sender As System.Object, e As System.EventArgs) Handles cmstFENBETOEinstellungen_miNeu.Click
        Call subShowFENBETO("NEW")
    End Sub
    Private Sub cmstFENBETOEinstellungen_miLoeschen_Click(sender As System.Object, e As System.EventArgs) Handles cmstFENBETOEinstellungen_miLoeschen.Click
        Call subShowFENBETO("DEL")
    End Sub
    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW. Setting e.Handled before the dialog opens
    ''' keeps the grid's own key handling from running as well.
    ''' </summary>
    Private Sub dgvFENBETO_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvFENBETO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call subShowFENBETO("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            Call subShowFENBETO("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowFENBETO("NEW")
        End If

    End Sub

    Private Sub subShowFENBETODetails(strAktion As String)

        ' NEW needs a current main row, the other actions a current details row.
        If If(strAktion = "NEW", dgvFENBETO, dgvFENBETODetails).CurrentRow Is Nothing Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
            Exit Sub
        End If

        Using frm As New ElroNix.frmFENBETOEinstellungenDetailsSng

            ' A new detail gets ident 0 and takes its parent ident from the current master row.
            ' EDIT and DEL read both idents from the details grid's DT_ columns.
            If strAktion = "NEW" Then
                frm.FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent = 0
                frm.FENBETOEinstellungenDetailsSng_FENBETOIdent = CInt(dgvFENBETO.CurrentRow.Cells("FENBETOIdent").Value)
            Else
                frm.FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent = CInt(dgvFENBETODetails.CurrentRow.Cells("DT_FENBETOMerkmalIdent").Value)
                frm.FENBETOEinstellungenDetailsSng_FENBETOIdent = CInt(dgvFENBETODetails.CurrentRow.Cells("DT_FENBETOIdent").Value)
            End If

            frm.FENBETOEinstellungenDetailsSng_Aktion = strAktion
            ' The master table goes to the dialog alongside the details table and binding source,
            ' so edits there appear in dgvFENBETODetails.
            frm.dtFENBETO = dsFENBETOMulti.Tables("FENBETO")

            frm.dtFENBETODetails = dsFENBETODetailsMulti.Tables("FENBETODetails")
            frm.bsFENBETODetails = bsFENBETODetailsMulti

            Call frm.ShowDialog()

        End Using

    End Sub
    Private Sub dgvFENBETOEinstellungenDetails_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvFENBETODetails.DoubleClick

        ' As with the master grid, an empty details list shows a message and no dialog opens.
        If bsFENBETODetailsMulti.Count = 0 Then
            MessageBox.Show("Es sind keine FENBETO vorhanden")
        Else
            Call subShowFENBETODetails("EDIT")

        End If

    End Sub

#End Region

End Class
