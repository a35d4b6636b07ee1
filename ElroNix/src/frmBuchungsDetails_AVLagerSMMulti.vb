Option Compare Text

''' <summary>
''' Selection dialog. The caller fills dsAVLager with a table named "AVLager" before showing it, and
''' reads the public properties only after DialogResult.OK.
''' </summary>
Public Class frmBuchungsDetails_AVLagerSMMulti

    ' Definitionen Public
    Public Property dsAVLager As DataSet
    Public Property ArtikelIdent As Integer
    Public Property QualID1 As String
    Public Property QualID2 As String
    Public Property AdressenKK As String
    Public Property LID1 As String
    Public Property LID2 As String
    Public Property LID3 As String
    Public Property LID4 As String
    Public Property LID5 As String
    Public Property Bestand As Single
    Public Property LagerIdent As Integer
    Public Property LieferantenIdent As Integer
    Public Property ArtikelNrLieferant As String
    Public Property MindestBestellMenge As Decimal
    Public Property MaximalBestellMenge As Decimal
    Public Property MindestBestand As Decimal

    ' Definitionen Private
    Private bsAVLager As New BindingSource
    Private _MeBK As Byte
    Private bolSizeReset As Boolean = False

    Private Sub frmBuchungsDetails_AVLagerSMMulti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        modDB.MakeDatenPool(False)

        ' Datasource festlegen...
        bsAVLager.DataSource = dsAVLager
        ' The DataSet must contain a table with exactly this name; the grid columns bind to it
        ' through their DataPropertyName.
        bsAVLager.DataMember = "AVLager"

        ' Binden an das DataGridView...
        With dgvAVLager
            .DataSource = bsAVLager
            ' Together with MultiSelect = False, CurrentRow is always the single whole row the
            ' user picked.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' Settings für data grid view und formular...
        subLesenSettings()

        ' Settings für das DGV übertragen
        subSettingsDGV()

        ' Bindingsource filtern (erste Filterung zum Entleeren des Gridview)...
        bsAVLager.Filter = "ArtikelIdent > 0"

        ' Autosize für Size der Rows festlegen...
        dgvAVLager.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

        ' Styles und Eigenschaften für Controls im Frontend festlegen...
        modStyleAndEvents.subControlStyle(Me, False, False)

    End Sub

    Private Sub frmBuchungsDetails_AVLagerSMMulti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Fokus auf Datagridview festlegen...
        dgvAVLager.Focus()

    End Sub

    ' Auswahl übernehmen
    Private Sub btnUebernehmen_Click(sender As System.Object, e As System.EventArgs) Handles btnUebernehmen.Click
        ' The button's own DialogResult is Cancel, and Windows Forms applies it before this
        ' handler runs. The form therefore closes as Cancel unless subUebertragen reaches its OK.
        subUebertragen()
    End Sub

    ''' <summary>
    ''' Copies the current row into the public properties. DBNull becomes "" for text and 0 for
    ''' numbers. Any exception, for example when there is no current row, is swallowed. Properties
    ''' assigned before the failure keep their new values, and DialogResult is not set to OK.
    ''' </summary>
    Public Sub subUebertragen()

        Try

            ' In die definierten Variable die Daten aus dem BS übertragen...
            QualID1 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_QualID1").Value), "", dgvAVLager.CurrentRow.Cells("AVL_QualID1").Value)
            QualID2 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_QualID2").Value), "", dgvAVLager.CurrentRow.Cells("AVL_QualID2").Value)
            AdressenKK = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_AKZ").Value), "", dgvAVLager.CurrentRow.Cells("AVL_AKZ").Value)
            LID1 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LID1").Value), "", dgvAVLager.CurrentRow.Cells("AVL_LID1").Value)
            LID2 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LID2").Value), "", dgvAVLager.CurrentRow.Cells("AVL_LID2").Value)
            LID3 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LID3").Value), "", dgvAVLager.CurrentRow.Cells("AVL_LID3").Value)
            LID4 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LID4").Value), "", dgvAVLager.CurrentRow.Cells("AVL_LID4").Value)
            LID5 = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LID5").Value), "", dgvAVLager.CurrentRow.Cells("AVL_LID5").Value)
            ' The cell object is converted implicitly to Single here. A DBNull stock becomes 0,
            ' not the NullValue text shown in the grid.
            Bestand = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LagerBestand").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_LagerBestand").Value)
            LagerIdent = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LagerIdent").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_LagerIdent").Value)
            LieferantenIdent = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LieferantenIdent").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_LieferantenIdent").Value)
            ArtikelNrLieferant = If(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_ArtikelNrLieferant").Value), "", dgvAVLager.CurrentRow.Cells("AVL_ArtikelNrLieferant").Value)
            MindestBestellMenge = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_MindestBestellMenge").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_MindestBestellMenge").Value)
            MaximalBestellMenge = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_MaximalBestellMenge").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_MaximalBestellMenge").Value)
            MindestBestand = IIf(IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_MindestBestand").Value), 0, dgvAVLager.CurrentRow.Cells("AVL_MindestBestand").Value)

            ' Maske schliessen und Werte übertragen...
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Count is taken after filtering, so a filter that hides every row leads to the empty-grid
    ''' message instead of a transfer.
    ''' </summary>
    Private Sub dgvAVLager_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvAVLager.DoubleClick

        ' Datenübertragung starten...
        If bsAVLager.Count = 0 Then
            fctLeeresDGV("Adressen")
        Else
            subUebertragen()
        End If

    End Sub

    Private Sub btnSchliessen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click

        ' Schliessen des Formulars...
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvAVLager_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAVLager.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Marking Enter as handled keeps the grid from moving the current row down first, so
            ' the row read is the one the user had selected.
            e.Handled = True

            ' Datenübertragung starten...
            subUebertragen()

        End If

    End Sub

    ' Settings aus Registry lesen und für Form Controls übernehmen
    Public Sub subLesenSettings()

        ' Die Settings sind im Projekt nur für den CurrentAnwender anzuwenden...

        Try

            ' Lesen der Size Settings für das Formular
            If Not fctReadSize("frmBuchungsDetails_AVLagerSMMulti_Size", "A", Nothing).IsEmpty Then

                ' Size und Positionierung vom Formular lesen / schreiben
                Me.Size = fctReadSize("frmBuchungsDetails_AVLagerSMMulti_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmBuchungsDetails_AVLagerSMMulti_Location", "A", Nothing)

                ' Für das DGV die Spaltenpositionen einlesen und anpassen...
                ' Settings für dgv lesen

                Dim strSI As String = Nothing
                Dim strSISplit As String()

                ' Einlesen der Reihenfolge der Spalten und Breite der Spalten
                strSI = fctReadString("frmBuchungsDetails_AVLagerSMMulti_dgvAVLager_SI", "A", Nothing)

                ' String in dem dgv_cmbbox und der Position wie auch Breite splitten
                strSISplit = strSI.Split(";")

                ' Komponente auslesen und nach Position und Breite schreiben
                For Each strSISpl As String In strSISplit

                    ' Each entry has the form Name:DisplayIndex:Width, for example
                    ' "AVL_AKZ:4:100". The Split arguments are one-character strings and convert
                    ' to the separator chars.
                    Dim strSpaltenInfos As String()

                    strSpaltenInfos = strSISpl.Split(":")
                    ' If the name matches no column, this returns Nothing and the next line
                    ' throws. The same happens when no layout string is stored and strSI is
                    ' Nothing. Either case ends in the Catch below.
                    With dgvAVLager.Columns(strSpaltenInfos(0))
                        .DisplayIndex = strSpaltenInfos(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                           .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            ' The width is restored only for columns that are not auto-sized,
                            ' because auto-sizing would override a fixed width.
                            .Width = strSpaltenInfos(2)
                        End If
                    End With

                Next

            End If

        Catch ex As Exception

            ' Variablen für die Message
            Dim strTitel As String = "Einstellungen"

            ' Maskenname, Title, Fehler, Beschreibung, zusätzliche Info
            Dim strMessage As String() = {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}

            ' Message ausgeben
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' Setting für prüfen, ob Größe auf 0,0 = Problem
            subWriteSize("frmBuchungsDetails_AVLagerSMMulti_Size", New Size(0, 0), "A", Nothing)

            ' Größe des Formulars zurücksetzen...
            bolSizeReset = True

        End Try

    End Sub


    ' Settings auf Registry schreiben...
    Public Sub subSchreibenSettings()

        ' Exit Try jumps past the whole write, so a failed read leaves the stored reset in place.
        Try

            ' Soll die Größe zurueckgesetzt werden? Dann kein Schreiben der Settings...
            If bolSizeReset Then Exit Try

            ' Schreiben der Size Settings für das Formular
            subWriteSize("frmBuchungsDetails_AVLagerSMMulti_Size", Me.Size, "A", Nothing)
            subWritePoint("frmBuchungsDetails_AVLagerSMMulti_Location", Me.Location, "A", Nothing)

            'Settings Spaltensortierung und Breite

            Dim strSIWrite As System.Text.StringBuilder
            Dim intZaehler As Integer

            ' Initialisierungen vornehmen...
            intZaehler = 0
            strSIWrite = New System.Text.StringBuilder(2000)

            ' intZaehler für for next zurücksetzen...
            intZaehler = 0

            ' Daten für Settings bilden...
            ' Display Index und Weite der Spalte lesen und in strSI zusammenfassen
            For Each col As DataGridViewColumn In dgvAVLager.Columns
                intZaehler = intZaehler + 1
                ' The separator goes only before the second and later entries. The result has the
                ' form "AVL_ArtikelvariantenIdent:0:100;AVL_ArtikelIdent:1:100;...". It includes
                ' hidden columns, which is why the read side can expect every name to exist.
                If intZaehler <> 1 Then strSIWrite.Append(";")
                strSIWrite.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next

            ' Settings in Tabelle speichern...
            subWriteString("frmBuchungsDetails_AVLagerSMMulti_dgvAVLager_SI", strSIWrite.ToString, "A", Nothing)

        Catch ex As Exception

            ' Variablen für die Message
            Dim strTitel As String = "Einstellungen"

            ' Maskenname, Title, Fehler, Beschreibung, zusätzliche Info
            Dim strMessage As String() = {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}

            ' Message ausgeben
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every close, OK or Cancel, so the layout is saved either way.
    ''' </summary>
    Private Sub frmBuchungsDetails_AVLagerSMMulti_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Settings schreiben...
        subSchreibenSettings()

    End Sub

    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs)

        ' Suche starten...
        subSuchen()

    End Sub

    Private Sub subSuchen()

        ' Suchmaske für Filter erstellen und auf Bindingsource bsAVLager setzen
        Try

            Dim strFilterText As String

            ' Suchtext prüfen, ob inhalt oder nicht vorhanden...
            If txbSuchbegriff.Text.Trim.Length > 0 Then

                ' Filtersyntax bestimmen (Hochkommas verdoppeln, Platzhalter und Klammern maskieren)...
                Dim strSuche As String = frmAlternativAdressenSMMulti.fctLikeText(txbSuchbegriff.Text)
                strFilterText = "AKZ LIKE '%" + strSuche + "%' OR QualID1 LIKE '%" + strSuche + "%' OR " +
                                "QualID2 LIKE '%" + strSuche + "%' OR MeBK LIKE '%" + strSuche + "%'"

                bsAVLager.Filter = "ArtikelIdent > 0 And " + strFilterText

            Else

                ' Message ausgeben, dass der Suchtext leer ist...
                MessageBox.Show("Der Suchtext darf nicht leer sein!" + vbCrLf + vbCrLf +
                                "Bitte den Eintrag kontrollieren!",
                                "Kontrolle Suchtext",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)

                ' Focus auf Suchtextfeld setzen
                txbSuchbegriff.Focus()

            End If

        Catch ex As Exception

            ' Variablen für die Message
            Dim strTitel As String = "Suchbegriff"

            ' Maskenname, Title, Fehler, Beschreibung, zusätzliche Info
            Dim strMessage As String() = {Me.Name, "subSuchen", CStr(Err.Number), Err.Description, "Fehler beim Suchen"}

            ' Message ausgeben
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click

        ' Filter in der Bindingsource zurücksetzen... und Suchtext löschen...
        bsAVLager.Filter = "ArtikelIdent > 0"
        ' Clearing the text raises TextChanged. That event replaces the filter set on the line
        ' above with fctCreateFilterText's result for an empty string.
        txbSuchbegriff.Text = ""

    End Sub

    ''' <summary>
    ''' One handler serves both menu items and tells them apart by the late-bound sender.name.
    ''' Renaming either item makes its click do nothing.
    ''' </summary>
    Private Sub cmstAVLager_miArtikelvarianten_Click(sender As Object, e As EventArgs) Handles cmstAVLager_miArtikelvarianten.Click, cmstAVLager_miLagerdaten.Click

        Try

            ' Artikelvarianten Maske aufrufen und die Variante anzeigen
            If sender.name = "cmstAVLager_miArtikelvarianten" Then

                ' Prüfen, ob Datensätze für Aufruf vorhanden sind...
                If bsAVLager.Count > 0 Then

                    ' Instance der Artikel variante erzeugen
                    Using dbaArtikel As New frmArtikelVariantenSng

                        ' Instance von Variante, um die variante zu bearbeiten
                        With dbaArtikel
                            ' The variant form opens read-only ("EDIT" with OnlyRead = True) and
                            ' is disposed when the Using block ends.
                            .ArtikelVariantenSng_ArtikelIdent = dgvAVLager.CurrentRow.Cells("AVL_ArtikelIdent").Value
                            .ArtikelVariantenSng_Aktion = "EDIT"
                            .ArtikelVariantenSng_ArtikelVariantenIdent = dgvAVLager.CurrentRow.Cells("AVL_ArtikelvariantenIdent").Value
                            .ArtikelVariantenSng_LieferantenIdent = dgvAVLager.CurrentRow.Cells("AVL_LieferantenIdent").Value
                            .ArtikelVariantenSng_OnlyRead = True
                            .ArtikelVariantenSng_AusBuchung = True
                            .ArtikelVariantenSng_Gruppe = "Artikel"
                            ' The VAT rate comes from the current row of frmBuchungsDetailsSng's
                            ' binding source. If that source has no current row, the call throws
                            ' and the error message below is shown.
                            .ArtikelVariantenSng_MwstSatz = frmBuchungsDetailsSng.bsDetailsSng.Current("UmsatzsteuerSatz")

                            ' Mengeneinheiten aus Datenbank lesen...
                            Dim dbaMe As Object = fctDBMeAlle(dgvAVLager.CurrentRow.Cells("AVL_ArtikelIdent").Value)

                            ' Durchlaufen der dbaMe und übertragen in die variante...
                            .ArtikelVariantenSng_VKMe = dbaMe(0)
                            .ArtikelVariantenSng_EKMe = dbaMe(1)
                            .ArtikelVariantenSng_LagerMe = dbaMe(3)

                        End With

                        ' Form anzeigen...
                        dbaArtikel.ShowDialog()

                    End Using

                End If

            ElseIf sender.name = "cmstAVLager_miLagerdaten" Then

                ' Prüfen, ob Datensätze für Aufruf vorhanden sind...
                If Not IsDBNull(dgvAVLager.CurrentRow.Cells("AVL_LagerIdent").Value) AndAlso
                   CInt(dgvAVLager.CurrentRow.Cells("AVL_LagerIdent").Value) <> 0 Then

                    Dim intAnzahl As Integer

                    Using conSng As New SqlClient.SqlConnection

                        conSng.ConnectionString = modDB.strConnectionString

                        ' Every call replaces modDB.dsTempPool with a new DataSet, discarding
                        ' whatever it held before.
                        modDB.dsTempPool = New DataSet()

                        Using cmdSng As New SqlClient.SqlCommand()
                            With cmdSng
                                .Connection = conSng
                                .CommandType = CommandType.StoredProcedure
                                .CommandText = "usp_SelectArtikelVariantenMulti"

                                'Parameterübertragung
                                With .Parameters
                                    .Add("@ArtikelIdent",
                                         SqlDbType.Int).Value = CInt(dgvAVLager.CurrentRow.Cells("AVL_ArtikelIdent").Value)
                                    .Add("@DelFlag",
                                         SqlDbType.Bit).Value = False
                                End With
                            End With

                            Using adpSng As New SqlClient.SqlDataAdapter(cmdSng)
                                ' Fill opens the closed connection itself and closes it again. The
                                ' rows land in the table "Varianten" of dsTempPool, which is
                                ' removed after the stock dialog closes.
                                intAnzahl = adpSng.Fill(modDB.dsTempPool, "Varianten")
                            End Using
                        End Using
                    End Using

                    ' Detailsatz lesen aufrufen und Detail anzeigen
                    Using dbaArtikel As New frmLagerSng

                        ' Instance von Variante, um die variante zu bearbeiten
                        With dbaArtikel
                            .LagerSng_LagerIdent = dgvAVLager.CurrentRow.Cells("AVL_LagerIdent").Value
                            .LagerSng_ArtikelIdent = dgvAVLager.CurrentRow.Cells("AVL_ArtikelIdent").Value
                            .LagerSng_Aktion = "EDIT"
                            .LagerSng_ArtikelvariantenIdent = dgvAVLager.CurrentRow.Cells("AVL_ArtikelvariantenIdent").Value
                            .LagerSng_LieferantenIdent = dgvAVLager.CurrentRow.Cells("AVL_LieferantenIdent").Value
                            .LagerSng_OnlyRead = True
                            .LagerSng_AusBuchung = True

                            ' Mengeneinheiten aus Datenbank lesen...
                            Dim dbaMe As Object = fctDBMeAlle(dgvAVLager.CurrentRow.Cells("AVL_ArtikelIdent").Value)

                            ' Durchlaufen der dbaMe und übertragen in die variante...
                            .LagerSng_VKMe = dbaMe(0)
                            .LagerSng_LagerMe = dbaMe(3)

                        End With

                        ' Form anzeigen...
                        dbaArtikel.ShowDialog()

                        ' Datatable entfernen...
                        modDB.dsTempPool.Tables.Remove("Varianten")

                    End Using

                End If

            End If

        Catch ex As Exception

            ' Variableninhalt bestimmen
            Dim strTitel As String = "Datenbankverbindung"

            ' Maskenname, Title, Fehler, Beschreibung, zusätzliche info
            Dim strMessage As String() = {"modDB", "subDatenPool", CStr(Err.Number), Err.Description, "Fehler bei Datenbankzugriff 1"}

            ' Message ausgeben
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Right-clicking a cell moves the binding source to that row, so the context menu acts on the
    ''' clicked row rather than on the previous selection. A header click (RowIndex -1) leaves the
    ''' position unchanged.
    ''' </summary>
    Private Sub dgvAVLager_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvAVLager.CellMouseDown

        ' Abfrage der rechten Maustaste, um dann später Sng Masken aufzurufen...
        If e.Button = Windows.Forms.MouseButtons.Right _
                And
            e.RowIndex >= 0 Then

            ' Das Bindingsource Position anpassen...
            bsAVLager.Position = e.RowIndex

        End If

    End Sub

    ''' <summary>
    ''' Header texts, visibility and empty-value texts for the quality and position columns come
    ''' from the "S" settings. They override the designer values, and visibility is not part of the
    ''' saved layout.
    ''' </summary>
    Sub subSettingsDGV()

        ' Formatierungen der Tabelle nach Setting vornehmen...
        With dgvAVLager

            ' Sortierung und größe der Spalten übertragen...

            ' Settings für QID1 - Spalte und Größe 
            Dim dgvCol As DataGridViewColumn

            dgvCol = .Columns("AVL_QualID1")
            dgvCol.HeaderText = fctReadString("StrgLagerQualID1Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
            ' NullValue only changes what DBNull cells display. subUebertragen still returns ""
            ' for them.
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' Settings für QID2 - Spalte und Größe 
            dgvCol = .Columns("AVL_QualID2")
            dgvCol.HeaderText = fctReadString("StrgLagerQualID2Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' Settings BestandMenge
            dgvCol = .Columns("AVL_LagerBestand")
            ' This overrides the designer's N3. With a setting of 2 the format is "N2", so 1234.5
            ' shows with two decimals and group separators according to the current culture.
            dgvCol.DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezBestandMenge", "S", Nothing)
            dgvCol = Nothing

            ' LID 1
            dgvCol = .Columns("AVL_LID1")
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvCol.HeaderText = fctReadString("StrgLagerLID1Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerLID1Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' LID 2
            dgvCol = .Columns("AVL_LID2")
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvCol.HeaderText = fctReadString("StrgLagerLID2Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerLID2Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' LID 3
            dgvCol = .Columns("AVL_LID3")
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvCol.HeaderText = fctReadString("StrgLagerLID3Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerLID3Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' LID 4
            dgvCol = .Columns("AVL_LID4")
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvCol.HeaderText = fctReadString("StrgLagerLID4Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerLID4Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

            ' LID 5
            dgvCol = .Columns("AVL_LID5")
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvCol.HeaderText = fctReadString("StrgLagerLID5Name", "S", Nothing)
            dgvCol.Visible = subReadBoolean("StrgLagerLID5Aktiv", "S", Nothing)
            dgvCol.DefaultCellStyle.NullValue = fctReadString("DefPositionOhneAngabeText", "S", Nothing)
            dgvCol = Nothing

        End With

    End Sub

    ''' <summary>
    ''' Runs on every keystroke and replaces the whole filter. The "ArtikelIdent &gt; 0" condition
    ''' survives only if fctCreateFilterText's result contains it.
    ''' </summary>
    Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged

        ' Suchmaske für Filter erstellen und auf Bindingsource bsAVLager setzen
        bsAVLager.Filter = fctCreateFilterText(dgvAVLager, txbSuchbegriff.Text)

    End Sub

End Class
