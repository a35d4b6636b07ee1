Option Compare Text

Imports System.Data.SqlClient
Imports System.Text

Public Class frmBuchungenSMMulti
#Region "Object Deklarationen"
    Dim cmd As SqlCommand
    Dim cmb As SqlCommandBuilder
    Dim con As SqlConnection
    Dim cb As SqlCommandBuilder
    ''' <summary>
    ''' Both fields are Shared, so opening a second instance replaces them for every open instance,
    ''' while filtering acts on the source bound to this instance's grid.
    ''' </summary>
    Friend Shared dsDokumente As DataSet
    Dim daDokumente As SqlDataAdapter
    Public Shared bsDokumente As BindingSource
    Dim dvAAdressen As DataView

    Dim bolStart As Boolean = False
    Dim bolSizeReset As Boolean = False

#Region "Eigenschaft intIdent"
    Private _intIdent As Integer
    Public Property intIdent() As Integer
        Get
            Return _intIdent
        End Get
        Set(ByVal Wert As Integer)
            _intIdent = Wert
        End Set
    End Property
#End Region
#End Region

#Region "Eigenschaft strGruppe"
    Private _strGruppe As String
    Public Property strGruppe() As String
        Get
            Return _strGruppe
        End Get
        Set(ByVal Wert As String)
            _strGruppe = Wert
        End Set
    End Property
#End Region


#Region "Laden, Anzeigen + Einstellungen"
    Private Sub frmDokumente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MakeDatenPool(False)
            ' Daten der CMB Arten laden
            subDBZugriff()

            subLesenSettings()

            ' Rows grow for the wrapping columns BuchungsNummer and MatchCode. Only displayed rows
            ' are measured.
            dgvDokumente.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

            subControlStyle(Me, False, False)

            ' Set last so the search starts only after the data and layout are in place.
            bolStart = True

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Allgemeine Klassen + Funktionen"
    ''' <summary>
    ''' Öffnen der Datenbank und Initiieren der DataSets sowie der Commandos
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDBZugriff()
        Try
            subAktuelleDatenbank()

            Dim intReturn As Integer
            dsDokumente = New DataSet
            con = New SqlConnection()
            ' ConnectionString abhängig von der Festplatte in welche die Datei einkopiert wird
            con.ConnectionString = strConnectionString

            ' Adapter + CommandBuilder füllen das Dataset + Table
            cmd = New SqlCommand
            cmd.Connection = con
            ' Außerdem sagt das CommandObjekt, daß es eine Stored Procedure hernehmen soll.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungenSMMulti"

            With cmd.Parameters
                ' intIdent and strGruppe must be set before the form loads, because they are read
                ' only here.
                .Add("@Ident", SqlDbType.Int).Value = intIdent
                .Add("@Gruppe", SqlDbType.Char, 3).Value = strGruppe
            End With

            daDokumente = New SqlDataAdapter(cmd)
            daDokumente.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off during Fill and checked again when set back to True. Rows that
            ' break the key added by AddWithKey throw here and reach the catch below.
            dsDokumente.EnforceConstraints = False
            intReturn = daDokumente.Fill(dsDokumente, "Dokumente")
            dsDokumente.EnforceConstraints = True

            ' BindingQuelle erstellen und an die DataSource des BestellungDVG
            bsDokumente = New BindingSource()
            bsDokumente.DataSource = dsDokumente
            bsDokumente.DataMember = "Dokumente"

            ' Source für die DVG's verbinden
            With dgvDokumente
                .DataSource = bsDokumente
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            Dim strTitel As String = "Datenbankzugriff"
            Dim strText() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Focus auf das DataGrid setzen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmBuchungenSMMulti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Done in Shown, because in Load the window is not yet visible and cannot take the
            ' focus.
            dgvDokumente.Focus()
        Catch ex As Exception
        Finally

        End Try
    End Sub

#Region "Größe und Spaltenbreite"
#Region "Handling Break Methode - nur zu Testzwecken"
    ''' <summary>
    ''' bei einem Break, zu Testzwecken, noch die Prozedur aufrufen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmBuchungenSMMulti_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on every close, including Abbrechen and Übernehmen, so the layout is saved each
        ' time.
        subSchreibenSettings()
    End Sub
#End Region

    ''' <summary>
    ''' Schließen des aktuellen Formulars nach Klick auf btnAbbrechen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Folgende Settings lesen:
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettings()
        Dim strItemString As String = Nothing

        Try
            ' Größe der Anwendung
            Dim s As Size = fctReadSize("frmBuchungenSMMulti_Size", "A"c, Nothing)

            ' An empty size means no stored layout, as on first use or after a reset, so the
            ' designer size and columns stay.
            If Not s.IsEmpty Then
                ' Form Settings lesen
                Size = fctReadSize("frmBuchungenSMMulti_Size", "A"c, Nothing)
                Location = fctReadPoint("frmBuchungenSMMulti_Location", "A"c, Nothing)

                ' DVG Settings lesen
                ' -------------------
                strItemString = Nothing
                ' Stored as "Name:DisplayIndex:Width" per column, separated by semicolons, e.g.
                ' "BuchungsNummer:1:100;BuchungsArt:3:120". An unknown column name throws and
                ' leads to the reset in the catch.
                strItemString = fctReadString("frmBuchungenSMMulti_dgvDokumente_SI", "A"c, Nothing)

                ' Array aufsplitten in die einzelnen Items
                Dim arrGesamt As String()
                ' Gesamt-String an den Semikolon auseinander teilen
                arrGesamt = strItemString.Split(";"c)

                ' Nun das Array durchlaufen für je column
                Dim strItem As String
                For Each strItem In arrGesamt
                    ' Item aufsplitten in die einzelnen Eigenschaften
                    Dim arrItemDaten As String()
                    ' String an den Doppelpunkten trennen
                    arrItemDaten = strItem.Split(":"c)

                    ' Dann wieder die einzelnen Werte der Spalte zuweisen
                    With dgvDokumente.Columns(arrItemDaten(0))
                        ' The strings are converted to Integer implicitly. A non-numeric part
                        ' throws and causes the reset.
                        .DisplayIndex = arrItemDaten(1)

                        ' nur bei nicht Autosize-Mode die Breite neu setzen - sonst kracht es
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                        OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then

                            .Width = arrItemDaten(2)
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            Dim strTitel As String = "Einstellungen"
            Dim strText() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' Falls die Einstellungsdateien gelöscht wurden und dann die Fenstergröße
            ' nicht übernommen werden kann -> restliche Prozeduren abblocken sonst kracht es
            subWriteSize("frmBuchungenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Folgende Proprietäten schreiben zum Form:
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSchreibenSettings()
        Try
            ' After a failed read, nothing is saved, so the next start uses the designer defaults.
            If bolSizeReset Then
                Return
            End If

            subWriteSize("frmBuchungenSMMulti_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmBuchungenSMMulti_Location", Me.Location, "A"c, Nothing)

            ' dgvDokumente
            Dim intCounter As Integer = 0
            Dim strItemString As New StringBuilder(2000)
            intCounter = 0
            ' von den vorhandenen Spalten die Position und Breite schreiben
            For Each Spalte As DataGridViewColumn In dgvDokumente.Columns
                intCounter += 1
                ' Semikolon dazwischen setzen
                If intCounter <> 1 Then
                    strItemString.Append(";")
                End If

                strItemString.Append(Spalte.Name.ToString & _
                                     ":" & Spalte.DisplayIndex.ToString & _
                                     ":" & Spalte.Width.ToString)
            Next

            subWriteString("frmBuchungenSMMulti_dgvDokumente_SI", strItemString.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim strTitel As String = "Einstellungen"
            Dim strText() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#End Region

#Region "Filtern + Suchen"
#Region "Filtern"
    ''' <summary>
    ''' Reset der Textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Clearing raises TextChanged, which builds the filter again from the empty text.
        txbSuchbegriff.Text = ""
    End Sub

    ''' <summary>
    ''' Dokumente-Form öffnen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgvDokumente_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDokumente.DoubleClick
        Try
            subOpenBuchungen()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub subOpenBuchungen()
        Try
            Using frm As New frmBuchungenSng
            With frm
                ' CurrentRow is Nothing when the list is empty or fully filtered out. The error is
                ' then shown by the catch below.
                .intBuchungsIdent = CInt(dgvDokumente.CurrentRow.Cells("BuchungsIdent").Value)
                .strAktion = "EDIT"
                .bolOnlyRead = False
                .TP = Nothing
                ' CByte throws for values outside 0 to 255, and the error is reported by the
                ' catch.
                .byteBuchungsArt = CByte(dgvDokumente.CurrentRow.Cells("BuchungsArtIdent").Value)
                .ShowDialog()
            End With
            End Using
        Catch ex As Exception
            Dim strTitel As String = "Anzeige Dokument"
            Dim strText() As String = {Me.Name, "subOpenBuchungen", Err.Number, Err.Description, "Fehler beim Aufruf des Dokumentes"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Dokumente-Maske aufrufen nach Enter-Taste
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDokumente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDokumente.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Marked as handled so the grid does not also run its own Enter handling on the
                ' current row.
                e.Handled = True

                subOpenBuchungen()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Suchen"
    ''' <summary>
    ''' Suche
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txbSuchbegriff_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbSuchbegriff.TextChanged
        ' Set only at the end of Load. A change before that, or after a failed load, must not
        ' touch bsDokumente.
        If bolStart Then
            subSuchenQuick()
        End If
    End Sub

    ''' <summary>
    ''' Suche innerhalb der Anwendung
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subSuchenQuick()
        Try
            Dim strBegriff As String = ""
            Dim strText As String = ""
            Dim intCounter As Integer = 1


            ' Hidden columns such as BuchungsIdent and BuchungsartIdent are never searched. A
            ' column is used only if its ValueType is set, and the value type of a bound column
            ' follows its data column.
            For Each Spalte As DataGridViewColumn In dgvDokumente.Columns
                ' Falls ein Spaltenname leer ist, dann Continue
                If Spalte.ValueType Is Nothing Then
                    Continue For
                End If

                ' Falls eine Spalte weder sichtbar ist, noch in den Filter soll
                If Not Spalte.Visible Then
                    Continue For
                End If

                ' Ansonsten Durchlauf auf den Datentyp durchführen
                Select Case Spalte.ValueType.ToString
                    Case "System.Int32"
                        Dim p As Integer = 0
                        ' Empty or non-numeric text does not parse, so this column is left out of
                        ' the filter.
                        If Int32.TryParse(txbSuchbegriff.Text, p) Then
                            ' Falls Integer, dann auch auf Integer Suchen
                            If intCounter = 1 Then
                                strText = strText & Spalte.Name & " = " & p
                                intCounter += 1
                            Else
                                strText = strText & " OR " & Spalte.Name & " = " & p
                                intCounter += 1
                            End If
                        End If

                    Case "System.Decimal"
                        Dim d As Decimal = 0
                        If Decimal.TryParse(txbSuchbegriff.Text, d) Then
                            ' CStr uses the current culture, but a filter expression needs a point
                            ' as the decimal separator. For example, "12,5" in a German culture
                            ' gives d = 12.5, and CStr(d) gives "12,5", which becomes "12.5".
                            Dim strNew As String = CStr(d).Replace(",", ".")
                            If intCounter = 1 Then
                                strText = strText & Spalte.Name & " = " & strNew
                                intCounter += 1
                            Else
                                strText = strText & " OR " & Spalte.Name & " = " & strNew
                                intCounter += 1
                            End If
                        End If

                    Case "System.DateTime"
                        Dim dt As DateTime
                        If DateTime.TryParse(txbSuchbegriff.Text, dt) Then
                            If intCounter = 1 Then
                                strText = strText & Spalte.Name & " = '" & "#" & dt & "#" & "'"
                                intCounter += 1
                            Else
                                strText = strText & " OR " & Spalte.Name & " = '" & "#" & dt & "#" & "'"
                                intCounter += 1
                            End If
                        End If

                    Case "System.String"
                        If intCounter = 1 Then
                            ' Doubling the apostrophe keeps it from ending the literal, so O'Neil
                            ' becomes 'O''Neil'. A string column is always added, even for empty
                            ' text, while numeric columns are added only when the text parses.
                            strText = strText & Spalte.Name & " Like '%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                            intCounter += 1
                        Else
                            strText = strText & " OR " & Spalte.Name & " Like '%" & frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text) & "%'"
                            intCounter += 1
                        End If
                End Select
            Next

            ' Modifikationstext (Buchungsart + Bezeichnung)
            strBegriff = "Die komplette Übersicht wurde gefiltert nach dem Begriff -- " & txbSuchbegriff.Text

            ' Filtert anhand welcher Art von der Qualität her wollen
            CType(dgvDokumente.DataSource, BindingSource).Filter = strText

        Catch ex As Exception
            Dim strTitel As String = "Suche Komfortleiste"
            Dim strText() As String = {Me.Name, "subSuchenKomfortleiste", Err.Number, Err.Description, "Fehler bei der Erstellung des Such-Scriptes"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' This button has DialogResult Cancel, so on a modal form this dialog closes with Cancel after
    ''' the edit form returns.
    ''' </summary>
    Private Sub btnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        Try
            subOpenBuchungen()
        Catch ex As Exception
        End Try
    End Sub
End Class
