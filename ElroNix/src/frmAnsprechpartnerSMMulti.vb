''' <summary>
''' Lets the user pick one contact row from a grid that shows the "Ansprechpartner" table of the
''' dataset held on frmAdressenSng, and returns that row's AnsprechpartnerIdent through
''' ProjektleiterIdent with DialogResult OK. Load binds the grid through a private BindingSource,
''' restores the saved size, location and column layout, and then applies the shared styling.
''' Closing the form writes that layout back. Each edit of the search box re-filters the
''' BindingSource, and the reset button clears the filter. Double-click, Enter and the accept button
''' all go through subUebertragen, so the selection rule lives in one place.
''' </summary>
Public Class frmAnsprechpartnerSMMulti

    ''' <summary>
    ''' This form's own view of the table: its Filter drives the search and its Current decides
    ''' which row is returned.
    ''' </summary>
    Private bsAP As BindingSource
    ''' <summary>
    ''' Set when reading the settings fails, so that closing the form does not overwrite the zero
    ''' size that was just written as a reset.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    Private Sub frmAnsprechpartnerMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bsAP = New BindingSource
        bsAP.DataSource = frmAdressenSng.dsAnsprechpartnerMulti
        bsAP.DataMember = "Ansprechpartner"

        dgvAnsprechpartner.DataSource = bsAP
        dgvAnsprechpartner.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Runs after the DataSource is set, because it looks up the grid's columns by name.
        subLesenSettings()
        dgvAnsprechpartner.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

        modStyleAndEvents.subControlStyle(Me, False, False)

    End Sub

    Private Sub frmAnsprechpartnerMulti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        dgvAnsprechpartner.Focus()

    End Sub

    Private Sub btnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click

        Call subUebertragen()

    End Sub

    Public Sub subUebertragen()

        ' Both the shared source and the filtered local view must hold rows. If the filter hides
        ' every row, nothing happens and the dialog stays open. DialogResult is set before Close,
        ' so a ShowDialog caller reads OK.
        If frmAdressenSng.bsAnsprechpartnerMulti.Count > 0 AndAlso bsAP.Count > 0 Then
            ' Current is the selected row; its ident value is converted implicitly to the Integer
            ' property.
            ProjektleiterIdent = bsAP.Current("AnsprechpartnerIdent")
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If


    End Sub

    Private Sub dgvAnsprechpartner_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAnsprechpartner.DoubleClick

        If bsAP.Count = 0 Then

            ' On an empty grid, a double-click shows a message instead of doing nothing.
            modDialoge.fctLeeresDGV("Ansprechpartner")

        Else

            Call subUebertragen()

        End If

    End Sub

    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dgvAnsprechpartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAnsprechpartner.KeyDown


        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            ' Marking the key as handled keeps the grid from moving to the next row on Enter, so
            ' the row the user sees is the one that is taken.
            e.Handled = True
            Call subUebertragen()

        End If

    End Sub

    Public Sub subLesenSettings()

        Try

            Dim tmpSize As Size

            'Size
            tmpSize = modSettings.fctReadSize("frmAnsprechpartnerMulti_Size", "A"c, Nothing)
            ' An empty size means nothing was stored or a reset was written after a failure; then
            ' location and columns are skipped as well.
            If Not tmpSize.IsEmpty Then
                Size = modSettings.fctReadSize("frmAnsprechpartnerMulti_Size", "A"c, Nothing)

                Location = modSettings.fctReadPoint("frmAnsprechpartnerMulti_Location", "A"c, Nothing)

                'ColumnName:DisplayIndex:Width
                Dim strBuild As String
                strBuild = Nothing

                strBuild = modSettings.fctReadString("frmAnsprechpartnerMulti_dgvAnsprechpartner_SI", "A"c, Nothing)

                ' The stored text holds entries separated by ";", each written as
                ' "Name:DisplayIndex:Width". For example, "ColA:2:150" puts ColA at display
                ' position 2 with width 150. An unknown name or a malformed entry throws, and the
                ' Catch below handles it.
                Dim arrSI() As String = strBuild.Split(";"c)
                Dim arrSITeile() As String

                For Each strSIEintrag As String In arrSI

                    arrSITeile = strSIEintrag.Split(":"c)

                    With dgvAnsprechpartner.Columns.Item(arrSITeile(0))
                        .DisplayIndex = arrSITeile(1)

                        ' Width is applied only to columns without an autosize mode, since an
                        ' autosize mode would override it.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                            OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then

                            .Width = arrSITeile(2)

                        End If

                    End With

                Next

            End If

        Catch ex As Exception

            Dim Msg(4) As String
            Dim Title As String = "Einstellungen"

            Msg(0) = Me.Name
            Msg(1) = "subLesenSettings"
            Msg(2) = Err.Number
            Msg(3) = Err.Description
            Msg(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            modDialoge.fctShowMessageError(Msg, Title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' Storing an empty size makes the next load skip the whole restore and start from the
            ' designer layout.
            modSettings.subWriteSize("frmAnsprechpartnerMulti_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True

        End Try

    End Sub

    Public Sub subSchreibenSettings()

        Try

            If bolSizeReset Then
                Exit Sub
            End If

            'Normale Size sichern
            modSettings.subWriteSize("frmAnsprechpartnerMulti_Size", Me.Size, "A"c, Nothing)

            modSettings.subWritePoint("frmAnsprechpartnerMulti_Location", Me.Location, "A"c, Nothing)

            'ColumnName:DisplayIndex:Width
            Dim intI As Integer = 0
            Dim strBuild As New Text.StringBuilder(2000)
            Dim dgvCol As DataGridViewColumn

            'Speichern Columns
            intI = 0
            ' Writes every column in the format that subLesenSettings parses; intI only keeps ";"
            ' from appearing before the first entry.
            For Each dgvCol In dgvAnsprechpartner.Columns

                intI += 1
                If intI <> 1 Then strBuild.Append(";")

                strBuild.Append(dgvCol.Name.ToString & ":" & dgvCol.DisplayIndex.ToString & ":" & dgvCol.Width.ToString)

            Next
            modSettings.subWriteString("frmAnsprechpartnerMulti_dgvAnsprechpartner_SI", strBuild.ToString, "A"c, Nothing)

        Catch ex As Exception

            Dim Msg(4) As String
            Dim Title As String = "Einstellungen"

            Msg(0) = Me.Name
            Msg(1) = "subSchreibenSettings"
            Msg(2) = Err.Number
            Msg(3) = Err.Description
            Msg(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            modDialoge.fctShowMessageError(Msg, Title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try


    End Sub

    Private Sub frmAnsprechpartnerMulti_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Saving happens on every close, whether the user confirmed or cancelled.
        subSchreibenSettings()

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        bsAP.Filter = modSuchenFiltern.fctCreateFilterText(Me.dgvAnsprechpartner, txbSuchbegriff.Text)

    End Sub

    ''' <summary>
    ''' Read by the caller after OK; it keeps its default of 0 unless subUebertragen assigned it.
    ''' </summary>
    Public Property ProjektleiterIdent As Integer

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        bsAP.RemoveFilter()
        ' Clearing the text also raises TextChanged, which rebuilds the filter from an empty term.
        txbSuchbegriff.Text = ""

    End Sub

    Private Sub txbSuchbegriff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbSuchbegriff.TextChanged

        ' The filter is rebuilt on every keystroke from the grid's columns and the current term.
        bsAP.Filter = modSuchenFiltern.fctCreateFilterText(Me.dgvAnsprechpartner, txbSuchbegriff.Text)

    End Sub

End Class
