' Shows the booking rows that the stored procedure usp_SelectBuchungenSMArtikelMulti returns for
' one address ident, filters them as the user types, and opens a chosen booking or article in a
' modal detail form. Load runs in a fixed order: it fetches and binds the data, restores the saved
' window and column layout, applies the settings for the QualID columns, and only then sets
' bolStart so that typing starts filtering. On close the layout is written back, unless an earlier
' read of the layout failed and marked it for reset. Option Compare Text makes the string
' comparisons in this file case-insensitive, including the Select Case on type names and sender
' names.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Text

Public Class frmBuchungenSMArtikelMulti

    Private cmd As SqlCommand
    Private cmb As SqlCommandBuilder
    Private con As SqlConnection
    Private cb As SqlCommandBuilder
    ''' <summary>
    ''' Shared across all instances and replaced on each subDBZugriff call, so opening a second
    ''' instance points these shared references at the newer data.
    ''' </summary>
    Friend Shared dsArtikel As DataSet
    Private daArtikel As SqlDataAdapter
    ''' <summary>
    ''' Bound to the grid as its DataSource; the quick search writes its filter expression here.
    ''' </summary>
    Public Shared bsArtikel As BindingSource

    Private dvAAdressen As DataView

    ''' <summary>
    ''' Stays False until Load has finished without an exception, so text changes during setup do
    ''' not build a filter.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Set when reading the layout fails, so that subSchreibenSettings does not overwrite the zero
    ''' size that was written as a reset marker.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#Region "Eigenschaften"

    Private _intAdressenIdent As Integer
    Public Property intAdressenIdent As Integer
        Set(value As Integer)
            _intAdressenIdent = value
        End Set
        Get
            Return _intAdressenIdent
        End Get
    End Property

#End Region

#Region "Form Ereignisse"

    ''' <summary>
    ''' subDBZugriff binds the grid before the saved layout and the QualID column settings are
    ''' applied, so those lookups by column name run against the bound grid. If any step throws, the
    ''' empty Catch leaves bolStart False, and the search box then never filters.
    ''' </summary>
    Private Sub frmArtikel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            MakeDatenPool(False)

            subDBZugriff()

            subLesenSettings()

            With dgvArtikel
                With .Columns("QualID1")
                    ' Visibility and header come from the "S" settings, and the NullValue text is
                    ' shown in cells that hold no value.
                    .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S")
                    .HeaderText = fctReadString("StrgLagerQualID1Name", "S")
                    .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S")
                End With
                With .Columns("QualID2")
                    .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S")
                    .HeaderText = fctReadString("StrgLagerQualID2Name", "S")
                    .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S")
                End With

            End With


            ' Row heights are measured only for displayed rows, which keeps sizing cost
            ' independent of the row count.
            dgvArtikel.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

            'Formate anpassen
            subControlStyle(Me, False, False)

            bolStart = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a new connection and stored-procedure command on each call, fills the table "Artikel"
    ''' and binds it through a new BindingSource. The connection starts closed, so Fill opens and
    ''' closes it itself.
    ''' </summary>
    Public Sub subDBZugriff()

        Try
            'DB-Abfragen / Datasets / DB-Verbindung

            ' aktuelle Datenbank
            subAktuelleDatenbank()

            dsArtikel = New DataSet

            con = New SqlConnection
            con.ConnectionString = strConnectionString

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungenSMArtikelMulti"
            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With
            daArtikel = New SqlDataAdapter(cmd)
            ' AddWithKey loads the key schema with the rows. Turning off EnforceConstraints keeps
            ' rows that break that key or other constraints from making Fill throw.
            daArtikel.MissingSchemaAction = MissingSchemaAction.AddWithKey
            dsArtikel.EnforceConstraints = False
            Dim intAnzahl As Integer = daArtikel.Fill(dsArtikel, "Artikel")

            bsArtikel = New BindingSource
            bsArtikel.DataSource = dsArtikel
            bsArtikel.DataMember = "Artikel"

            With dgvArtikel
                .DataSource = bsArtikel
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            ' Error info layout used throughout: form name, method name, error number,
            ' description, user text, all handed to fctShowMessageError.
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Datenbankzugriff"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subDBZugriff"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)

        End Try


    End Sub

    Private Sub frmBuchungenSMArtikelMulti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            dgvArtikel.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmBuchungenSMArtikelMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Speichern im Register
        subSchreibenSettings()
    End Sub

#End Region

#Region "Sonstige Prodecures"

    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Close()
    End Sub

    ''' <summary>
    ''' Restores size, location and column layout only when a non-empty size was saved under the "A"
    ''' settings. The column string has the format written by subSchreibenSettings:
    ''' "ArtikelIdent:0:80;QualID1:3:120" gives ArtikelIdent DisplayIndex 0 and width 80, and
    ''' QualID1 DisplayIndex 3 and width 120.
    ''' </summary>
    Public Sub subLesenSettings()

        Try
            Dim strPositionen As String
            Dim strSpalten As String()
            Dim strSpalte As String
            Dim strSpalteneigenschaft As String()

            ' Frame: Anzeigen der Objekte und dessen Eigenschaften
            If Not fctReadSize("frmBuchungenSMArtikelMulti_Size", "A").IsEmpty Then
                Size = fctReadSize("frmBuchungenSMArtikelMulti_Size", "A")
                Location = fctReadPoint("frmBuchungenSMArtikelMulti_Location", "A")

                '' Übersicht: Spalten 
                strPositionen = Nothing
                strPositionen = fctReadString("frmBuchungenSMArtikelMulti_dgvArtikel_SI", "A")
                strSpalten = strPositionen.Split(";")
                For Each strSpalte In strSpalten
                    strSpalteneigenschaft = strSpalte.Split(":")
                    ' A name that no longer matches a grid column, or a part that is not a number,
                    ' throws and leads to the reset in the Catch.
                    With dgvArtikel.Columns(strSpalteneigenschaft(0))
                        .DisplayIndex = CInt(strSpalteneigenschaft(1))
                        ' Width is set only for columns that are not auto-sized, because any other
                        ' AutoSizeMode overrides Width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet Or .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strSpalteneigenschaft(2))
                        End If
                    End With
                Next strSpalte
            End If

        Catch ex As Exception
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Einstellungen"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subLesenSettings"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Einstellungen für das Frame lassen sich nicht lesen"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)
            ' über clear Settings erzwingen !!!
            subWriteSize("frmBuchungenSMArtikelMulti_Size", New Size(0, 0), "A")
            ' Writing size 0,0 makes the next start skip restoring. The flag keeps the close
            ' handler from writing the current layout over that marker.
            bolSizeReset = True

        End Try


    End Sub

    ''' <summary>
    ''' Saves size, location and every grid column as Name:DisplayIndex:Width, joined by semicolons,
    ''' in the format that subLesenSettings parses.
    ''' </summary>
    Public Sub subSchreibenSettings()

        ' Return wenn die Einstellungen zurückgesetzt werden sollen
        If bolSizeReset Then Return

        Try
            Dim strSetting As StringBuilder
            Dim intAnzahl As Integer

            ' Standard 
            subWriteSize("frmBuchungenSMArtikelMulti_Size", Size, "A")
            subWritePoint("frmBuchungenSMArtikelMulti_Location", Location, "A")

            ' Pruducte: Anzeigen der Spalten und dessen Eigenschaften
            intAnzahl = 0
            strSetting = New StringBuilder(2000)

            intAnzahl = 0
            For Each objSpalte As DataGridViewColumn In dgvArtikel.Columns
                intAnzahl = intAnzahl + 1
                ' A separator goes before every entry except the first, so the string never starts
                ' or ends with ";".
                If intAnzahl <> 1 Then
                    strSetting.Append(";")
                End If
                strSetting.Append(objSpalte.Name.ToString & ":" & objSpalte.DisplayIndex.ToString & ":" & objSpalte.Width.ToString)
            Next

            subWriteString("frmBuchungenSMArtikelMulti_dgvArtikel_SI", strSetting.ToString, "A")

        Catch ex As Exception
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Einstellungen"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subSchreibenSettings"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)

        End Try


    End Sub

#End Region

#Region "Übersicht: Buttons und Kontextmenüs"

#Region "Übersichtsmaske: Suchen, Reset"

    ''' <summary>
    ''' Clearing the text raises TextChanged, which rebuilds the filter. With empty text only String
    ''' columns contribute, each with the pattern '%%'.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click

        txbSuchbegriff.Text = ""

    End Sub

#End Region


#End Region

#Region "Dokumente (Aufträge, Angebote, ..) Anzeigen"

    ''' <summary>
    ''' Dokumente anzeigen mittels Mausklick und Return
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub dgvArtikel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvArtikel.DoubleClick

        Try
            subOpenBuchungen()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the booking of the current row in edit mode, modally, using its BuchungsIdent and
    ''' BuchungsArtIdent. With no current row, CurrentRow is Nothing, and the resulting exception
    ''' shows the error message.
    ''' </summary>
    Public Sub subOpenBuchungen()

        Try
            Dim fk As New frmBuchungenSng

            fk.intBuchungsIdent = dgvArtikel.CurrentRow.Cells("BuchungsIdent").Value
            fk.strAktion = "EDIT"
            fk.bolOnlyRead = False
            fk.TP = Nothing
            With fk
                .byteBuchungsArt = dgvArtikel.CurrentRow.Cells("BuchungsArtIdent").Value
            End With
            fk.ShowDialog()

        Catch ex As Exception
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Anzeige Dokument"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subOpenBuchungen"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Fehler beim Aufruf des Dokumentes"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Suche - Übersicht"

    Private Sub dgvArtikel_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvArtikel.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Marking the key as handled stops the grid from moving to the next row before the
                ' current row's booking opens.
                e.Handled = True
                subOpenBuchungen()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
        If bolStart Then
            subSuchenQuick()
        End If

    End Sub

    ''' <summary>
    ''' Builds a filter expression from OR clauses, one for each visible column whose ValueType is
    ''' known. A numeric or date column joins only when the text parses to its type, while every
    ''' String column always joins. Example: "12" gives "Menge = 12 OR Preis = 12 OR Name Like
    ''' '%12%'". intZähler decides whether an " OR " prefix is needed.
    ''' </summary>
    Private Sub subSuchenQuick()

        Try

            Dim strSuchen As String = ""
            Dim strMessage As String = ""

            Dim intZähler As Integer = 1

            For Each objSpalte As DataGridViewColumn In dgvArtikel.Columns

                ' Columns without a ValueType cannot be matched to a case below and are skipped.
                If objSpalte.ValueType Is Nothing Then
                    Continue For
                End If

                If objSpalte.Visible = True Then

                    Select Case objSpalte.ValueType.ToString
                        Case "System.Int32"
                            Dim i As Integer = 0
                            If Integer.TryParse(txbSuchbegriff.Text, i) Then
                                If intZähler = 1 Then
                                    strSuchen = strSuchen & objSpalte.Name & " = " & i
                                    intZähler = intZähler + 1
                                Else
                                    strSuchen = strSuchen & " OR " & objSpalte.Name & " = " & i
                                    intZähler = intZähler + 1
                                End If
                            End If

                        Case "System.Decimal"
                            Dim i As Decimal = 0.0
                            If Decimal.TryParse(txbSuchbegriff.Text, i) Then
                                ' CStr uses the current culture's decimal separator, while the
                                ' filter expression needs a period, so 12,5 becomes "12.5".
                                Dim strZahl As String = CStr(i).Replace(",", ".")
                                If intZähler = 1 Then
                                    strSuchen = strSuchen & objSpalte.Name & " = " & strZahl
                                    intZähler = intZähler + 1
                                Else
                                    strSuchen = strSuchen & " OR " & objSpalte.Name & " = " & strZahl
                                    intZähler = intZähler + 1
                                End If
                            End If

                        Case "System.DateTime"
                            Dim d As Date
                            If Date.TryParse(txbSuchbegriff.Text, d) Then
                                If intZähler = 1 Then
                                    strSuchen = strSuchen & objSpalte.Name & " = " & "'#" & d & "#'"
                                    intZähler = intZähler + 1
                                Else
                                    strSuchen = strSuchen & " OR " & objSpalte.Name & " = " & "'#" & d & "#'"
                                    intZähler = intZähler + 1
                                End If
                            End If

                        Case "System.String"
                            If intZähler = 1 Then
                                ' The text passes through frmAlternativAdressenSMMulti.fctLikeText
                                ' before it is placed between the % wildcards.
                                strSuchen = strSuchen & objSpalte.Name & " Like '%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                                intZähler = intZähler + 1
                            Else
                                strSuchen = strSuchen & " OR " & objSpalte.Name & " Like '%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                                intZähler = intZähler + 1
                            End If

                    End Select

                End If

            Next

            strMessage = "Die komplette Übersicht wurde gefiltert nach dem Begriff -- " & txbSuchbegriff.Text

            ' If no column qualified, strSuchen is empty, which removes the filter and shows all
            ' rows. An invalid expression throws here, shows the error message and leaves the
            ' previous filter in place.
            CType(dgvArtikel.DataSource, BindingSource).Filter = strSuchen

        Catch ex As Exception
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Suche Komfortleiste"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subSuchenKomfortleiste"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Fehler bei der Erstellung des Such-Scriptes"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Kontextmenü Daten"

    ''' <summary>
    ''' A single handler serves both menu items and dispatches on the late-bound sender name.
    ''' </summary>
    Private Sub subKontextMenuDaten_Auswahl(sender As Object, e As EventArgs) Handles cmstSMArtikel_miArtikel.Click, _
        cmstSMArtikel_miBuchungen.Click

        Try
            Dim strAuswahl As String = Nothing

            Select Case sender.name
                Case "cmstSMArtikel_miBuchungen"
                    subOpenBuchungen()
                Case "cmstSMArtikel_miArtikel"
                    ' The article form opens only when the current row's Inaktiv value is "N". For
                    ' any other value the click does nothing.
                    If CType(dgvArtikel.DataSource, BindingSource).Current("Inaktiv") = "N" Then
                        Dim msf As New frmArtikelSng
                        msf.ArtikelIdent = dgvArtikel.CurrentRow.Cells("ArtikelIdent").Value
                        msf.ArtikelNummer = dgvArtikel.CurrentRow.Cells("Artikelnummer").Value.ToString
                        msf.Aktion = "EDIT"
                        msf.OnlyRead = False
                        msf.TP = Nothing
                        msf.ShowDialog()
                    End If
            End Select

        Catch ex As Exception
            Dim strErrorMessage(4) As String
            Dim strMessage As String = "Kontextmenu Artikel"

            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subKontextmenuDaten"
            strErrorMessage(2) = Err.Number
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Fehler beim Kontextmenu Artikel"

            fctShowMessageError(strErrorMessage, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, _
                        MessageBoxDefaultButton.Button1)

        End Try


    End Sub

#End Region

    ' bei Önderung der MouseClick, macht keine Probleme mehr
    Private Sub dgvArtikelVarianten_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvArtikel.CellMouseDown
        ' A right-click on a data row moves the current position to that row, so the context menu
        ' actions and CurrentRow act on the clicked row. RowIndex -1 is the header row, which is
        ' ignored.
        If ((e.Button = Windows.Forms.MouseButtons.Right) And (e.RowIndex >= 0)) Then
            CType(dgvArtikel.DataSource, BindingSource).Position = e.RowIndex
        End If
    End Sub

End Class
