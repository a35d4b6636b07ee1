' Loads the rows that the stored procedure usp_SelectBuchungenSMAdressenMulti returns for one
' article into a grid. Each row carries a booking and an address identifier. Typing in the search
' box filters the grid, and the user can open the selected booking or address in a modal form. On
' load the data is read first, then the saved window and column layout is applied, and only then
' is the quick search armed. On close the layout is written back unless reading it failed. Option
' Compare Text makes every string comparison in the file case-insensitive, including the type-name
' and menu-name Select Case branches.
Option Compare Text
Imports System.Data.SqlClient
Imports ElroNix.modDB
Imports ElroNix.modSettings
Imports ElroNix.modStringAndDates
Imports ElroNix.modDialoge
Imports ElroNix.modStyleAndEvents
''' <summary>
''' The caller must set intArtikelIdent before the form loads, because subDBZugriff reads it into
''' the procedure parameter when the form loads.
''' </summary>
Public Class frmBuchungenSMAdressenMulti

    Private cmd As SqlCommand
    Private cmb As SqlCommandBuilder
    Private con As SqlConnection
    Private cb As SqlCommandBuilder
    '
    Friend Shared dsAdressen As DataSet
    Private daAdressen As SqlDataAdapter
    ''' <summary>
    ''' The shared fields dsAdressen and bsAdressen are replaced by each instance's subDBZugriff, so
    ''' a second open instance repoints them to its own data.
    ''' </summary>
    Public Shared bsAdressen As BindingSource
    '
    Private dvAAdressen As DataView
    ''' <summary>
    ''' Stays False until loading finishes, so that text changes made while the form is being set up
    ''' do not run the quick search against a half-built grid.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Set when reading the saved layout failed; it stops subSchreibenSettings from overwriting the
    ''' reset size with the current one.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    '
    Private Sub frmAdressen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any exception in this chain ends the load silently; subDBZugriff and subLesenSettings
        ' show their own messages.
        Try
            '
            Call MakeDatenPool(False)
            Call subDBZugriff()
            Call subLesenSettings()
            Call subControlStyle(Me, False, False)
            '
            bolStart = True
            '
            dvAAdressen.RowFilter = "AlternativadressenIdent > 0"
Exitsub:
        Catch ex As Exception
        End Try

    End Sub
    Public Sub subDBZugriff()
        Try
            ' Called before strConnectionString is read on the next lines.
            Call subAktuelleDatenbank()
            '
            dsAdressen = New DataSet
            con = New SqlConnection
            con.ConnectionString = strConnectionString
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungenSMAdressenMulti"
            With cmd.Parameters
                ' The filter value comes from the intArtikelIdent property, so it reflects
                ' whatever the caller set before showing the form.
                .Add("@ArtikelIdent", Data.SqlDbType.Int).Value = intArtikelIdent
            End With
            daAdressen = New SqlDataAdapter(cmd)
            ' AddWithKey also brings the key columns of the result into the table schema, not just
            ' the column names and types.
            daAdressen.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraint checks are off, so rows that break the fetched key schema still load
            ' instead of making Fill throw.
            dsAdressen.EnforceConstraints = False
            ' Fill opens the closed connection itself and closes it again afterwards, so con is
            ' never opened explicitly.
            Dim numRedAdressen As Integer = daAdressen.Fill(dsAdressen, "Adressen")
            ' The grid is bound through this BindingSource, so its Filter (quick search) and
            ' Position (right-click) act on exactly what the grid shows.
            bsAdressen = New BindingSource
            bsAdressen.DataSource = dsAdressen
            bsAdressen.DataMember = "Adressen"
            '
            With dgvAdressen
                .DataSource = bsAdressen
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With
            ' Row heights are computed only for the rows on screen, which keeps large results from
            ' sizing every row at once.
            dgvAdressen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

            '
Exitsub:
        Catch ex As Exception
            Dim strTitle As String = "Datenbankzugriff"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subDBZugriff"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Fehler beim Datenbankzugriff"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


#Region "Properties"
    'Artikelident 

    Private _intArtikelIdent As Integer
    ''' <summary>
    ''' Read only while the data is being fetched; changing it later does not reload the grid.
    ''' </summary>
    Public Property intArtikelIdent() As Integer
        Get
            Return _intArtikelIdent
        End Get
        Set(value As Integer)
            _intArtikelIdent = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Putting the focus on the grid lets Enter open the current booking without a click first.
    ''' </summary>
    Private Sub frmBuchungenSMAdressenMulti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            dgvAdressen.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Persists size, location and column layout on every close, whichever way the form was closed.
    ''' </summary>
    Private Sub frmBuchungenSMAdressenMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' The handler is wired to btnAbbrechen even though its name refers to a different button.
    ''' </summary>
    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restores the saved size, location and column layout. An empty saved size means nothing was
    ''' stored, and then the designer layout is kept.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim strSetting As String
            '
            If Not fctReadSize("frmBuchungenSMAdressenMulti_Size", "A"c, Nothing).IsEmpty Then
                ' The size is read a second time here rather than reusing the value tested above.
                Me.Size = fctReadSize("frmBuchungenSMAdressenMulti_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmBuchungenSMAdressenMulti_Location", "A"c, Nothing)
                '
                strSetting = Nothing
                ' Expected format is Name:DisplayIndex:Width joined by semicolons, for example
                ' "BuchungsIdent:0:80;Name:1:200".
                strSetting = fctReadString("frmBuchungenSMAdressenMulti_dgvAdressen_SI", "A"c, Nothing)
                '
                Dim strColumns() As String = strSetting.Split(";")
                Dim strColumn As String
                For Each strColumn In strColumns
                    Dim strProps() As String = strColumn.Split(":")
                    With dgvAdressen.Columns(strProps(0))
                        .DisplayIndex = strProps(1)
                        ' A width is applied only to columns that do not size themselves; an
                        ' auto-sized column would override it anyway.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = strProps(2)
                        End If
                    End With
                Next
            End If

        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subLesenSettings"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' On any read error the stored size is reset, so the next open starts from the
            ' designer size instead of failing again.
            Call subWriteSize("frmBuchungenSMAdressenMulti_Size", Nothing, "A"c, Nothing)           'Größe auf Nothing = über Designer festgelegte Größe 
            ' The flag is set here so the close handler does not save the current layout and undo
            ' the reset.
            bolSizeReset = True
        End Try
    End Sub
    '
    Public Sub subSchreibenSettings()
        Try
            ' After a failed read nothing is saved for the rest of this form's life, not even a
            ' layout the user corrected afterwards.
            If bolSizeReset Then Exit Sub
            '
            Call subWriteSize("frmBuchungenSMAdressenMulti_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmBuchungenSMAdressenMulti_Location", Me.Location, "A"c, Nothing)
            '
            Dim intColumn As Integer = 0
            '
            Dim stbSettings As New System.Text.StringBuilder(2000)
            Dim col As DataGridViewColumn
            intColumn = 0
            ' Columns are written in collection order with their current DisplayIndex, which is
            ' the same format subLesenSettings parses back.
            For Each col In dgvAdressen.Columns
                '
                intColumn = intColumn + 1
                If intColumn <> 1 Then
                    stbSettings.Append(";")
                End If

                stbSettings.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next
            Call subWriteString("frmBuchungenSMAdressenMulti_dgvAdressen_SI", stbSettings.ToString, "A"c, Nothing)


        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subSchreibenSettings"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#Region "2a_Suche Quick"
    '
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        '
        txbSuchbegriff.Text = ""
        '
    End Sub
    '
    Private Sub dgvAdressen_DoubleClick(sender As Object, e As EventArgs) Handles dgvAdressen.DoubleClick
        Try
            ' Double-clicking anywhere on the grid, headers included, opens the current row's
            ' booking.
            Call subOpenBuchungen()
            '
Exitsub:
        Catch ex As Exception
        End Try
    End Sub
    '
    Public Sub subOpenBuchungen()
        Try
            ' The booking form is shown modally, so this form waits until it closes. With no
            ' current row, CurrentRow is Nothing and the resulting exception shows the error
            ' message below.
            Dim frmAufruf As New frmBuchungenSng
            With frmAufruf
                .intBuchungsIdent = Me.dgvAdressen.CurrentRow.Cells("BuchungsIdent").Value
                .strAktion = "EDIT"
                .bolOnlyRead = False
                .TP = Nothing
                ' The booking type is taken from the same row as the identifier so that the form
                ' opens in the matching mode.
                .byteBuchungsArt = dgvAdressen.CurrentRow.Cells("BuchungsArtIdent").Value
                .ShowDialog()
            End With
Exitsub:
        Catch ex As Exception
            Dim strTitle As String = "Anzeige Dokument"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subOpenBuchungen"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Fehler beim Aufruf des Dokumentes"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '
    Private Sub dgvAdressen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAdressen.KeyDown
        Try
            ' Setting Handled stops the grid from also moving the selection down a row, so the
            ' booking that opens is the one that was selected.
            If e.KeyCode = Keys.Return Then
                e.Handled = True
                Call subOpenBuchungen()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '
    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        '
        If bolStart Then
            ' Every keystroke rebuilds the filter. Clearing the box with btnReset also lands here.
            Call subSuchenQuick()
        End If
        '
    End Sub
    ''' <summary>
    ''' Builds a DataView filter expression from the search text across all visible typed columns
    ''' and joins the terms with OR, so a row matches if any column matches. For the input "42" with
    ''' an Int32 column BuchungsIdent and a String column Name, the result is BuchungsIdent = 42 OR
    ''' Name Like '%...%'. Numeric and date terms are added only when the text parses as that type,
    ''' while string columns always get a term.
    ''' </summary>
    Private Sub subSuchenQuick()
        Try
            Dim strScript As String = ""
            Dim strInfo As String = ""
            Dim intZaehler As Integer = 1
            '
            For Each col As DataGridViewColumn In dgvAdressen.Columns
                ' Columns without a value type, and hidden columns, add no term; intZaehler
                ' therefore counts only the terms actually written, so " OR " never leads the
                ' expression.
                If col.ValueType Is Nothing Then
                    'nichts tun
                ElseIf Not col.Visible Then
                    'nichts tun  
                Else
                    ' The comparison is case-insensitive under Option Compare Text; types other
                    ' than the four listed add no term.
                    Select Case col.ValueType.ToString
                        Case "System.Int32" 'Ganze Zahlen
                            Dim intNumber As Integer = 0
                            If Integer.TryParse(txbSuchbegriff.Text, intNumber) = True Then
                                If intZaehler = 1 Then
                                    strScript = strScript & col.Name & " = " & intNumber
                                    intZaehler = intZaehler + 1
                                Else
                                    strScript = strScript & " OR " & col.Name & " = " & intNumber
                                    intZaehler = intZaehler + 1
                                End If
                            End If
                        Case "System.Decimal" 'Dezimalzahlen
                            Dim decZahlDecimal As Decimal
                            If Decimal.TryParse(txbSuchbegriff.Text, decZahlDecimal) = True Then
                                ' CStr uses the current culture. Under a culture with a decimal
                                ' comma, 1,5 becomes "1,5" and then "1.5", the form the filter
                                ' syntax needs.
                                Dim strNumber As String = CStr(decZahlDecimal).Replace(",", ".")
                                If intZaehler = 1 Then
                                    strScript = strScript & col.Name & " = " & strNumber
                                    intZaehler = intZaehler + 1
                                Else
                                    strScript = strScript & " OR " & col.Name & " = " & strNumber
                                    intZaehler = intZaehler + 1
                                End If
                            End If
                        Case "System.DateTime"
                            Dim datSuchDatum As Date
                            If Date.TryParse(txbSuchbegriff.Text, datSuchDatum) = True Then
                                If intZaehler = 1 Then
                                    ' The date is written with the current culture's default
                                    ' format, wrapped in # and single quotes.
                                    strScript = strScript & col.Name & " = '#" & datSuchDatum & "#'"
                                    intZaehler = intZaehler + 1
                                Else
                                    strScript = strScript & " OR " & col.Name & " = '#" & datSuchDatum & "#'"
                                    intZaehler = intZaehler + 1
                                End If
                            End If
                        Case "System.String"
                            If intZaehler = 1 Then
                                ' The search text is passed through fctLikeText of
                                ' frmAlternativAdressenSMMulti before being placed between the %
                                ' wildcards.
                                strScript = strScript & col.Name & " Like " & "'%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                                intZaehler = intZaehler + 1
                            Else
                                strScript = strScript & " OR " & col.Name & " Like " & "'%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                                intZaehler = intZaehler + 1
                            End If
                    End Select
                End If
            Next
            strInfo = "Die komplette Übersicht wurde gefiltert nach dem Begriff -- " & txbSuchbegriff.Text
            ' If no term was built, strScript stays empty and the assignment lifts any earlier
            ' filter.
            bsAdressen.Filter = strScript
Exitsub:
        Catch ex As Exception
            Dim strTitle As String = "Suche Komfortleiste"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subSuchenKomfortleiste"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Erstellung des Such-Scriptes"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#Region "7_Kontextmenu Quickbar"
    'Subs für Kontextmenu Datagridview
    Private Sub subKontextMenuDaten_Auswahl(sender As Object, e As EventArgs) Handles cmstSMAdressen_miAdressen.Click, cmstSMAdressen_miBuchungen.Click
        ' Both context-menu items share this handler and are told apart by the sender's name, read
        ' late-bound.
        Try
            Dim strKurzbelegNummer As String = Nothing
            '
            Select Case sender.name
                ' Opens the row selected by the right-click, because CellMouseDown moved the
                ' position first.
                Case "cmstSMAdressen_miBuchungen"
                    Call subOpenBuchungen()
                    Exit Sub

                ' The address form opens only when Inaktiv is "N" (case-insensitive here); any
                ' other value shows the deleted-customer message instead.
                Case "cmstSMAdressen_miAdressen"
                    '
                    If bsAdressen.Current("Inaktiv") = "N" Then 'wenn die Adresse nicht deaktiviert ist!
                        ' Identifier and number come from the grid's current row, while the
                        ' Inaktiv check uses bsAdressen.Current; both refer to the same row
                        ' because the grid is bound to bsAdressen.
                        Dim frmAufruf As New frmAdressenSng
                        With frmAufruf
                            .AdressenIdent = dgvAdressen.CurrentRow.Cells("AdressenIdent").Value
                            .AdressenNummer = dgvAdressen.CurrentRow.Cells("Adressennummer").Value.ToString
                            .Aktion = "EDIT"
                            .OnlyRead = False
                            .TP = Nothing
                            .ShowDialog()
                        End With
                    Else
                        ' No form is opened in this branch; the message is shown instead.
                        MessageBox.Show("Der Kunde wurde bereits gelöscht!", "Kunde gelöscht")
                    End If
            End Select

Exitsub:
        Catch ex As Exception
            Dim strTitle As String = "Kontextmenu Adressen"
            Dim strError(4) As String
            strError(0) = Me.Name
            strError(1) = "subKontextmenuDaten"
            strError(2) = CStr(Err.Number)
            strError(3) = Err.Description
            strError(4) = "Fehler beim Kontextmenu Adressen"
            Call fctShowMessageError _
            (strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub
    '
    Private Sub dgvAdressenVarianten_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvAdressen.CellMouseDown
        ' A right-click on a data row selects it before the context menu opens. RowIndex is -1 on
        ' the header row, which is excluded, and the row index matches the BindingSource position
        ' because the grid is bound to bsAdressen.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            'Datensatz markieren
            bsAdressen.Position = e.RowIndex
        End If
    End Sub
#End Region
End Class
