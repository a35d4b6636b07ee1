' A modal picker that lists alternative addresses and hands back the one the user picks. The
' caller sets AASMMulti_BuchungsArt and AASMMulti_AdressenIdent before showing the form. After an
' OK result, it reads AASMMulti_AlternativadressenIdent and AASMMulti_AdressenIdent. Load binds
' the grid and a master-address combo to tables of dsDatenPool, restores the saved layout and sets
' a first row filter. Typing a search text, choosing a master address or resetting either one
' rebuilds that filter through subFiltern. The window size, location and grid column layout are
' saved on every close and restored on the next load.
Option Compare Text

Public Class frmAlternativAdressenSMMulti
    Private dvAAdressen As DataView
    Private bolStart As Boolean = False
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' In Bestellung mode this holds a LieferantenIdent rather than an AdressenIdent, both as
    ''' preselection input and as returned value.
    ''' </summary>
    Private _AASMMulti_AdressenIdent As Int32
    Private _AASMMulti_AlternativadressenIdent As Int32
    Private _AASMMulti_BuchungsArt As Int32

#Region " Definitionen Properties "
    Property AASMMulti_AlternativadressenIdent() As Int32
        Get
            Return _AASMMulti_AlternativadressenIdent
        End Get
        Set(ByVal value As Int32)
            _AASMMulti_AlternativadressenIdent = value
        End Set
    End Property

    Property AASMMulti_AdressenIdent() As Int32
        Get
            Return _AASMMulti_AdressenIdent
        End Get
        Set(ByVal value As Int32)
            _AASMMulti_AdressenIdent = value
        End Set
    End Property

    Property AASMMulti_BuchungsArt() As Int32
        Get
            Return _AASMMulti_BuchungsArt
        End Get
        Set(ByVal value As Int32)
            _AASMMulti_BuchungsArt = value
        End Set
    End Property

#End Region

#Region " Laden, suchen, Datenbindung, Settings, Filtern des Ansprechpartners "

#Region " Laden "

    ''' <summary>
    ''' The order matters: the data pool must exist before subDatenbindung creates dvAAdressen and
    ''' the grid columns, and subLesenSettings needs those columns to restore their layout. Any
    ''' exception is swallowed, so a failed load still shows the form.
    ''' </summary>
    Private Sub frmAlternativAdressenSMMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call MakeDatenPool(False)
            Call subDatenbindung()
            Call subLesenSettings()
            ' Until this flag is set, SelectedValueChanged ignores the changes caused by binding
            ' the combo in subDatenbindung.
            bolStart = True
            If AASMMulti_BuchungsArt = eSysBuchart.Bestellung Then
                ' Unlike the base filter built in subFiltern, this first filter also requires
                ' AlternativadressenIdent > 0.
                dvAAdressen.RowFilter = "AlternativadressenIdent > 0 And LieferantenIdent > 0"
            Else
                dvAAdressen.RowFilter = "AlternativadressenIdent > 0 And AdressenIdent > 0"
            End If

            dgvAAdressen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

            If Not AASMMulti_BuchungsArt = eSysBuchart.Bestellung Then
                gbHauptadresse.Text = "Haupt- / Stammadresse der Kunden"
            Else
                gbHauptadresse.Text = "Haupt- / Stammadresse der Lieferanten"
            End If
            Call subControlStyle(Me, False, False)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Datenbindung "

    Sub subDatenbindung()
        Try
            ' The view wraps the shared table, so filtering it changes only what this grid shows,
            ' not the table itself.
            dvAAdressen = New DataView(dsDatenPool.Tables("AlternativAdressen"))

            With dgvAAdressen
                .DataSource = dvAAdressen
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            If AASMMulti_BuchungsArt <> eSysBuchart.Bestellung Then
                Dim dvAdressen = New DataView(dsDatenPool.Tables("Adressen"))
                With cbStammadresse
                    .BeginUpdate()
                    .DisplayMember = "LangName"
                    .ValueMember = "AdressenIdent"
                    .DataSource = dvAdressen
                    .EndUpdate()
                End With
                ' Clearing the selection first lets the placeholder text show; otherwise the combo
                ' would show the first bound row.
                cbStammadresse.SelectedIndex = -1
                cbStammadresse.Text = "--- Nicht belegt ---"
            Else
                Dim dvLieferanten = New DataView(dsDatenPool.Tables("Lieferanten"))
                With cbStammadresse
                    .BeginUpdate()
                    .DisplayMember = "LangName"
                    .ValueMember = "LieferantenIdent"
                    .DataSource = dvLieferanten
                    .EndUpdate()
                End With
                cbStammadresse.SelectedIndex = -1
                cbStammadresse.Text = "--- Nicht belegt ---"
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Start, Load und Show "
    ''' <summary>
    ''' Runs after Load, when bolStart is already true. Assigning SelectedValue therefore raises
    ''' SelectedValueChanged, which filters the grid to that master address when the value is
    ''' greater than zero.
    ''' </summary>
    Private Sub frmAlternativAdressenSMMulti_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            If AASMMulti_AdressenIdent >= 0 Then
                cbStammadresse.SelectedValue = AASMMulti_AdressenIdent
            End If
            dgvAAdressen.Focus()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region " Verlassen "

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Call subUebertragen()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether by OK, Cancel or the window button, so the layout is saved in
    ''' all cases.
    ''' </summary>
    Private Sub frmAAdressenSMMulti_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call subSchreibenSettings()
    End Sub

    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
#End Region

#Region " Settings lesen und schreiben "

    Sub subLesenSettings()
        Try
            ' A stored empty size marks a reset or never-saved layout; in that case the form keeps
            ' its designer size, location and column layout.
            Dim LocalSize As Size = fctReadSize("frmAlternativAdressenSMMulti_Size", "A"c, Nothing)
            If Not LocalSize.IsEmpty Then
                Me.Size = fctReadSize("frmAlternativAdressenSMMulti_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAlternativAdressenSMMulti_Location", "A"c, Nothing)

                Dim strSI As String = Nothing
                strSI = fctReadString("frmAlternativAdressenSMMulti_dgvAAdressen_SI", "A"c, Nothing)
                ' The string has the form written by subSchreibenSettings, e.g.
                ' "Ort:3:120;Strasse:2:200": split on ';' into columns, then on ':' into name,
                ' DisplayIndex and width.
                Dim arrSI As String() = strSI.Split(Chr(59))
                Dim arrSITeile As String()
                For Each element As String In arrSI
                    arrSITeile = element.Split(Chr(58))
                    With dgvAAdressen.Columns(arrSITeile(0))
                        .DisplayIndex = CInt(arrSITeile(1))
                        ' Columns with an active auto-size mode get their width from the grid, so
                        ' only the display order is restored for them.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(arrSITeile(2))
                        End If
                    End With
                Next
            End If

        Catch ex As Exception
            Dim msg() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            Call fctShowMessageError(msg, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' Writing a 0,0 size makes the next load skip the restore. bolSizeReset then stops
            ' this close from overwriting that reset with the current layout.
            Call subWriteSize("frmAlternativAdressenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Sub subSchreibenSettings()
        Try
            ' After a failed read, the reset size written in subLesenSettings must survive this
            ' session, so nothing is saved.
            If bolSizeReset Then Exit Sub
            Call subWriteSize("frmAlternativAdressenSMMulti_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmAlternativAdressenSMMulti_Location", Me.Location, "A"c, Nothing)

            Dim intZaehler As Integer = 0
            Dim sbSI As New System.Text.StringBuilder(2000)
            intZaehler = 0
            For Each element As DataGridViewColumn In dgvAAdressen.Columns
                intZaehler += 1
                ' Separators go only between entries. With three columns the counter yields
                ' "a:0:80;b:1:120;c:2:60", with no leading or trailing ';'.
                If intZaehler <> 1 Then sbSI.Append(";")
                sbSI.Append(element.Name.ToString & ":" & element.DisplayIndex.ToString & ":" & element.Width.ToString)
            Next
            Call subWriteString("frmAlternativAdressenSMMulti_dgvAAdressen_SI", sbSI.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim msg() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            Call fctShowMessageError(msg, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


#End Region

#Region " gezielt Suchen "

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs)
        Call subFiltern()
    End Sub

#End Region

#Region " Abraeumen "

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        txbSuchbegriff.Text = ""
        Call subFiltern()
    End Sub

    ''' <summary>
    ''' Builds the grid's RowFilter from up to three parts: the search text, the chosen master
    ''' address and a base condition for the booking type. Only the non-empty parts are joined with
    ''' " And ". Example for a non-order booking with search "abc" and master address 17:
    ''' "(LfdNummer LIKE '%abc%' OR … Ort LIKE '%abc%') And AdressenIdent = 17 And AdressenIdent
    ''' &gt; 0".
    ''' </summary>
    Sub subFiltern()
        Dim dvFilter As String = Nothing
        Dim dvFilterSuch As String = Nothing
        Dim dvFilterBasis As String = Nothing
        Try
            dvFilter = Nothing
            dvFilterSuch = Nothing
            dvFilterBasis = Nothing

            If AASMMulti_BuchungsArt = eSysBuchart.Bestellung Then
                dvFilterBasis = "LieferantenIdent > 0"
            Else
                dvFilterBasis = "AdressenIdent > 0"
            End If

            ' Whitespace-only input counts as no search, but a non-blank text is used untrimmed,
            ' so its spaces become part of the pattern.
            If txbSuchbegriff.Text.Trim.Length > 0 Then
                Dim strSuch As String = fctLikeText(txbSuchbegriff.Text)
                dvFilterSuch = "(LfdNummer LIKE '%" & strSuch & _
                    "%' OR Adressart LIKE '%" & strSuch & _
                    "%' OR Nummer LIKE '%" & strSuch & _
                    "%' OR ProjektNr LIKE '%" & strSuch & _
                    "%' OR Gruppe LIKE '%" & strSuch & _
                    "%' OR Adresse LIKE '%" & strSuch & _
                    "%' OR Adresse2 LIKE '%" & strSuch & _
                    "%' OR Strasse LIKE '%" & strSuch & _
                    "%' OR Postleitzahl LIKE '%" & strSuch & _
                    "%' OR Ort LIKE '%" & strSuch & "%')"
            Else
                dvFilterSuch = ""
            End If

            ' A value of 0, as set by btnResetStamm, or no selection leaves out the master-address
            ' condition, so rows of all master addresses show.
            If cbStammadresse.SelectedValue > 0 Then
                If AASMMulti_BuchungsArt = eSysBuchart.Bestellung Then
                    dvFilter = "LieferantenIdent = " & cbStammadresse.SelectedValue.ToString
                Else
                    dvFilter = "AdressenIdent = " & cbStammadresse.SelectedValue.ToString
                End If
            Else
                dvFilter = ""
            End If

            If String.IsNullOrEmpty(dvFilterSuch) And String.IsNullOrEmpty(dvFilter) Then
                dvAAdressen.RowFilter = dvFilterBasis
            ElseIf String.IsNullOrEmpty(dvFilterSuch) Then
                dvAAdressen.RowFilter = dvFilter & " And " & dvFilterBasis
            ElseIf String.IsNullOrEmpty(dvFilter) Then
                dvAAdressen.RowFilter = dvFilterSuch & " And " & dvFilterBasis
            Else
                dvAAdressen.RowFilter = dvFilterSuch & " And " & dvFilter & " And " & dvFilterBasis
            End If

        Catch ex As Exception
            Dim msg() As String = {Me.Name, "subFiltern", Err.Number, Err.Description, "Fehler beim Filtern"}
            fctShowMessageError(msg, "Suchtext", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Escapes text for a DataView LIKE pattern inside single quotes. The wildcards and bracket
    ''' characters are wrapped in brackets so they match literally, and a quote is doubled. For
    ''' example, "50%" becomes "50[%]" and "O'Hara" becomes "O''Hara".
    ''' </summary>
    Friend Shared Function fctLikeText(ByVal strText As String) As String
        Dim sbText As New System.Text.StringBuilder()
        For Each c As Char In strText
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sbText.Append("[").Append(c).Append("]")
                Case "'"c
                    sbText.Append("''")
                Case Else
                    sbText.Append(c)
            End Select
        Next
        Return sbText.ToString
    End Function

#End Region

#End Region

#Region " TextBox für Suchbegriff "

    ''' <summary>
    ''' A right click opens the full customer or supplier picker instead of the drop-down. On OK,
    ''' the result is written to SelectedValue, which raises SelectedValueChanged and so refilters
    ''' the grid.
    ''' </summary>
    Private Sub cbStammadresse_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbStammadresse.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Try
                    If AASMMulti_BuchungsArt = eSysBuchart.Bestellung Then
                        Using frmLieferantenSMMulti As New frmLieferantenSMMulti
                            If frmLieferantenSMMulti.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                                cbStammadresse.SelectedValue = frmLieferantenSMMulti.LieferantenSMMulti_LieferantenIdent
                            End If
                        End Using
                    Else
                        Using frmAdressenSMMulti As New frmAdressenSMMulti
                            If frmAdressenSMMulti.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                                cbStammadresse.SelectedValue = frmAdressenSMMulti.AdressIdent
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Dim msg() As String = {Me.Name, "subFiltern", Err.Number, Err.Description, "Fehler beim Selektieren der Stammadresse"}
                    fctShowMessageError(msg, "Adressen-Auswahl", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbStammadresse_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cbStammadresse.SelectedValueChanged
        Try
            If bolStart Then
                ' Only positive values trigger filtering here. Resetting to 0 therefore needs its
                ' own subFiltern call, as in btnResetStamm_Click.
                If cbStammadresse.SelectedValue > 0 Then
                    Call subFiltern()
                End If
            End If
        Catch ex As Exception
            Dim msg() As String = {Me.Name, "subFiltern", Err.Number, Err.Description, "Fehler beim Filtern der alternativen Adressen"}
            fctShowMessageError(msg, "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnResetStamm_Click(sender As Object, e As EventArgs) Handles btnResetStamm.Click
        Try
            ' Setting 0 does not filter through SelectedValueChanged, so subFiltern is called
            ' directly to drop the master-address condition.
            cbStammadresse.SelectedValue = 0
            Call subFiltern()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Shared by the Übernehmen button, double-click and Enter. The current grid row supplies the
    ''' alternative address id and, depending on the booking type, either LieferantenIdent or
    ''' AdressenIdent. Both go into the properties the caller reads after the OK result.
    ''' </summary>
    Public Sub subUebertragen()
        Try
            ' Count reflects the active filter, so a search that hides every row reaches the
            ' empty-grid message instead of reading CurrentRow.
            If dvAAdressen.Count > 0 Then
                AASMMulti_AlternativadressenIdent = dgvAAdressen.CurrentRow.Cells.Item("AlternativAdressenIdent").Value
                AASMMulti_AdressenIdent = dgvAAdressen.CurrentRow.Cells.Item(If(AASMMulti_BuchungsArt = eSysBuchart.Bestellung, "LieferantenIdent", "AdressenIdent")).Value
                DialogResult = DialogResult.OK
                Close()
            Else
                Call fctLeeresDGV("Alternative Adressen")
            End If
        Catch ex As Exception
            MessageBox.Show(Me.Name & " Fehler bei der Rückgabe der Daten")
        End Try
    End Sub

    Private Sub dgvAAdressen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAAdressen.DoubleClick
        Try
            Call subUebertragen()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvAAdressen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAAdressen.KeyDown
        Try
            Select Case e.KeyCode
                ' Enter accepts the current row just like a double-click. The key is marked
                ' handled so it is not also processed as an ordinary keystroke.
                Case Keys.Enter
                    e.Handled = True
                    Call subUebertragen()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The filter is rebuilt on every keystroke. Clearing the text in btnReset_Click raises this
    ''' event as well, so that path filters twice.
    ''' </summary>
    Private Sub txbSuchbegriff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbSuchbegriff.TextChanged
        Call subFiltern()
    End Sub


#End Region

End Class
