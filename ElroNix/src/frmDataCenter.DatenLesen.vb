Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmDataCenter
    Inherits Form

#Region "Deklarationen"

#Region "Prozeduren"

    ''' <summary>
    ''' Appends three fixed columns plus one column per metadata row to dgvDaten without clearing
    ''' existing columns. It also assembles strSQLScript, so it must run before
    ''' subOverviewFENBETO_ReadData. Column order follows the row order returned by
    ''' usp_SelectFENBETOMetaSQLScript.
    ''' </summary>
    Public Sub subOverviewFENBETO_MakeDGVDynamic(ByVal intFENBETO As Integer, _
                                             ByVal intQuelle As Integer)
        '----------------------------------------------------------------------------------------------------
        ' Aufgabe        -   Daten aus Systemtabellen holen und in die Datagridattribute übertragen
        '                -   Hier FENBETO - Spalten aufbauen aus Systemtabellen
        '                -   SQL-Script mit dynamischen Spalten aufbauen
        '
        ' Parameter      -   intFENBETO    = FENBETO-Ident
        '                -   intQuelle = Datenquelle
        '
        ' Returnwert     -   --- kein ---
        '
        '----------------------------------------------------------------------------------------------------
        Call subAktuelleDatenbank()
        Dim strcnString As String = strConnectionString
        Dim iNumberOfRecords As Integer = 0

        Try

            ' Connection auf die SQL DB
            Me.con = New SqlConnection
            ' The connection is not opened here because SqlDataAdapter.Fill opens a closed
            ' connection and closes it again afterwards.
            con.ConnectionString = strcnString

            ' DataSet 
            Me.dsFENBETOMeta = New DataSet

            ' SQL Command Objekt erstellen
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            '----------------------------------------------------------------------------------------------------
            ' Daten für FENBETOMeta lesen
            '
            cmd.CommandText = "usp_SelectFENBETOMetaSQLScript"

            With Me.cmd
                ' The identifier is sent as smallint, so intFENBETO must lie between -32768 and 32767.
                .Parameters.Add("@FENBETOIdent", SqlDbType.SmallInt).Value = intFENBETO
            End With

            Me.daFENBETOMeta = New SqlDataAdapter(cmd)
            ' AddWithKey copies the primary key from the result schema into the DataTable.
            Me.daFENBETOMeta.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while filling and on again afterwards. A key violation in the
            ' loaded rows then throws when re-enabled and is handled by the Catch.
            Me.dsFENBETOMeta.EnforceConstraints = False
            iNumberOfRecords = Me.daFENBETOMeta.Fill(Me.dsFENBETOMeta, "FENBETOMeta")
            Me.dsFENBETOMeta.EnforceConstraints = True

            '----------------------------------------------------------------------------------------------------
            ' Aus den Daten
            ' - den SQL-Scripttext des FENBETOMeta erstellen
            ' - die Datagridattributes aufbauen
            '
            '----------------------------------------------------------------------------------------------------
            ' Kopfdefinition des SQL-Scripts

            Dim oCol As DataGridViewTextBoxColumn
            Dim oColNummer As DataGridViewTextBoxColumn
            Dim oColLink As DataGridViewTextBoxColumn

            ' Quickinfos für die Spalten anzeigen?
            Dim bDetailHelpFENBETO As Boolean = subReadBoolean("SysQuickInfoFENBETO", "A"c, Nothing)

            strSQLScript = ""
            ' Every selected column is wrapped in MAX because the statement groups by
            ' DATA.FENBETODataIdent, so the result has one row per article.
            strSQLScript = strSQLScript & "SELECT MAX(DATA.FENBETODataIdent) AS 'FENBETODataIdent', MAX(ART.Artikelnummer) AS 'Artikelnummer', MAX(ART.Artikelbezeichnung1) AS 'Artikelbezeichnung'  "

            ' ID-Spalte
            oColLink = New DataGridViewTextBoxColumn
            With oColLink
                .Name = "FENBETODataIdent"
                .HeaderText = "FENBETODataIdent"
                .DataPropertyName = "FENBETODataIdent"
                .Visible = False
                .ReadOnly = True
            End With
            Me.dgvDaten.Columns.Add(oColLink)

            ' Nummer
            oColNummer = New DataGridViewTextBoxColumn
            With oColNummer
                .Name = "Artikelnummer"
                .HeaderText = "Artikel Nr."
                .DataPropertyName = "Artikelnummer"
                .ReadOnly = False
            End With
            Me.dgvDaten.Columns.Add(oColNummer)

            ' Bezeichnung
            oCol = New DataGridViewTextBoxColumn
            With oCol
                .Name = "Artikelbezeichnung"
                .HeaderText = "Artikel Bez."
                .DataPropertyName = "Artikelbezeichnung"
            End With
            Me.dgvDaten.Columns.Add(oCol)

            '----------------------------------------------------------------------------------------------------
            ' Datzeilen der Define für das SQL-Script
            ' gleichzeitig Spalten aufbauen
            Dim tblMeta As DataTable = Me.dsFENBETOMeta.Tables("FENBETOMeta")
            Dim intLFDNr As Integer = 0
            Dim strLabelText As String

            ' rowMeta is typed Object, so each field access is resolved at run time.
            For Each rowMeta As Object In tblMeta.Rows
                intLFDNr = intLFDNr + 1
                If intLFDNr = 1 Then
                    ' Each metadata row becomes one pivot column. For data rows of other features
                    ' the CASE yields '', so MAX keeps this feature's single value. A value with
                    ' BoxTypMe > 0 gets its unit appended, e.g. Wert 5 and WertMe "kg" give "5
                    ' kg". The alias is the trimmed FENBETOMerkmalNummer, which must equal the grid
                    ' column's DataPropertyName.
                    Me.strSQLScript &= ", MAX(CASE DATA.FENBETOMerkmalIdent WHEN " & rowMeta("FENBETOMerkmalIdent") & " THEN CASE WHEN " & rowMeta("BoxTypMe") & " > 0 THEN LTRIM(RTRIM(CAST(DATA.Wert as VARCHAR(50)) + ' ' + LTRIM(WertMe))) ELSE  LTRIM(RTRIM(CAST(DATA.Wert as VARCHAR(50)))) END ELSE '' END) AS '" & Trim(rowMeta("FENBETOMerkmalNummer")) & "' "
                Else
                    Me.strSQLScript &= ", MAX(CASE DATA.FENBETOMerkmalIdent WHEN " & rowMeta("FENBETOMerkmalIdent") & " THEN CASE WHEN " & rowMeta("BoxTypMe") & " > 0 THEN LTRIM(RTRIM(CAST(DATA.Wert as VARCHAR(50)) + ' ' + LTRIM(WertMe))) ELSE  LTRIM(RTRIM(CAST(DATA.Wert as VARCHAR(50)))) END ELSE '' END) AS '" & Trim(rowMeta("FENBETOMerkmalNummer")) & "' "
                End If

                ' Labeltext für die ToolTiptexte erzeugen object array es muss evl. mit dr SQL Labelvorgabe gefüllt werden
                strLabelText = IIf(IsDBNull(rowMeta("GridLabelText")) OrElse rowMeta("GridLabelText").trim.length = 0, _
                                                rowMeta("LabelText"), _
                                                rowMeta("GridLabelText"))

                oCol = New DataGridViewTextBoxColumn
                With oCol
                    ' Name and DataPropertyName both use the trimmed feature number. This binds
                    ' the column to the query alias and lets the lookups below find it by name.
                    .Name = Trim(rowMeta("FENBETOMerkmalNummer"))
                    .HeaderText = Trim(rowMeta("FENBETOMerkmalNummer")) & ": " & strLabelText
                    .DataPropertyName = Trim(rowMeta("FENBETOMerkmalNummer"))
                    ' Tooltips are filled only when the setting SysQuickInfoFENBETO is true. Otherwise
                    ' they stay empty.
                    .ToolTipText = If(bDetailHelpFENBETO = False, "", fctTooltipText(rowMeta("Hilfe")))
                End With
                Me.dgvDaten.Columns.Add(oCol)

                ' neu Kopf soll ausgerichtet sein wie die Spalte
                Dim objHeadAusrichtung As DataGridViewContentAlignment = DataGridViewContentAlignment.NotSet
                ' The header takes its alignment from the same source as its text:
                ' GridLabelAusrichtung when GridLabelText is filled, otherwise LabelAusrichtung. A
                ' value of 1 means left, 2 means right, and anything else means centre.
                objHeadAusrichtung = If(IsDBNull(rowMeta("GridLabelText")) OrElse rowMeta("GridLabelText").trim.length = 0, IIf(rowMeta("LabelAusrichtung") = 1, DataGridViewContentAlignment.MiddleLeft, IIf(rowMeta("LabelAusrichtung") = 2, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter)), IIf(rowMeta("GridLabelAusrichtung") = 1, DataGridViewContentAlignment.MiddleLeft, IIf(rowMeta("GridLabelAusrichtung") = 2, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter)))
                Me.dgvDaten.Columns(Trim(rowMeta("FENBETOMerkmalNummer"))).HeaderCell.Style.Alignment = objHeadAusrichtung

                ' jetzt die Spaltenausrichtung einstellen
                Dim objColAusrichtung As DataGridViewContentAlignment = DataGridViewContentAlignment.NotSet
                ' Cell values use WertAusrichtung with the same mapping: 1 is left, 2 is right,
                ' anything else is centred.
                objColAusrichtung = IIf(rowMeta("WertAusrichtung") = 1, DataGridViewContentAlignment.MiddleLeft, IIf(rowMeta("WertAusrichtung") = 2, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
                Me.dgvDaten.Columns(Trim(rowMeta("FENBETOMerkmalNummer"))).DefaultCellStyle.Alignment = objColAusrichtung
            Next

            With Me.dgvDaten
                ' Row heights are auto-sized only for the rows currently on screen.
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            End With

            '----------------------------------------------------------------------------------------------------
            ' Schlusssequenz des SQL-Scripts
            Me.strSQLScript = Me.strSQLScript & "FROM tblFENBETOData DATA "
            Me.strSQLScript = Me.strSQLScript & "RIGHT OUTER JOIN tblFENBETOMeta META "
            Me.strSQLScript = Me.strSQLScript & "ON DATA.FENBETOMerkmalIdent = META.FENBETOMerkmalIdent "
            Me.strSQLScript = Me.strSQLScript & "LEFT OUTER JOIN tblArtikel ART "
            ' FENBETODataIdent is joined to ART.ArtikelIdent, so each result row is one article.
            ' Deleted articles and deleted or blocked (Sperre) metadata are excluded, and NULL
            ' counts as not set.
            Me.strSQLScript = Me.strSQLScript & "ON DATA.FENBETODataIdent = ART.ArtikelIdent "
            Me.strSQLScript = Me.strSQLScript & "WHERE (ART.DelFlag = 0 OR ART.DelFlag IS NULL) AND "
            Me.strSQLScript = Me.strSQLScript & "(DATA.FENBETOIdent =  " & intFENBETO & ") AND "
            Me.strSQLScript = Me.strSQLScript & "(DatenQuelle = " & intQuelle & ") AND "
            Me.strSQLScript = Me.strSQLScript & "(META.FENBETOIdent =  " & intFENBETO & ") AND "
            Me.strSQLScript = Me.strSQLScript & "(META.Sperre = 0 OR META.Sperre IS NULL) AND "
            Me.strSQLScript = Me.strSQLScript & "(META.DelFlag = 0 OR META.DelFlag IS NULL) AND "
            Me.strSQLScript = Me.strSQLScript & "(ART.FENBETOIdent = " & intFENBETO & ") "
            Me.strSQLScript = Me.strSQLScript & "GROUP BY DATA.FENBETODataIdent "

            '----------------------------------------------------------------------------------------------------
            ' Das wars
        Catch exSql As Exception
            '----------------------------------------------------------------------------------------------------
            ' Auftreten eines Fehlers
            '
            Dim strBetreff As String = "Datenbankzugriff"
            ' Err carries the number and description of the caught exception. The array holds form
            ' name, method name, number, description and message text.
            Dim strMessage() As String = {Me.Name, "subOverviewFENBETO_MakeDGVDynamic", Err.Number, Err.Description, "Fehler beim dynamischen Aufbau des DataGridViews und des SQLScripts"}
            Call fctShowMessageError(strMessage, _
                                     strBetreff, _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, _
                                     MessageBoxDefaultButton.Button1)
            ' On failure, dgvDaten may already hold some of the columns and strSQLScript may hold
            ' an incomplete statement.
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Executes strSQLScript as plain text into table "FENBETOData" of a fresh dsFENBETOData. If the script
    ''' was never built, execution fails and the error message is shown.
    ''' </summary>
    Public Sub subOverviewFENBETO_ReadData()
        '----------------------------------------------------------------------------------------------------
        ' Aufgabe        -   liest die Bewegungsdaten der FENBETO = durch das SQLScrip bestimmt ein und füllt
        '                -   dieses in das DataSet 
        '                -  dabei wird im dsFENBETOData - Dataset die Tabelle "FENBETOData" gefüllt,
        '                - welche fürs Grid gebraucht wird
        '
        ' Parameter      -   --- keine ---
        '
        ' Returnwert     -   --- kein ---
        '
        '----------------------------------------------------------------------------------------------------
        Call subAktuelleDatenbank()
        Dim strcnString As String = strConnectionString
        Dim iNumberOfRecords As Integer = 0

        Try

            ' Connection auf die SQL DB
            Me.con = New SqlConnection
            con.ConnectionString = strcnString

            ' A new DataSet is created on every call, so anything bound to the previous dsFENBETOData
            ' must be bound again.
            Me.dsFENBETOData = New DataSet

            ' SQL Command Objekt erstellen
            cmd = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.Text

            '----------------------------------------------------------------------------------------------------
            ' Daten für Meta dSelect aufbereiten
            cmd.CommandText = strSQLScript

            Me.daFENBETOData = New SqlDataAdapter(cmd)
            Me.daFENBETOData.MissingSchemaAction = MissingSchemaAction.AddWithKey

            Me.dsFENBETOData.EnforceConstraints = False
            iNumberOfRecords = Me.daFENBETOData.Fill(Me.dsFENBETOData, "FENBETOData")
            Me.dsFENBETOData.EnforceConstraints = True

            '----------------------------------------------------------------------------------------------------
            ' Das wars
        Catch exSql As Exception
            '----------------------------------------------------------------------------------------------------
            ' Auftreten eines Fehlers
            '
            Dim strBetreff = "Datenbankzugriff"
            Dim strMessage() As String = {Me.Name, "subOverviewFENBETO_ReadData", Err.Number, Err.Description, "Fehler beim Lesen der FENBETO-Data"}
            Call fctShowMessageError(strMessage, _
                                     strBetreff, _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, _
                                     MessageBoxDefaultButton.Button1)
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Fills table strTabelle of the shared dsDatenPool from a stored procedure without parameters.
    ''' If the table already exists and has a key from AddWithKey, Fill updates rows with matching
    ''' keys instead of adding duplicates.
    ''' </summary>
    Public Sub subOverview_ReadDB(ByVal strProcedure As String, ByVal strTabelle As String)
        '----------------------------------------------------------------------------------------------------
        ' Aufgabe        -   Einlesen der Datagride
        '                -   die zum Projekt gehörenden Dokumente
        '
        ' Parameter      -   strProcedure = Stored Procedure
        '                -   strTabelle   = Zieltabelle im DatenPool
        '
        ' Returnwert     -   --- kein ---
        '
        '----------------------------------------------------------------------------------------------------
        Call subAktuelleDatenbank()
        Dim strcnString As String = strConnectionString
        Dim iNumberOfRecords As Integer = 0

        Try

            ' Connection auf die SQL DB
            Me.con = New SqlConnection
            con.ConnectionString = strcnString

            ' SQL Command Objekt erstellen
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            ' Adressdaten
            cmd.CommandText = strProcedure

            ' Adapter und Abzwackern der Daten 
            Dim da As New SqlDataAdapter(cmd)
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Turning constraints back on validates the whole dsDatenPool, not only strTabelle, so
            ' a violation in any table raises here and lands in the Catch.
            dsDatenPool.EnforceConstraints = False
            iNumberOfRecords = da.Fill(dsDatenPool, strTabelle)
            dsDatenPool.EnforceConstraints = True

        Catch exSql As Exception
            '----------------------------------------------------------------------------------------------------
            ' Auftreten eines Fehlers
            '
            Dim strBetreff As String = "Lesefehler bei Dateianzeige"
            Dim strMessage() As String = {Me.Name, "subOverview_ReadDB", Err.Number, Err.Description, "Fehler beim Lesen der Daten"}
            Call fctShowMessageError(strMessage, _
                                     strBetreff, _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, _
                                     MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Stores column order and widths of dgvDaten under a settings key chosen by strDatenGruppe.
    ''' Nothing is written while dgvDaten is Nothing.
    ''' </summary>
    Public Sub subSpaltendaten()
        '----------------------------------------------------------------------------------------------------
        ' Aufgabe    -   Grid - Spaltenreihenfolge und Spaltenbreite in die Settings schreiben
        ' Parameter  -   --- keine ---
        ' Rückgabe   -   --- keine ---
        '
        '----------------------------------------------------------------------------------------------------
        ' Übergabe der Spaltenbreite an die Settings


        Try

            ' nur weiterfahren wenns was zu bearbeiten gibt
            If Not dgvDaten Is Nothing Then

                ' an dieser Stelle die Spalteninfo von der Tabelle einlesen und in die Settings schreiben
                ' Kopie von der Übergabe an die eingestellten Daten

                Dim SpaltenInfo As New Text.StringBuilder(2000)
                Dim iColCount As Integer = 0
                For Each dgvcolumn As DataGridViewColumn In Me.dgvDaten.Columns
                    iColCount += 1
                    ' The separator goes before every entry except the first.
                    If iColCount <> 1 Then SpaltenInfo.Append(";")
                    ' Each entry is Name:DisplayIndex:Width, joined by ";". Example:
                    ' "Artikelnummer:1:120;Artikelbezeichnung:2:250".
                    SpaltenInfo.Append(dgvcolumn.Name.ToString & ":" & dgvcolumn.DisplayIndex.ToString & ":" & dgvcolumn.Width.ToString)
                Next

                ' in die Settings schreiben
                Select Case strDatenGruppe
                    ' Option Compare Text makes this Select Case match strDatenGruppe
                    ' case-insensitively, so "artikel" also writes the Artikel key.
                    Case "Artikel"
                        Call subWriteString("frmDataCenter_Artikel_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Adressen"
                        Call subWriteString("frmDataCenter_Adressen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Lieferanten"
                        Call subWriteString("frmDataCenter_Lieferanten_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Rechnungen"
                        Call subWriteString("frmDataCenter_Rechnungen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Gutschriften"
                        Call subWriteString("frmDataCenter_Gutschriften_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Angebote"
                        Call subWriteString("frmDataCenter_Angebote_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Lieferscheine"
                        Call subWriteString("frmDataCenter_Lieferscheine_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Angebotsbestätigung"
                        ' Platzhalter keine Spalteninfos
                    Case "AuftBest"
                        Call subWriteString("frmDataCenter_AuftBest_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Bestellungen"
                        Call subWriteString("frmDataCenter_Bestellungen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Ansprechpartner"
                        Call subWriteString("frmDataCenter_Ansprechpartner_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Notizen"
                        Call subWriteString("frmDataCenter_Notizen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "AlternativAdressen"
                        Call subWriteString("frmDataCenter_AlternativAdressen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Lager"
                        ' den Code weiter unten dann bei der Wiedervorlage mit einspeichern
                    Case "Wiedervorlagen"
                        Call subWriteString("frmDataCenter_Wiedervorlagen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                        ' The Lager key is written only here, with the Wiedervorlagen grid's
                        ' layout. When the group is "Lager", nothing is saved.
                        Call subWriteString("frmDataCenter_Lager_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "OffenePosten"
                        Call subWriteString("frmDataCenter_OffenePosten_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    Case "Mahnungen"
                        Call subWriteString("frmDataCenter_Mahnungen_DGV_SI", SpaltenInfo.ToString, "A"c, Nothing)
                    ' Unlisted group names, and an unset strDatenGruppe, save nothing.
                    Case Else
                        ' ansonsten nichts tun
                End Select

            End If
            ' das wars

        Catch exSecurity As Exception
            '----------------------------------------------------------------------------------------------------
            ' Auftreten eines Fehlers
            '
            Dim strBetreff As String = "Speichern Spalteninfo"
            Dim strMessage() As String = {Me.Name, "subSpaltendaten", Err.Number, Err.Description, "Fehler beim Speichern der SpaltenInfo in die Settings"}
            Call fctShowMessageError(strMessage, _
                                     strBetreff, _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, _
                                     MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

    End Sub

#End Region

#End Region

End Class
