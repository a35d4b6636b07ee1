' Copies one booking into a new booking of the type picked by the radio buttons, with every write
' inside a single SQL transaction. On load, the source positions go into a grid where the user
' ticks the ones to copy, and choosing a target type fetches a fresh booking ident and a proposed
' number. btnOK_Click then edits the header row it loads for the new ident column by column,
' inserts each ticked position and its group header through stored procedures, optionally moves
' stock, and recalculates the totals. Position problems are counted in the shared Fehler field by
' subSetTooltip, and that count decides between rollback and commit. On commit the new booking is
' also added to the in-memory pool table and the form closes with DialogResult.Yes.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Option Compare Text makes every string comparison in this class case-insensitive, including the
''' column-name Select Case in btnOK_Click and the check of the new number against txbNeueNummer.
''' BuchungsIdent, BuchungsNummer and BuchungsartIdent have to be set before the form loads, because
''' Form_Load already uses them.
''' </summary>
Public Class frmBuchungenDuplizieren
    ''' <summary>
    ''' btnOK_Click reassigns da several times in one run: first for the source header, then for the
    ''' article check and each stock row. After the position loop it holds the adapter of the last
    ''' query used.
    ''' </summary>
    Private da As SqlDataAdapter, datrans As SqlDataAdapter
    ''' <summary>
    ''' Collects the read-side tables of one OK run (BuchStamm of the source, Artikel, Varianten,
    ''' Lager). It is recreated on every click.
    ''' </summary>
    Private dsOriginalTabellen As DataSet
    ''' <summary>
    ''' Holds only the header row of the new booking, loaded by its new ident and written back twice
    ''' in btnOK_Click.
    ''' </summary>
    Private dsCopyTabellen As DataSet
    ''' <summary>
    ''' Holds three tables filled in subDBZugriff: BuchDetDup (the grid rows with Auswahl and
    ''' Fehler), BuchDetDupAlleFelder (every column of each non-deleted source position) and HG
    ''' (unlocked group headers). btnOK_Click joins them through BuchDetailIdent and
    ''' BuchungsDetailHGIdent.
    ''' </summary>
    Private dsBuchDetDup As DataSet
    Private daBuchDetDup As SqlDataAdapter
    Private cmdBuchDetDup As SqlCommand
    Private bsBuchDetDup As BindingSource
    Private cmd As SqlCommand
    Private cmdLager As SqlCommand
    Private cmdArtikel As SqlCommand
    Private cmdVarianten As SqlCommand
    Private cmdtrans As SqlCommand
    ''' <summary>
    ''' Transaction on contrans that wraps every write in btnOK_Click. It is set to Nothing after
    ''' commit, so the catch handlers only roll back a transaction that is still open.
    ''' </summary>
    Private trans As SqlTransaction
    Private con As SqlConnection, contrans As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder
    Dim dsDatenPool_Table As String = Nothing
    ''' <summary>
    ''' Replaced by subNEWIdentNummer each time a target type is selected. btnOK_Click loads and
    ''' edits the tblBuchungen row stored under this ident.
    ''' </summary>
    Dim NewBuchungsIdent As Integer
    Dim NewBuchungsNummer As String
    ''' <summary>
    ''' The target booking type chosen by the radio buttons. Every type-dependent rule in
    ''' btnOK_Click compares it with the source type BuchungsartIdent.
    ''' </summary>
    Dim NewBuchungsartIdent As Integer = Nothing
    Private bolStart As Boolean = False
    Dim strAktion = "EDIT"
    Dim bolAktionOK As Boolean = False
    Dim drResult As DialogResult
    ''' <summary>
    ''' Set when stored layout settings could not be read or validation threw. subSchreibenSettings
    ''' then skips saving, so the zero size written as a reset stays in place for the next start.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' Counts flagged position problems and is raised only by subSetTooltip. btnOK_Click resets it
    ''' at its start and rolls back whenever it is above zero.
    ''' </summary>
    Dim Fehler As Integer
    ''' <summary>
    ''' Table names in modDB.dsDatenPool. dsDatenPool_Von names the source type's table and is set
    ''' in subBuchungsstart; dsDatenPool_In names the target type's table and is set in
    ''' subNEWIdentNummer.
    ''' </summary>
    Dim dsDatenPool_Von As String = Nothing
    Dim dsDatenPool_In As String = Nothing

    ''' <summary>
    ''' The order matters here. Layout settings are read first, then the data is loaded and bound to
    ''' the grid. Last, subBuchungsstart selects a default target, which through
    ''' Gruppen_CheckedChanged fetches the new ident and number.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        subLesenSettings()
        subDBZugriff()
        modStyleAndEvents.subControlStyle(Me, False, False)
        subSettingsDGV()
        panKopf.Visible = False
        dgvBuchungsDetails.ShowCellToolTips = True
        ' Made editable so the user can tick or untick positions. btnOK_Click copies only rows
        ' whose Auswahl is neither DBNull nor False.
        dgvBuchungsDetails.Columns("DUP_Auswahl").ReadOnly = False
        dgvBuchungsDetails.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        ' Runs for whatever radio button is checked at this point. When subBuchungsstart changes
        ' the choice, the CheckedChanged handler runs it again for the newly checked button.
        subLagerSteuerung()
        subBuchungsstart()
        bolStart = True
    End Sub

#Region "Buchungspublikationen"

    ''' <summary>
    ''' Must be set before the form loads: subDBZugriff passes it to usp_SelectBuchungDuplizieren
    ''' and uses it in both detail queries, and btnOK_Click copies the header stored under it.
    ''' </summary>
    Public Property BuchungsIdent As Integer
    Public Property BuchungsNummer As String
    ''' <summary>
    ''' The source booking type. subBuchungsstart maps it to the pool table name and the default
    ''' target, and btnOK_Click compares it with NewBuchungsartIdent for the address, sign, status
    ''' and alternative-product rules.
    ''' </summary>
    Public Property BuchungsartIdent As Integer
    ''' <summary>
    ''' These three are outputs for the code that opened the form, set only after a successful
    ''' commit: whether chbDirektAufruf was ticked, the new booking ident, and the pool table name
    ''' of the target type.
    ''' </summary>
    Public Property DirektAufruf() As Boolean
    Public Property DirektaufrufBuchungsIdent() As Integer
    Public Property DirektaufrufGruppe() As String
#End Region

    ''' <summary>
    ''' Clears and disables both stock checkboxes, then, by source type, sets the pool table name
    ''' used after commit and checks a default target button. Checking a button raises
    ''' CheckedChanged when its state changes, so this also runs subLagerSteuerung and
    ''' subNEWIdentNummer for that target. Example: source Rechnung sets dsDatenPool_Von to
    ''' Rechnungen and selects rbLieferschein, which leaves both checkboxes disabled.
    ''' </summary>
    Public Sub subBuchungsstart()
        chbAutoBestandsanpassung.Checked = False
        chbAutoBestandsanpassung.Enabled = False
        chbUnterbuchungZulassen.Checked = False
        chbUnterbuchungZulassen.Enabled = False
        Select Case BuchungsartIdent
            Case eSysBuchart.Angebot
                dsDatenPool_Von = "Angebote"
                rbAuftBest.Checked = True
            Case eSysBuchart.Rechnung
                dsDatenPool_Von = "Rechnungen"
                rbLieferschein.Checked = True
            ' For Lieferschein and Bestellung sources, every target button except rbLieferschein
            ' and rbBestellung is unchecked and disabled. Unchecking also raises CheckedChanged,
            ' which the handler ignores because Checked is False.
            Case eSysBuchart.Lieferschein
                dsDatenPool_Von = "Lieferscheine"
                rbBestellung.Checked = True
                rbRechnung.Checked = False
                rbRechnung.Enabled = False
                rbGutschrift.Checked = False
                rbGutschrift.Enabled = False
                rbAngebot.Checked = False
                rbAngebot.Enabled = False
                rbAuftBest.Checked = False
                rbAuftBest.Enabled = False
            Case eSysBuchart.Bestellung
                dsDatenPool_Von = "Bestellungen"
                rbLieferschein.Checked = True
                rbRechnung.Checked = False
                rbRechnung.Enabled = False
                rbGutschrift.Checked = False
                rbGutschrift.Enabled = False
                rbAngebot.Checked = False
                rbAngebot.Enabled = False
                rbAuftBest.Checked = False
                rbAuftBest.Enabled = False
            Case eSysBuchart.Auftragsbestaetigung
                dsDatenPool_Von = "AuftBest"
                rbRechnung.Checked = True
            Case eSysBuchart.Gutschrift
                dsDatenPool_Von = "Gutschriften"
                rbRechnung.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Shows the two quality ID columns only when they are switched on in the settings, and uses
    ''' the configured names as their headers.
    ''' </summary>
    Public Sub subSettingsDGV()
        With dgvBuchungsDetails
            With .Columns("DUP_QualID1")
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
            End With

            With .Columns("DUP_QualID2")
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Loads the data for the whole dialog once. It reads the grid rows from
    ''' usp_SelectBuchungDuplizieren, then all columns of the same booking's positions, then their
    ''' group headers. Any failure shows an error message and leaves dsBuchDetDup filled only up to
    ''' the failing step.
    ''' </summary>
    Public Sub subDBZugriff()
        Dim anzBDD As Integer, anzBDDHG As Integer, anzElemente As Integer
        Dim strCon As String

        Try
            strCon = modDB.strConnectionString
            con = New SqlConnection
            con.ConnectionString = strCon

            dsBuchDetDup = New DataSet
            cmdBuchDetDup = New SqlCommand
            cmdBuchDetDup.Connection = con
            cmdBuchDetDup.CommandType = CommandType.StoredProcedure
            cmdBuchDetDup.CommandText = "usp_SelectBuchungDuplizieren"
            With cmdBuchDetDup.Parameters
                .Add("@BuchungsIdent", SqlDbType.Int).Value = Me.BuchungsIdent
                .Add("@Stellen", SqlDbType.TinyInt).Value = fctReadByte("DefPosStellen", "S"c, Nothing)
                .Add("@TZ", SqlDbType.Char, 3).Value = fctReadString("DefPosTZ", "S"c, Nothing)
            End With

            daBuchDetDup = New SqlDataAdapter(cmdBuchDetDup)
            ' The same adapter fills all three tables here, so each of them gets its primary key,
            ' and the Rows.Find calls in btnOK_Click depend on those keys.
            daBuchDetDup.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints are off while the rows are filled and switched back on afterwards.
            ' Re-enabling checks all loaded rows at once, and a violation throws into the Catch
            ' below.
            dsBuchDetDup.EnforceConstraints = False
            anzElemente = daBuchDetDup.Fill(dsBuchDetDup, "BuchDetDup")
            dsBuchDetDup.EnforceConstraints = True
            bsBuchDetDup = New BindingSource
            bsBuchDetDup.DataSource = dsBuchDetDup
            bsBuchDetDup.DataMember = "BuchDetDup"
            With dgvBuchungsDetails
                .DataSource = bsBuchDetDup
            End With

            ' AddWithKey can mark key, identity or computed columns read-only. Clearing the flag
            ' lets the grid and btnOK_Click write the Auswahl and Fehler values of these rows.
            For Each ccol As DataColumn In dsBuchDetDup.Tables("BuchDetDup").Columns
                ccol.ReadOnly = False
            Next

            'Zusatzdaten
            cmdBuchDetDup.CommandType = CommandType.Text
            ' Not filtered by the grid selection: every non-deleted position of the source booking
            ' is loaded. btnOK_Click fetches all fields of a ticked grid row from here by
            ' BuchDetailIdent.
            cmdBuchDetDup.CommandText = "SELECT * FROM tblBuchungsDetails WHERE " &
                                        "BuchungsIdent = " & Me.BuchungsIdent & " AND " &
                                        "(DelFlag = 0 OR DelFlag IS NULL)"
            anzBDD = daBuchDetDup.Fill(dsBuchDetDup, "BuchDetDupAlleFelder")

            cmdBuchDetDup.CommandType = CommandType.Text
            ' Only group headers with Sperre = 0 are loaded. A copied position whose header is
            ' locked therefore finds no HG row and gets BuchungsDetailHGIdent 0 in the copy.
            cmdBuchDetDup.CommandText = "SELECT * FROM tblBuchungsDetailsHG WHERE " &
                                        "BuchungsIdent = " & Me.BuchungsIdent & " AND " &
                                        "(DelFlag = 0 OR DelFlag IS NULL) AND " &
                                        "Sperre = 0"
            anzBDDHG = daBuchDetDup.Fill(dsBuchDetDup, "HG")

        Catch ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "subDBZugriff",
                                             Err.Number,
                                             Err.Description,
                                             "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strErrorArray, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the stock checkboxes only for targets that can move stock. Rechnung turns on both
    ''' stock adjustment and under-stock booking, Gutschrift turns on stock adjustment only, and
    ''' every other target clears and disables both. btnOK_Click reads these checked states when it
    ''' adjusts tblLager.
    ''' </summary>
    Public Sub subLagerSteuerung()
        If rbRechnung.Checked Then
            chbAutoBestandsanpassung.Checked = True
            chbAutoBestandsanpassung.Enabled = True
            chbUnterbuchungZulassen.Checked = True
            chbUnterbuchungZulassen.Enabled = True
        ElseIf rbGutschrift.Checked Then
            chbAutoBestandsanpassung.Checked = True
            chbAutoBestandsanpassung.Enabled = True
            chbUnterbuchungZulassen.Checked = False
            chbUnterbuchungZulassen.Enabled = False
        Else
            chbAutoBestandsanpassung.Checked = False
            chbAutoBestandsanpassung.Enabled = False
            chbUnterbuchungZulassen.Checked = False
            chbUnterbuchungZulassen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the target type. It fetches a new booking ident, sets the target
    ''' type and pool table name, and proposes the next number of the numbering series for that
    ''' type.
    ''' </summary>
    Public Sub subNEWIdentNummer()
        ' Called again on every radio change, so NewBuchungsIdent always belongs to the last
        ' selected target.
        NewBuchungsIdent = fctIdentityNewBuchungen()

        Dim strBezeichnung As String = Nothing
        Dim strNummer As String = Nothing
        Dim NummerNEU() As String = Nothing

        If rbRechnung.Checked Then
            NewBuchungsartIdent = eSysBuchart.Rechnung
            strBezeichnung = "Rechnungen"
            strNummer = "Rechnungen"
            dsDatenPool_In = "Rechnungen"
        ElseIf rbGutschrift.Checked Then
            NewBuchungsartIdent = eSysBuchart.Gutschrift
            strBezeichnung = "Gutschriften"
            dsDatenPool_In = "Gutschriften"
            strNummer = "Gutschriften"
        ElseIf rbAngebot.Checked Then
            NewBuchungsartIdent = eSysBuchart.Angebot
            strBezeichnung = "Angebote"
            dsDatenPool_In = "Angebote"
            strNummer = "Angebote"
        ElseIf rbAuftBest.Checked Then
            NewBuchungsartIdent = eSysBuchart.Auftragsbestaetigung
            strBezeichnung = "Auftragsbestaetigungen"
            dsDatenPool_In = "AuftBest"
            strNummer = "AuftBest"
        ElseIf rbLieferschein.Checked Then
            NewBuchungsartIdent = eSysBuchart.Lieferschein
            strBezeichnung = "Lieferscheine"
            dsDatenPool_In = "Lieferscheine"
            ' strNummer is the key of the numbering series, and for Lieferschein it differs from
            ' the pool table name.
            strNummer = "LScheine"
        ElseIf rbBestellung.Checked Then
            NewBuchungsartIdent = eSysBuchart.Bestellung
            dsDatenPool_In = "Bestellungen"
            strNummer = "Bestellungen"
        End If

        txbNeueNummer.Text = ""
        ' A non-empty element 0 routes elements 0 and 2 to 5 to subFehlerFalschesFormat and leaves
        ' the text box empty. Otherwise element 1 becomes the proposed number.
        NummerNEU = fctNeueAutoNummerArray(strNummer)
        If NummerNEU(0) <> "" Then
            subFehlerFalschesFormat(NummerNEU(0), NummerNEU(2), NummerNEU(3), NummerNEU(4), NummerNEU(5))
        Else
            txbNeueNummer.Text = NummerNEU(1)
        End If
        ' Shown for comparison only; the copy takes its number from txbNeueNummer.
        txbAlteNummer.Text = Me.BuchungsNummer
    End Sub
#Region " ActionButtons "
    ''' <summary>
    ''' Closes with DialogResult.No. FormClosing still saves the layout.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close()
        Catch ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "btnAbbrechen_Click",
                                             Err.Number,
                                             Err.Description,
                                             "Probleme beim Abbrechen"}
            fctShowMessageError(strErrorArray, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the whole copy in one transaction on its own connection contrans: header first, then
    ''' the ticked positions with their group headers and stock movements, then the totals. Problems
    ''' with single positions don't throw; they are flagged through subSetTooltip and cause a
    ''' rollback at the end, which leaves the dialog open for another attempt with the flagged rows
    ''' unticked. Database exceptions also roll back, and Finally closes the connection on every
    ''' path.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Decimal places and tax rates are taken from the source header during the column loop.
        ' Byte and Decimal variables set to Nothing start as 0 until then.
        Dim intADSMenge As Byte = Nothing
        Dim intADSPreisBrutto As Byte = Nothing
        Dim intADSPreisNetto As Byte = Nothing
        Dim intADSSumPreisBrutto As Byte = Nothing
        Dim intADSSumPreisNetto As Byte = Nothing
        Dim decUStSatzNS As Decimal = Nothing
        Dim decUStSatzES As Decimal = Nothing
        Dim decRabattSumme As Decimal
        ' Running net sum and tax sums over the copied positions. They feed the header totals and
        ' the new pool row.
        Dim decSummeUmsatz As Decimal = 0.0
        Dim decUstBetragNS As Decimal = 0.0
        Dim decUstBetragES As Decimal = 0.0
        Dim decMengeME As Decimal = 0.0
        Dim decMengeLager As Decimal = 0.0

        'Kopieren Kopftabelle
        Dim anzElementeBvor As Integer, anzElementeBNach As Integer
        Dim rowBDataOriginal As DataRow, rowBDataCopy As DataRow
        'Kopieren Detailtabelle
        Dim rowBDMD As DataRow
        Dim rowBDD As DataRow
        Dim anzElementeArtikel As Integer
        Dim anzElementeVarianten As Integer
        Dim daVarianten As SqlDataAdapter
        Dim btsVarianten As BindingSource
        'Kopieren HG-Tabelle
        Dim rowBDHG As DataRow
        Dim cmdHG As SqlCommand
        'Kopieren Lager
        Dim anzElementeLager As Integer
        Dim btsLager As BindingSource
        Dim cbLager As SqlCommandBuilder

        Try
            Fehler = 0
            trans = Nothing
            contrans = New SqlConnection
            contrans.ConnectionString = strConnectionString
            If contrans.State = ConnectionState.Closed Then contrans.Open()
            trans = contrans.BeginTransaction

            dsOriginalTabellen = New DataSet
            dsCopyTabellen = New DataSet

            cmd = New SqlCommand
            cmd.Connection = contrans
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT * FROM tblBuchungen WHERE BuchungsIdent = " & Me.BuchungsIdent
            cmd.Transaction = trans

            da = New SqlDataAdapter(cmd)
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' AddWithKey gives BuchStamm its primary key, so Rows.Find below can locate the row by
            ' BuchungsIdent.
            anzElementeBvor = da.Fill(dsOriginalTabellen, "BuchStamm")

            ' The same command is pointed at the new ident, and datrans fills the copy's header
            ' row. That row is edited in place rather than inserted, so it must already exist when
            ' OK is pressed.
            cmd.CommandText = "SELECT * FROM tblBuchungen WHERE BuchungsIdent = " & NewBuchungsIdent
            Dim datrans As SqlDataAdapter = New SqlDataAdapter(cmd)
            datrans.MissingSchemaAction = MissingSchemaAction.AddWithKey
            anzElementeBNach = datrans.Fill(dsCopyTabellen, "BuchStamm")

            Dim BN As String
            ' Either way, the number written to the copy is what txbNeueNummer holds, whether that
            ' is the proposal from subNEWIdentNummer or a value the user typed.
            If NewBuchungsNummer = txbNeueNummer.Text Then
                BN = NewBuchungsNummer
            Else
                BN = txbNeueNummer.Text
            End If

            ' Validation happens after the transaction has been opened. Exit Sub still runs
            ' Finally, which closes contrans without committing anything.
            If fctValidierung(BN) Then Exit Sub

            '###############################################################################
            '### Kopfdaten anpassen
            '###############################################################################
            rowBDataOriginal = dsOriginalTabellen.Tables("BuchStamm").Rows.Find(Me.BuchungsIdent)
            rowBDataCopy = dsCopyTabellen.Tables("BuchStamm").Rows.Find(NewBuchungsIdent)
            If Not rowBDataOriginal Is Nothing Then
                rowBDataCopy.BeginEdit()
                ' Walks the source header's columns and decides, by column name, what the copy
                ' receives. Names match case-insensitively under Option Compare Text, and any
                ' column not named below is copied unchanged.
                For Each colD As DataColumn In dsOriginalTabellen.Tables("BuchStamm").Columns
                    Select Case colD.ColumnName
                        ' The empty cases leave the copy's own ident and audit columns untouched.
                        Case "BuchungsIdent"
                        Case "DatenAnlageAm", "DatenAnlageVom", "DatenAnpassungAm", "DatenAnpassungVon"
                        Case "BuchungsArtIdent"
                            rowBDataCopy(colD.ColumnName) = NewBuchungsartIdent
                        Case "BuchungsstatusIdent"
                            'Die Duplizierung aus einer Sofortrechnung = OP in eine neue OP = OP
                            If NewBuchungsartIdent = eSysBuchart.Rechnung And BuchungsartIdent = eSysBuchart.Rechnung Then
                                rowBDataCopy(colD.ColumnName) = 1
                            Else
                                rowBDataCopy(colD.ColumnName) = 255
                            End If
                        Case "BuchungsDatum"
                            ' The copy is dated today and does not take the source date.
                            rowBDataCopy(colD.ColumnName) = Date.Now.Date
                        Case "BuchungsNummer"
                            rowBDataCopy(colD.ColumnName) = BN
                        Case "AdressenIdent" 'Wird als Dummy zurückgestellt
                            'Adresse nicht übertragen, wenn Dupl. aus einer Bestellung oder wenn Dupl. in eine Bestellung erfolgt.
                            If (BuchungsartIdent = eSysBuchart.Bestellung And NewBuchungsartIdent <> eSysBuchart.Bestellung) Or
                               (BuchungsartIdent <> eSysBuchart.Bestellung And NewBuchungsartIdent = eSysBuchart.Bestellung) Then
                                rowBDataCopy(colD.ColumnName) = 0
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "AlternativadressenIdent" 'Wird als Dummy zurückgestellt
                            'siehe "AdressenIdent"
                            If (BuchungsartIdent = eSysBuchart.Bestellung And NewBuchungsartIdent <> eSysBuchart.Bestellung) Or
                               (BuchungsartIdent <> eSysBuchart.Bestellung And NewBuchungsartIdent = eSysBuchart.Bestellung) Then
                                rowBDataCopy(colD.ColumnName) = 0
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "UmsatzsteuerBefreit"
                            ' Bestellung and Lieferschein copies get False for tax exemption;
                            ' every other target keeps the source value. SummenBild below follows
                            ' the same rule.
                            If NewBuchungsartIdent = eSysBuchart.Bestellung Or NewBuchungsartIdent = eSysBuchart.Lieferschein Then
                                rowBDataCopy(colD.ColumnName) = False
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "SummenBild"
                            If NewBuchungsartIdent = eSysBuchart.Bestellung Or NewBuchungsartIdent = eSysBuchart.Lieferschein Then
                                rowBDataCopy(colD.ColumnName) = False
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "BuchungsBasisIdent"
                            ' Lieferschein and Bestellung targets store 255 instead of the source
                            ' basis ident.
                            If NewBuchungsartIdent = eSysBuchart.Lieferschein Or NewBuchungsartIdent = eSysBuchart.Bestellung Then
                                rowBDataCopy(colD.ColumnName) = 255
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "SkontobasisIdent"
                            ' Lieferschein, Gutschrift and Bestellung targets store 255 for both
                            ' the discount basis and the discount ident; every other target keeps
                            ' the source values.
                            If NewBuchungsartIdent = eSysBuchart.Lieferschein Or NewBuchungsartIdent = eSysBuchart.Gutschrift Or NewBuchungsartIdent = eSysBuchart.Bestellung Then
                                rowBDataCopy(colD.ColumnName) = 255
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "SkontoIdent"
                            If NewBuchungsartIdent = eSysBuchart.Lieferschein Or NewBuchungsartIdent = eSysBuchart.Gutschrift Or NewBuchungsartIdent = eSysBuchart.Bestellung Then
                                rowBDataCopy(colD.ColumnName) = 255
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "SummenRabatt"
                            If NewBuchungsartIdent = eSysBuchart.Bestellung Or NewBuchungsartIdent = eSysBuchart.Lieferschein Then
                                ' The overall discount is cleared for Bestellung and Lieferschein
                                ' and copied for other targets. For Gutschrift it is negated to
                                ' match the negated position totals, so a discount of 10 becomes
                                ' -10.
                                rowBDataCopy(colD.ColumnName) = 0.0
                            ElseIf NewBuchungsartIdent = eSysBuchart.Gutschrift Then
                                'Vorzeichen des Rabattes umkehren!
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName) * -1
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        Case "RabattartIdent"
                            If NewBuchungsartIdent = eSysBuchart.Bestellung Or NewBuchungsartIdent = eSysBuchart.Lieferschein Then
                                ' Type 2 is treated as an absolute amount in the total calculation
                                ' below. Together with the zero SummenRabatt, these targets end up
                                ' with no discount.
                                rowBDataCopy(colD.ColumnName) = 2
                            Else
                                rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            End If
                        ' Totals are zeroed here and recomputed from the copied positions after
                        ' the loop. If the source has no positions at all, that step is skipped
                        ' and these zero values are what is stored.
                        Case "Umsatz"
                            rowBDataCopy(colD.ColumnName) = 0
                        Case "UmsatzsteuerNS"
                            rowBDataCopy(colD.ColumnName) = 0
                        Case "UmsatzsteuerES"
                            rowBDataCopy(colD.ColumnName) = 0
                        Case "GesamtUmsatz"
                            rowBDataCopy(colD.ColumnName) = 0
                        Case Else
                            ' Besides copying the value, every column that reaches Case Else reads
                            ' the source's decimal-place settings and tax rates again. The tax
                            ' rounding and the NS/ES split later use them, so the source header
                            ' needs the ADS and UstSatz columns.
                            rowBDataCopy(colD.ColumnName) = rowBDataOriginal(colD.ColumnName)
                            intADSPreisNetto = rowBDataOriginal("ADSPreisNetto")
                            intADSPreisBrutto = rowBDataOriginal("ADSPreisBrutto")
                            intADSSumPreisNetto = rowBDataOriginal("ADSSumPreisNetto")
                            intADSSumPreisBrutto = rowBDataOriginal("ADSSumPreisBrutto")
                            intADSMenge = rowBDataOriginal("ADSMenge")
                            decUStSatzNS = rowBDataOriginal("UstSatzNS")
                            decUStSatzES = rowBDataOriginal("UstSatzES")
                    End Select
                Next
                rowBDataCopy.EndEdit()
            End If

            ' With OverwriteChanges, the generated UPDATE finds the row by its key only and does
            ' not compare the other columns with the loaded values. The header is written before
            ' the positions are inserted, and written again once the totals have been
            ' recalculated.
            cb = New SqlCommandBuilder(datrans)
            cb.ConflictOption = ConflictOption.OverwriteChanges
            If dsCopyTabellen.HasChanges Then
                datrans.Update(dsCopyTabellen, "BuchStamm")
            End If

            '###############################################################################
            '### Detaildaten ermitteln
            '###############################################################################
            Dim BuchDetIdentSuche As Integer = 0
            Dim ArtIdentSuche As Integer = 0
            Dim BDHGATSuche As Integer = 0
            Dim HGSuche As Integer = 0

            ' Everything up to the second header update runs only when the grid holds at least one
            ' position.
            If dsBuchDetDup.Tables("BuchDetDup").Rows.Count > 0 Then
                Dim cmdDD As New SqlCommand
                ' ##### BD auslesen und bei Markierung verarbeiten
                ' ##### SP für Identity lesen
                cmdDD.Connection = contrans
                cmdDD.Transaction = trans
                cmdDD.CommandType = CommandType.StoredProcedure
                ' One command with all its parameters is built once and reused for every ticked
                ' position; only the values change per row. @identity is switched to an output
                ' parameter further down.
                cmdDD.CommandText = "usp_IdentityNewBuchungsDetails"

                With cmdDD.Parameters
                    .Add("@BuchungsIdent", SqlDbType.Int)
                    .Add("@BuchungsDetailHGIdent", SqlDbType.Int)
                    .Add("@PositionsNummer", SqlDbType.VarChar, 5)
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@QualID1", SqlDbType.VarChar, 10)
                    .Add("@QualID2", SqlDbType.VarChar, 10)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@LagerIdent", SqlDbType.Int)
                    .Add("@ArtikelNrLieferant", SqlDbType.VarChar, 30)
                    .Add("@BestandAngepasst", SqlDbType.Bit)
                    .Add("@ArtikelNummer", SqlDbType.VarChar, 30)
                    .Add("@InfoBasis", SqlDbType.Bit)
                    .Add("@ArtikelBezeichnung1", SqlDbType.VarChar, 70)
                    .Add("@ArtikelBezeichnung2", SqlDbType.VarChar, 70)
                    .Add("@Merkmale", SqlDbType.Text)
                    .Add("@DruckenMerkmale", SqlDbType.Bit)
                    .Add("@Artikelbeschreibung", SqlDbType.Text)
                    .Add("@DruckenBeschreibung", SqlDbType.Bit)
                    .Add("@AlternativProdukt", SqlDbType.Bit)
                    .Add("@KopfInfo", SqlDbType.Text)
                    .Add("@FussInfo", SqlDbType.Text)
                    .Add("@UmsatzsteuerSatz", SqlDbType.Decimal, 4)
                    .Add("@MeIdent", SqlDbType.SmallInt)
                    .Add("@PreisSTD", SqlDbType.Money)
                    .Add("@Preis", SqlDbType.Money)
                    .Add("@Menge", SqlDbType.Decimal, 9)
                    .Add("@PreisGesamt", SqlDbType.Money)
                    .Add("@DirektRabatt", SqlDbType.Money)
                    .Add("@DirektrabattartIdent", SqlDbType.TinyInt)
                    .Add("@PEGruppenIdent", SqlDbType.TinyInt)
                    .Add("@PEVerfahrenIdent", SqlDbType.Int)
                    .Add("@Skonto", SqlDbType.Bit)
                    .Add("@Provision", SqlDbType.Bit)
                    .Add("@SonderPreis", SqlDbType.Bit)
                    .Add("@KategoriePreis", SqlDbType.Bit)
                    .Add("@KundenPreis", SqlDbType.Bit)
                    .Add("@ArtikelRabatt", SqlDbType.Bit)
                    .Add("@KundenRabatt", SqlDbType.Bit)
                    .Add("@KategorieRabatt", SqlDbType.Bit)
                    .Add("@WarenGrpRabatt", SqlDbType.Bit)
                    .Add("@AktionsRabatt", SqlDbType.Bit)
                    .Add("@Lagerhaltig", SqlDbType.Bit)
                    .Add("@AutoBestellung", SqlDbType.Bit)
                    .Add("@BuchungUnterbestand", SqlDbType.Bit)
                    .Add("@AutoBestandsanpassung", SqlDbType.Bit)
                    .Add("@StrgSW", SqlDbType.Bit)
                    .Add("@StrgSWPosition", SqlDbType.Bit)
                    .Add("@StrgZS", SqlDbType.Bit)
                    .Add("@StrgZSPosition", SqlDbType.Bit)
                    .Add("@StrgZSText", SqlDbType.VarChar, 50)
                    .Add("@StrgTL", SqlDbType.Bit)
                    .Add("@StrgTLPosition", SqlDbType.Bit)
                    .Add("@StrgTLDicke", SqlDbType.TinyInt)
                    .Add("@StrgFT", SqlDbType.Bit)
                    .Add("@StrgFTPosition", SqlDbType.Bit)
                    .Add("@StrgFTBeschreibung", SqlDbType.Text)
                    .Add("@StrgAS", SqlDbType.Bit)
                    .Add("@StrgASPosition", SqlDbType.Bit)
                    .Add("@StrgASHoehe", SqlDbType.SmallInt)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With

                ' A position is copied only when its Auswahl value is neither DBNull nor False. A
                ' row with DBNull skips the whole block, including the insert.
                For Each rowBDMD In dsBuchDetDup.Tables("BuchDetDup").Rows
                    If Not IsDBNull(rowBDMD("Auswahl")) Then
                        If rowBDMD("Auswahl") = False Then
                            Continue For 'Die Positionsverarbeitung wird übersprungen!
                        End If

                        BuchDetIdentSuche = rowBDMD("BuchDetailIdent")
                        ' Looks up the full-field row of the same position. Find relies on the key
                        ' that AddWithKey added in subDBZugriff.
                        rowBDD = dsBuchDetDup.Tables("BuchDetDupAlleFelder").Rows.Find(BuchDetIdentSuche)
                        BDHGATSuche = rowBDD("BuchungsDetailHGIdent")

                        ' Every parameter first receives the source value unchanged. The blocks
                        ' below then override values depending on the source and target types.
                        With cmdDD
                            .Parameters("@BuchungsIdent").Value = NewBuchungsIdent
                            .Parameters("@BuchungsDetailHGIdent").Value = rowBDD("BuchungsDetailHGIdent")
                            .Parameters("@PositionsNummer").Value = rowBDD("PositionsNummer")
                            .Parameters("@ArtikelIdent").Value = rowBDD("ArtikelIdent")
                            .Parameters("@QualID1").Value = rowBDD("QualID1")
                            .Parameters("@QualID2").Value = rowBDD("QualID2")
                            .Parameters("@LieferantenIdent").Value = rowBDD("LieferantenIdent")
                            .Parameters("@LagerIdent").Value = rowBDD("LagerIdent")
                            .Parameters("@ArtikelNrLieferant").Value = rowBDD("ArtikelNrLieferant")
                            .Parameters("@BestandAngepasst").Value = rowBDD("BestandAngepasst")
                            .Parameters("@ArtikelNummer").Value = rowBDD("ArtikelNummer")
                            .Parameters("@InfoBasis").Value = rowBDD("InfoBasis")
                            .Parameters("@ArtikelBezeichnung1").Value = rowBDD("ArtikelBezeichnung1")
                            .Parameters("@ArtikelBezeichnung2").Value = rowBDD("ArtikelBezeichnung2")
                            .Parameters("@Merkmale").Value = rowBDD("Merkmale")
                            .Parameters("@DruckenMerkmale").Value = rowBDD("DruckenMerkmale")
                            .Parameters("@Artikelbeschreibung").Value = rowBDD("ArtikelBeschreibung")
                            .Parameters("@DruckenBeschreibung").Value = rowBDD("DruckenBeschreibung")
                            .Parameters("@AlternativProdukt").Value = rowBDD("AlternativProdukt")
                            .Parameters("@KopfInfo").Value = rowBDD("KopfInfo")
                            .Parameters("@FussInfo").Value = rowBDD("FussInfo")
                            .Parameters("@UmsatzsteuerSatz").Value = rowBDD("UmsatzsteuerSatz")
                            .Parameters("@MeIdent").Value = rowBDD("MeIdent")
                            .Parameters("@PreisSTD").Value = rowBDD("PreisSTD")
                            .Parameters("@Preis").Value = rowBDD("Preis")
                            .Parameters("@Menge").Value = rowBDD("Menge")
                            .Parameters("@PreisGesamt").Value = rowBDD("PreisGesamt")
                            .Parameters("@DirektRabatt").Value = rowBDD("DirektRabatt")
                            .Parameters("@DirektrabattartIdent").Value = rowBDD("DirektrabattartIdent")
                            .Parameters("@PEGruppenIdent").Value = rowBDD("PEGruppenIdent")
                            .Parameters("@PEVerfahrenIdent").Value = rowBDD("PEVerfahrenIdent")
                            .Parameters("@Skonto").Value = rowBDD("Skonto")
                            .Parameters("@Provision").Value = rowBDD("Provision")
                            .Parameters("@SonderPreis").Value = rowBDD("SonderPreis")
                            .Parameters("@KategoriePreis").Value = rowBDD("KategoriePreis")
                            .Parameters("@KundenPreis").Value = rowBDD("KundenPreis")
                            .Parameters("@ArtikelRabatt").Value = rowBDD("ArtikelRabatt")
                            .Parameters("@KundenRabatt").Value = rowBDD("KundenRabatt")
                            .Parameters("@KategorieRabatt").Value = rowBDD("KategorieRabatt")
                            .Parameters("@WarenGrpRabatt").Value = rowBDD("WarenGrpRabatt")
                            .Parameters("@AktionsRabatt").Value = rowBDD("AktionsRabatt")
                            .Parameters("@Lagerhaltig").Value = rowBDD("Lagerhaltig")
                            .Parameters("@AutoBestellung").Value = rowBDD("AutoBestellung")
                            .Parameters("@BuchungUnterbestand").Value = rowBDD("BuchungUnterbestand")
                            .Parameters("@AutoBestandsanpassung").Value = rowBDD("AutoBestandsanpassung")
                            .Parameters("@StrgSW").Value = rowBDD("StrgSW")
                            .Parameters("@StrgSWPosition").Value = rowBDD("StrgSWPosition")
                            .Parameters("@StrgZS").Value = rowBDD("StrgZS")
                            .Parameters("@StrgZSText").Value = rowBDD("StrgZSText")
                            .Parameters("@StrgZSPosition").Value = rowBDD("StrgZSPosition")
                            .Parameters("@StrgTL").Value = rowBDD("StrgTL")
                            .Parameters("@StrgTLPosition").Value = rowBDD("StrgTLPosition")
                            .Parameters("@StrgTLDicke").Value = rowBDD("StrgTLDicke")
                            .Parameters("@StrgFT").Value = rowBDD("StrgFT")
                            .Parameters("@StrgFTPosition").Value = rowBDD("StrgFTPosition")
                            .Parameters("@StrgFTBeschreibung").Value = rowBDD("StrgFTBeschreibung")
                            .Parameters("@StrgAS").Value = rowBDD("StrgAS")
                            .Parameters("@StrgASPosition").Value = rowBDD("StrgASPosition")
                            .Parameters("@StrgASHoehe").Value = rowBDD("StrgASHoehe")
                            .Parameters("@Bemerkung").Value = rowBDD("Bemerkung")

                            'Positionen, welche markiert aber als Alternativprodukt der Ursprungsbuchung gekennzeichnet wird, überspringen
                            If BuchungsartIdent = eSysBuchart.Angebot And NewBuchungsartIdent <> eSysBuchart.Angebot Then      'Aus Angebot zu einer Buchung ungleich Angebot
                                If rowBDD("AlternativProdukt") = True Then
                                    Continue For
                                End If
                            End If

                            'Nur die Grunddetails von AP-Positionen übertragen
                            .Parameters("@BuchungsDetailHGIdent").Value = 0
                            .Parameters("@BestandAngepasst").Value = False

                            'Zur Vorbereitung löschen ###################################################
                            If NewBuchungsartIdent = eSysBuchart.Bestellung Or NewBuchungsartIdent = eSysBuchart.Lieferschein Then
                                .Parameters("@UmsatzsteuerSatz").Value = 0
                                .Parameters("@PreisSTD").Value = 0
                                .Parameters("@Preis").Value = 0
                                .Parameters("@PreisGesamt").Value = 0

                                .Parameters("@DirektRabatt").Value = 0
                                .Parameters("@DirektrabattartIdent").Value = 0
                                .Parameters("@PEGruppenIdent").Value = 0
                                .Parameters("@PEVerfahrenIdent").Value = 0
                                .Parameters("@Skonto").Value = False
                                .Parameters("@Provision").Value = False
                                .Parameters("@Sonderpreis").Value = False
                                .Parameters("@KategoriePreis").Value = False
                                .Parameters("@KundenPreis").Value = False
                                .Parameters("@ArtikelRabatt").Value = False
                                .Parameters("@KundenRabatt").Value = False
                                .Parameters("@KategorieRabatt").Value = False
                                .Parameters("@WarenGrpRabatt").Value = False
                                .Parameters("@AktionsRabatt").Value = False
                                .Parameters("@Lagerhaltig").Value = False
                                .Parameters("@AutoBestellung").Value = False
                                .Parameters("@BuchungUnterbestand").Value = False
                                .Parameters("@AutoBestandsanpassung").Value = False
                                .Parameters("@StrgZS").Value = False
                                .Parameters("@StrgZSText").Value = ""
                            End If

                            '#############################################################################
                            'Werte überprüfen auf Existenz
                            '1. Preise->Vorhandensein und Preisstaffel
                            '2. Ausnahme: Bei Bestellung notwendig: Umrechnungsfaktor, da der Verkaufs-Preis in den EK-Preis umzurechnen ist!
                            '#############################################################################

                            If NewBuchungsartIdent = eSysBuchart.Bestellung Then  'Umrechnung zwingend notwendig!
                                'Neue MengeneinheitenIdent beim Kopieren einer Verkaufsbuchung ermitteln.
                                .Parameters("@MeIdent").Value = fctDBMeDirekt(rowBDD("ArtikelIdent"), "EK")

                                'Menge muss immer positiv angenommen werden, da kein Zahlungsverkehr vorhanden ist!
                                decMengeME = 0.0    'Neue Menge in ME
                                Dim strSpXEK As String = Nothing, strSpEK2 As String = Nothing, strSpEK1 As String = Nothing
                                Dim intPreisStaffelEK As Integer = 0
                                fctDBMengenUmrechnungMe(rowBDD("ArtikelIdent"), rowBDD("MeIdent"), "EK", Math.Abs(rowBDD("Menge")), decMengeME, strSpXEK, strSpEK2, strSpEK1, intPreisStaffelEK)

                                'Neue Menge bereitstellen!
                                decMengeLager = decMengeME
                                If intPreisStaffelEK <> 0 Then
                                    rowBDMD("Fehler") = True
                                    subSetTooltip(rowBDMD("BuchDetailIdent"), "Umrechnung der Verkaufs-Mengeneinheit" & ControlChars.NewLine &
                                                                              "auf die Einkaufs-Mengeneinheit nicht möglich!")
                                Else
                                    ' This @Menge value is replaced again by the sign handling
                                    ' below and, when a matching variant exists, by the clamped
                                    ' converted quantity.
                                    .Parameters("@Menge").Value = decMengeME
                                End If
                            End If

                            Dim decPreisGesamtKopiert As Decimal = 0.0, decPreisGesamt2 As Decimal = 0.0
                            ' Sets @Menge and @PreisGesamt by type pair. Example: a Gutschrift
                            ' with Menge -3 and PreisGesamt -30 copied into a Rechnung gives 3 and
                            ' 30, a Rechnung with 3 and 30 copied into a Gutschrift gives -3 and
                            ' -30, and anything copied into Lieferschein or Bestellung gives 3 and
                            ' 0. decPreisGesamt2 gets the same total as @PreisGesamt and feeds the
                            ' sums below.
                            If BuchungsartIdent = eSysBuchart.Gutschrift And NewBuchungsartIdent <> eSysBuchart.Gutschrift Then
                                'Bei von Gutschrift in andere Buchungsart Vorzeichen der Positionen ändern.
                                .Parameters("@Menge").Value = Math.Abs(rowBDD("Menge"))
                                .Parameters("@PreisGesamt").Value = Math.Abs(rowBDD("PreisGesamt"))
                                decPreisGesamtKopiert = Math.Abs(rowBDD("Menge"))
                                decPreisGesamt2 = Math.Abs(rowBDD("PreisGesamt"))
                            ElseIf BuchungsartIdent <> eSysBuchart.Gutschrift And NewBuchungsartIdent = eSysBuchart.Gutschrift Then
                                'Bei von anderer Buchungsart in Gutschrift Vorzeichen der Positionen ändern.
                                .Parameters("@Menge").Value = rowBDD("Menge") * (-1)
                                .Parameters("@PreisGesamt").Value = rowBDD("PreisGesamt") * (-1)
                                decPreisGesamtKopiert = rowBDD("Menge") * (-1)
                                decPreisGesamt2 = rowBDD("PreisGesamt") * (-1)
                            ElseIf NewBuchungsartIdent = eSysBuchart.Lieferschein Or NewBuchungsartIdent = eSysBuchart.Bestellung Then
                                .Parameters("@Menge").Value = Math.Abs(rowBDD("Menge"))
                                .Parameters("@PreisGesamt").Value = 0
                                decPreisGesamtKopiert = Math.Abs(rowBDD("Menge"))
                                decPreisGesamt2 = 0.0
                            Else
                                .Parameters("@Menge").Value = Math.Abs(rowBDD("Menge"))
                                .Parameters("@PreisGesamt").Value = Math.Abs(rowBDD("PreisGesamt"))
                                decPreisGesamtKopiert = Math.Abs(rowBDD("Menge"))
                                decPreisGesamt2 = Math.Abs(rowBDD("PreisGesamt"))
                            End If

                            'Darf hier nichts gesetzt werden, da die AP-Positionen auch addiert werden.
                            'Summe 2 wird bei Lieferscheinen, Bestellungen = 0
                            If NewBuchungsartIdent <> eSysBuchart.Bestellung And NewBuchungsartIdent <> eSysBuchart.Lieferschein Then
                                decSummeUmsatz = decSummeUmsatz + decPreisGesamt2

                                If CDec(rowBDD("UmsatzsteuerSatz")) = decUStSatzNS Then
                                    decUstBetragNS = decUstBetragNS + Math.Round(((rowBDD("UmsatzsteuerSatz") * decPreisGesamt2) / 100), intADSPreisNetto)
                                Else
                                    decUstBetragES = decUstBetragES + Math.Round(((rowBDD("UmsatzsteuerSatz") * decPreisGesamt2) / 100), intADSPreisNetto)
                                End If
                            Else
                                ' For Bestellung and Lieferschein targets, all sums stay zero.
                                decSummeUmsatz = 0.0
                                decUstBetragNS = 0.0
                                decUstBetragES = 0.0
                            End If

                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With

                        'Vor der Übergabe der Werte, diese auf Vorhandensein überprüfen
                        cmdArtikel = New SqlCommand
                        cmdArtikel.Connection = contrans
                        cmdArtikel.CommandType = CommandType.Text
                        ' Checks that the article still exists and is not deleted. Fill returns
                        ' the number of rows this query loaded, so the check holds per position
                        ' even though the Artikel table keeps growing.
                        cmdArtikel.CommandText = "SELECT * FROM tblArtikel WHERE ArtikelIdent = " & rowBDD("ArtikelIdent") & " AND DelFlag = 0"
                        cmdArtikel.Transaction = trans

                        da = New SqlDataAdapter(cmdArtikel)
                        anzElementeArtikel = da.Fill(dsOriginalTabellen, "Artikel")

                        'Wenn 0 dann Fehlermeldung setzen
                        If anzElementeArtikel <= 0 Then
                            rowBDMD("Fehler") = True
                            subSetTooltip(rowBDMD("BuchDetailIdent"), "Der zu duplizierende Artikel" & ControlChars.NewLine &
                                              "ist nicht mehr aktiv!")
                        Else
                            ' Looks up the article's variant for the same supplier and QualID1.
                            ' The table is cleared before filling, so btsVarianten.Current is the
                            ' first variant of this position and not one left over from an earlier
                            ' position.
                            cmdVarianten = New SqlCommand
                            cmdVarianten.Connection = contrans
                            cmdVarianten.CommandType = CommandType.Text
                            cmdVarianten.CommandText = "SELECT * FROM tblArtikelVarianten " &
                                                       "WHERE ArtikelIdent = " & rowBDD("ArtikelIdent").ToString &
                                                       " AND LieferantenIdent = " & rowBDD("LieferantenIdent").ToString &
                                                       " AND QualID1          = @QualID1" &
                                                       " AND DelFlagArtikelIdent = 0" &
                                                       " AND DelFlagLieferantenIdent = 0"
                            cmdVarianten.Parameters.Add("@QualID1", SqlDbType.VarChar).Value = rowBDD("QualID1").ToString
                            cmdVarianten.Transaction = trans

                            daVarianten = New SqlDataAdapter(cmdVarianten)
                            daVarianten.MissingSchemaAction = MissingSchemaAction.AddWithKey
                            If dsOriginalTabellen.Tables.Contains("Varianten") Then dsOriginalTabellen.Tables("Varianten").Clear()
                            anzElementeVarianten = daVarianten.Fill(dsOriginalTabellen, "Varianten")

                            btsVarianten = New BindingSource
                            btsVarianten.DataMember = "Varianten"
                            btsVarianten.DataSource = dsOriginalTabellen

                            'Wenn 0 dann Fehlermeldung setzen
                            If btsVarianten.Count > 0 Then
                                'Mengeneinheit bei der Duplizierung von Verkauf auf Einkauf ändern.
                                If NewBuchungsartIdent = eSysBuchart.Bestellung Then
                                    'Neue MengeneinheitenIdent beim Kopieren einer Verkaufsbuchung ermitteln.
                                    cmdDD.Parameters("@MeIdent").Value = fctDBMeDirekt(rowBDD("ArtikelIdent"), "EK")

                                    'Menge muss immer positiv angenommen werden, da kein Zahlungsverkehr vorhanden ist!
                                    decMengeME = 0.0    'Neue Menge in ME
                                    Dim strSpXEK As String = Nothing, strSpEK2 As String = Nothing, strSpEK1 As String = Nothing
                                    Dim intPreisStaffelEK As Integer = 0
                                    fctDBMengenUmrechnungMe(rowBDD("ArtikelIdent"), rowBDD("MeIdent"), "EK", Math.Abs(rowBDD("Menge")), decMengeME, strSpXEK, strSpEK2, strSpEK1, intPreisStaffelEK)

                                    'Neue Menge bereitstellen!
                                    If intPreisStaffelEK <> 0 Then
                                        rowBDMD("Fehler") = True
                                        subSetTooltip(rowBDMD("BuchDetailIdent"), "Umrechnung der Verkaufs-Mengeneinheit" & ControlChars.NewLine &
                                                                                  "auf die Einkaufs-Mengeneinheit nicht möglich!")
                                    Else
                                        cmdDD.Parameters("@Menge").Value = decMengeME
                                        ' The converted purchase quantity is clamped to the
                                        ' variant's order limits. Example with a minimum of 10 and
                                        ' a maximum of 100: 5 becomes 10, 50 stays 50, and 120
                                        ' becomes 100.
                                        If decMengeME >= btsVarianten.Current("MindestBestellMenge") Then
                                            If decMengeME >= btsVarianten.Current("MaximalBestellMenge") Then
                                                cmdDD.Parameters("@Menge").Value = btsVarianten.Current("MaximalBestellMenge")
                                            Else
                                                cmdDD.Parameters("@Menge").Value = decMengeME
                                            End If
                                        Else
                                            cmdDD.Parameters("@Menge").Value = btsVarianten.Current("MindestBestellMenge")
                                        End If
                                    End If
                                End If
                            Else
                                rowBDMD("Fehler") = True
                                subSetTooltip(rowBDMD("BuchDetailIdent"), "Es konnte keine passende" & ControlChars.NewLine &
                                                                          "Variante gefunden werden!")
                            End If

                            ' Stock moves only for Rechnung and Gutschrift targets, and only for
                            ' stock-kept positions while chbAutoBestandsanpassung is ticked. Every
                            ' other path sets BestandAngepasst to False.
                            If NewBuchungsartIdent = eSysBuchart.Rechnung Or NewBuchungsartIdent = eSysBuchart.Gutschrift Then
                                'Der Lagerbestand wird nur angepasst, wenn die Artikelposition lagerhaltig ist.
                                If rowBDD("Lagerhaltig") = True Then
                                    If chbAutoBestandsanpassung.Checked = True Then
                                        'Wird durchgeführt, wenn die Position lagerhaltig ist und die AST aktiv ist
                                        cmdLager = New SqlCommand
                                        cmdLager.Connection = contrans
                                        cmdLager.CommandType = CommandType.Text
                                        ' Loads the stock row named by the position's LagerIdent.
                                        ' cbLager is attached to this adapter before the fill, so
                                        ' da.Update below can generate the UPDATE for the changed
                                        ' LagerBestand.
                                        cmdLager.CommandText = "SELECT LagerIdent, ArtikelvariantenIdent, ArtikelIdent, DelFlag, " &
                                                               "LID1, LID2, LID3, LID4, LID5, LagerMeIdent, " &
                                                               "LagerBestand, Sperre, Bemerkung " &
                                                               "FROM tblLager WHERE LagerIdent = " & rowBDD("LagerIdent") & " AND DelFlag = 0"
                                        cmdLager.Transaction = trans

                                        da = New SqlDataAdapter(cmdLager)
                                        da.MissingSchemaAction = MissingSchemaAction.AddWithKey

                                        cbLager = New SqlCommandBuilder(da)
                                        ' Cleared per position, so btsLager.Current is this
                                        ' position's stock row.
                                        If dsOriginalTabellen.Tables.Contains("Lager") Then dsOriginalTabellen.Tables("Lager").Clear()
                                        anzElementeLager = da.Fill(dsOriginalTabellen, "Lager")

                                        btsLager = New BindingSource
                                        btsLager.DataMember = "Lager"
                                        btsLager.DataSource = dsOriginalTabellen

                                        'Mengeneinheit der Bewegung auf Lager ändern.
                                        If anzElementeLager > 0 Then
                                            If NewBuchungsartIdent = eSysBuchart.Rechnung Then
                                                ' When under-stock booking is allowed, the source
                                                ' quantity converted to the stock unit is subtracted
                                                ' without any check. Example: a stock of 4 and a
                                                ' quantity of 6 leave -2.
                                                If chbUnterbuchungZulassen.Checked = True Then
                                                    Dim decMengeLagerME As Decimal = 0.0
                                                    Dim strSpXLag As String = Nothing, strSpLag2 As String = Nothing, strSpLag1 As String = Nothing
                                                    Dim intPreisStaffelLag As Integer = 0
                                                    fctDBMengenUmrechnungMe(rowBDD("ArtikelIdent"), rowBDD("MeIdent"), "LAGER", Math.Abs(rowBDD("Menge")), decMengeLagerME, strSpXLag, strSpLag2, strSpLag1, intPreisStaffelLag)

                                                    'Neue Menge bereitstellen!
                                                    If intPreisStaffelLag <> 0 Then
                                                        rowBDMD("Fehler") = True
                                                        subSetTooltip(rowBDMD("BuchDetailIdent"), "Umrechnung der Verkaufs-Mengeneinheit" & ControlChars.NewLine &
                                                                                                  "auf die Lager-Mengeneinheit nicht möglich!")
                                                    Else
                                                        btsLager.Current("LagerBestand") = btsLager.Current("LagerBestand") - decMengeLagerME
                                                        cmdDD.Parameters("@BestandAngepasst").Value = True
                                                    End If
                                                Else        'Unterdeckung ist nicht zulässig
                                                    If btsVarianten.Count > 0 Then
                                                        Dim decMengeLagerME As Decimal = 0.0
                                                        Dim strSpXLag As String = Nothing, strSpLag2 As String = Nothing, strSpLag1 As String = Nothing
                                                        Dim intPreisStaffelLag As Integer = 0
                                                        fctDBMengenUmrechnungMe(rowBDD("ArtikelIdent"), rowBDD("MeIdent"), "LAGER", Math.Abs(rowBDD("Menge")), decMengeLagerME, strSpXLag, strSpLag2, strSpLag1, intPreisStaffelLag)

                                                        'Neue Menge bereitstellen!
                                                        If intPreisStaffelLag <> 0 Then
                                                            rowBDMD("Fehler") = True
                                                            subSetTooltip(rowBDMD("BuchDetailIdent"), "Umrechnung der Verkaufs-Mengeneinheit" & ControlChars.NewLine &
                                                                                                      "auf die Lager-Mengeneinheit nicht möglich!")
                                                        Else
                                                            ' Without under-stock booking, the new stock must
                                                            ' not fall below the variant's MindestBestand.
                                                            ' Example: stock 12, quantity 5 and MindestBestand 8
                                                            ' give 7, which is flagged; with a stock of 15, the
                                                            ' result 10 is stored.
                                                            If btsLager.Current("LagerBestand") - decMengeLagerME < btsVarianten.Current("MindestBestand") Then
                                                                rowBDMD("Fehler") = True
                                                                subSetTooltip(rowBDMD("BuchDetailIdent"), "Unterdeckung eingetreten!" & ControlChars.NewLine &
                                                                                                          "Für eine erneute Verarbeitung bitte das Feld" & ControlChars.NewLine &
                                                                                                          "AW aktivieren und die Unterdeckung zulassen!")
                                                            Else
                                                                btsLager.Current("LagerBestand") = btsLager.Current("LagerBestand") - decMengeLagerME
                                                                cmdDD.Parameters("@BestandAngepasst").Value = True
                                                            End If
                                                        End If
                                                    Else
                                                        rowBDMD("Fehler") = True
                                                        subSetTooltip(rowBDMD("BuchDetailIdent"), "Es konnte keine passende Variante " & ControlChars.NewLine &
                                                                                                  "ermittelt werden!")
                                                    End If
                                                End If
                                            Else                'Buchung ist eine Gutschrift
                                                ' A Gutschrift adds the converted quantity back to
                                                ' stock instead of subtracting it.
                                                Dim decMengeLagerME As Decimal = 0.0
                                                Dim strSpXLag As String = Nothing, strSpLag2 As String = Nothing, strSpLag1 As String = Nothing
                                                Dim intPreisStaffelLag As Integer = 0
                                                fctDBMengenUmrechnungMe(rowBDD("ArtikelIdent"), rowBDD("MeIdent"), "LAGER", Math.Abs(rowBDD("Menge")), decMengeLagerME, strSpXLag, strSpLag2, strSpLag1, intPreisStaffelLag)

                                                'Neue Menge bereitstellen!
                                                If intPreisStaffelLag <> 0 Then
                                                    rowBDMD("Fehler") = True
                                                    subSetTooltip(rowBDMD("BuchDetailIdent"), "Umrechnung der Verkaufs-Mengeneinheit" & ControlChars.NewLine &
                                                                                              "auf die Lager-Mengeneinheit nicht möglich!")
                                                Else
                                                    btsLager.Current("LagerBestand") = btsLager.Current("LagerBestand") + decMengeLagerME
                                                    cmdDD.Parameters("@BestandAngepasst").Value = True
                                                End If
                                            End If
                                            ' EndEdit commits the edit to the stock row before the
                                            ' update. The update runs inside the transaction, so a
                                            ' later rollback also undoes this stock movement.
                                            btsLager.EndEdit()
                                            If dsOriginalTabellen.HasChanges Then da.Update(dsOriginalTabellen, "Lager")
                                        Else
                                            ' A stock-kept position without an active stock row is
                                            ' flagged and not marked as adjusted.
                                            rowBDMD("Fehler") = True
                                            subSetTooltip(rowBDMD("BuchDetailIdent"), "Für die Verbuchung der Menge ist eine " & ControlChars.NewLine &
                                                                                      "entsprechende Lagerposition notwendig!")
                                            cmdDD.Parameters("@BestandAngepasst").Value = False
                                        End If
                                    Else
                                        cmdDD.Parameters("@BestandAngepasst").Value = False
                                    End If
                                Else
                                    cmdDD.Parameters("@BestandAngepasst").Value = False
                                End If
                            Else
                                cmdDD.Parameters("@BestandAngepasst").Value = False
                            End If
                        End If

                        'BuchungsdetailsHG duplizieren
                        rowBDHG = dsBuchDetDup.Tables("HG").Rows.Find(BDHGATSuche)

                        cmdHG = New SqlCommand

                        If Not rowBDHG Is Nothing Then
                            cmdHG.Connection = contrans
                            cmdHG.Transaction = trans
                            cmdHG.CommandType = CommandType.StoredProcedure
                            cmdHG.CommandText = "usp_IdentityNewBuchungsDetailsHG"
                            With cmdHG.Parameters
                                .Add("@BuchungsIdent", SqlDbType.Int)
                                .Add("@HGKennung", SqlDbType.Char, 5)
                                .Add("@HGText", SqlDbType.VarChar, 50)
                                .Add("@SRF", SqlDbType.TinyInt)
                                .Add("@Sperre", SqlDbType.Bit)
                                .Add("@identity", SqlDbType.Int)
                            End With

                            With cmdHG
                                .Parameters("@BuchungsIdent").Value = NewBuchungsIdent
                                .Parameters("@HGKennung").Value = rowBDHG("HGKennung")
                                .Parameters("@HGText").Value = rowBDHG("HGText")
                                .Parameters("@SRF").Value = rowBDHG("SRF")
                                .Parameters("@Sperre").Value = rowBDHG("Sperre")
                                .Parameters("@identity").Direction = ParameterDirection.Output
                            End With
                        End If

                        ' When a header was found, it is inserted first and its new identity links
                        ' the copied position to it; otherwise the position gets 0. The position
                        ' insert that follows also runs for positions flagged as errors, and the
                        ' rollback at the end then discards them together with everything else.
                        If Not rowBDHG Is Nothing Then
                            cmdHG.ExecuteNonQuery()
                            cmdDD.Parameters("@BuchungsDetailHGIdent").Value = cmdHG.Parameters("@identity").Value
                        Else
                            cmdDD.Parameters("@BuchungsDetailHGIdent").Value = 0
                        End If

                        'BuchungsDetails duplizieren
                        cmdDD.ExecuteNonQuery()
                    End If
                Next

                'Etwas kompatiblere Berechnung und Ermittlung der Rechnungssummen
                '##############################################################################################################
                '### NEUE BERECHNUNG UMSATZ ###################################################################################
                'Rabatt addieren
                If NewBuchungsartIdent <> eSysBuchart.Bestellung And NewBuchungsartIdent <> eSysBuchart.Lieferschein Then
                    ' With RabattartIdent 2, SummenRabatt is an amount; with any other value it is
                    ' a percentage of the gross sum, rounded to 2 places. Example: net 100, NS tax
                    ' 19, ES 0 and 5 percent give 5.95 and a GesamtUmsatz of 113.05, while an
                    ' amount of 10 gives 109. For a Gutschrift the negated sums and discount give
                    ' -119 minus -10, which is -109.
                    decRabattSumme = 0.0
                    If rowBDataCopy("RabattartIdent") = 2 Then 'Rabatt Betrag
                        decRabattSumme = rowBDataCopy("SummenRabatt")
                    Else  'Rabatt Prozent
                        decRabattSumme = Math.Round((((decSummeUmsatz + decUstBetragNS + decUstBetragES) * rowBDataCopy("SummenRabatt")) / 100), 2)
                    End If

                    rowBDataCopy.BeginEdit()

                    rowBDataCopy("Umsatz") = decSummeUmsatz
                    rowBDataCopy("UmsatzsteuerNS") = decUstBetragNS
                    rowBDataCopy("UmsatzsteuerES") = decUstBetragES
                    rowBDataCopy("GesamtUmsatz") = decSummeUmsatz + decUstBetragNS + decUstBetragES - decRabattSumme

                    rowBDataCopy.EndEdit()
                Else
                    ' Bestellung and Lieferschein copies end with no discount and all totals at
                    ' zero.
                    rowBDataCopy.BeginEdit()
                    rowBDataCopy("SummenRabatt") = 0
                    rowBDataCopy("Umsatz") = 0
                    rowBDataCopy("UmsatzsteuerNS") = 0
                    rowBDataCopy("UmsatzsteuerES") = 0
                    rowBDataCopy("GesamtUmsatz") = 0
                    rowBDataCopy.EndEdit()
                End If

                ' The second header write, now with the recalculated totals.
                cb = New SqlCommandBuilder(datrans)
                cb.ConflictOption = ConflictOption.OverwriteChanges
                If dsCopyTabellen.HasChanges Then
                    datrans.Update(dsCopyTabellen, "BuchStamm")
                End If

                '##############################################################################################################
                '### ENDE NEUE BERECHNUNG UMSATZ

            End If      'Positionen vorhanden

            ' Any position problem rolls back the whole copy, including the header, the HG rows
            ' and the stock changes. The dialog stays open with the Fehler column shown and the
            ' faulty rows unticked by subSetTooltip, so OK can be pressed again for the remaining
            ' positions with the same new ident.
            If Fehler > 0 Then
                bsBuchDetDup.EndEdit()
                dgvBuchungsDetails.Columns("DUP_Fehler").Visible = True

                MessageBox.Show("Beim Kopieren der ausgewählten Positionen in Spalte AW ist" & ControlChars.NewLine &
                                "mindestens 1 Fehler aufgetreten!" & ControlChars.NewLine &
                                "Die entsprechenden Positionen wurden in der Spalte" & ControlChars.NewLine &
                                "Fehler gekennzeichnet. Beim Anfahren der Box mit dem Cursor" & ControlChars.NewLine &
                                "wird hierzu eine Fehlermeldung eingeblendet." & ControlChars.NewLine & ControlChars.NewLine &
                                "Der Kopiervorgang kann ohne die fehlerhaften Positionen" & ControlChars.NewLine &
                                "neu gestartet werden!",
                                "Fehler aufgetreten")
                Fehler = 0
                trans.Rollback()
            Else
                trans.Commit()
                ' Cleared after the commit, so an exception in the pool update below does not call
                ' Rollback on a finished transaction.
                trans = Nothing

                ' The source row in the pool table of the source type. The new pool row takes its
                ' match code, status, group and address fields from it.
                Dim dropQuelle = modDB.dsDatenPool.Tables(dsDatenPool_Von).Rows.Find(BuchungsIdent) 'Verweis auf Ausgangsbuchung!

                ' dsCopyTabellen holds only the new header, so this adds that one booking to the
                ' pool table of the target type.
                For Each drOD As DataRow In dsCopyTabellen.Tables("BuchStamm").Rows
                    Dim dt As DataTable = modDB.dsDatenPool.Tables(dsDatenPool_In)
                    Dim dr As DataRow = dt.NewRow
                    With dr
                        .Item("BuchungsIdent") = drOD.Item("BuchungsIdent")
                        .Item("BuchungsNummer") = drOD.Item("BuchungsNummer")
                        .Item("MatchCode") = dropQuelle.Item("MatchCode")
                        .Item("BuchungsDatum") = rowBDataCopy("BuchungsDatum")
                        .Item("BuchungsStatus") = dropQuelle.Item("BuchungsStatus")
                        .Item("Gruppe") = dropQuelle.Item("Gruppe")
                        .Item("Adresse") = dropQuelle.Item("Adresse")
                        .Item("Adresse2") = dropQuelle.Item("Adresse2")
                        .Item("Strasse") = dropQuelle.Item("Strasse")
                        .Item("Plz") = dropQuelle.Item("Plz")
                        .Item("Ort") = dropQuelle.Item("Ort")
                        ' Uses the same discount rule and sums as the header total above.
                        decRabattSumme = 0.0
                        If rowBDataCopy("RabattartIdent") = 2 Then 'Rabatt Betrag
                            decRabattSumme = rowBDataCopy("SummenRabatt")
                        Else  'Rabatt Prozent
                            decRabattSumme = Math.Round((((decSummeUmsatz + decUstBetragNS + decUstBetragES) * rowBDataCopy("SummenRabatt")) / 100), 2)
                        End If
                        .Item("GesamtUmsatz") = decSummeUmsatz + decUstBetragNS + decUstBetragES - decRabattSumme
                        dt.Rows.Add(dr)
                        dr.EndEdit()
                    End With
                Next

                ' These two messages cover exactly the cases in which the address columns were set
                ' to 0 in the header loop.
                If Me.BuchungsartIdent <> eSysBuchart.Bestellung And NewBuchungsartIdent = eSysBuchart.Bestellung Then
                    MessageBox.Show("Es wurde eine Kopie angefertigt!" & ControlChars.NewLine & ControlChars.NewLine &
                                    "Die Adresse konnte jedoch nicht kopiert werden," & ControlChars.NewLine &
                                    "da es sich um eine Kundenadresse handelt." & ControlChars.NewLine & ControlChars.NewLine &
                                    "Bitte die Bestellung öffnen und durch mit einer" & ControlChars.NewLine &
                                    "Lieferanten- bzw. Hersteller-Adresse ergänzen!",
                                    "Fehlende Lieferanten-Adresse",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If

                If Me.BuchungsartIdent = eSysBuchart.Bestellung And NewBuchungsartIdent <> eSysBuchart.Bestellung Then
                    MessageBox.Show("Es wurde eine Kopie angefertigt!" & ControlChars.NewLine & ControlChars.NewLine &
                                    "Die Adresse konnte jedoch nicht kopiert werden," & ControlChars.NewLine &
                                    "da es sich um eine Lieferanten-Adresse handelt." & ControlChars.NewLine & ControlChars.NewLine &
                                    "Bitte den Lieferschein öffnen und mit einer" & ControlChars.NewLine &
                                    "Kunden-Adresse ergänzen!",
                                    "Fehlende Kunden-Adresse",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If

                ' Published for the opening code before the form closes with DialogResult.Yes.
                Me.DirektAufruf = chbDirektAufruf.Checked
                Me.DirektaufrufBuchungsIdent = NewBuchungsIdent
                Me.DirektaufrufGruppe = dsDatenPool_In

                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            End If
        Catch ex As DBConcurrencyException
            ' Update throws DBConcurrencyException when it changes no row. The open transaction is
            ' rolled back and the dialog stays open.
            MessageBox.Show("Bei der Anpassung der Daten ist ein Fehler aufgetreten!" & ControlChars.NewLine &
                            "Ein anderer Anwender hat die Daten verändert." & ControlChars.NewLine & ControlChars.NewLine &
                            "Bitte den Kopiervorgang erneut strten!",
                            "Duplizieren abgebrochen",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button1)
            If trans IsNot Nothing Then trans.Rollback()
            Exit Sub
        Catch ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "btnOK_Click",
                                             Err.Number,
                                             Err.Description,
                                             "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strErrorArray, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            If trans IsNot Nothing Then trans.Rollback()
            Exit Sub
        Finally
            ' Runs on every path, including the early Exit Sub after a failed validation.
            contrans.Close()
        End Try
    End Sub
#End Region

#Region " Funktionen "
    ''' <summary>
    ''' Returns True when the number must be rejected: it is empty or blank, or
    ''' fctSearchBuchungsNummer finds it already (a count above zero). In both cases the user sees a
    ''' message and the focus goes back to txbNeueNummer.
    ''' </summary>
    Public Function fctValidierung(BuchungsNummer As String) As Boolean
        Try
            If BuchungsNummer Is Nothing OrElse BuchungsNummer.Trim.Length = 0 Then
                MessageBox.Show("Die neue Buchungsnummer ist leer!" & ControlChars.NewLine & ControlChars.NewLine &
                                "Bitte den Eintrag kontrollieren!",
                                "Kontrolle Buchungsnummer",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                txbNeueNummer.Focus()
                Return True
            End If
            If fctSearchBuchungsNummer(BuchungsNummer) > 0 Then
                MessageBox.Show("Die Buchungsnummer ist schon vorhanden!" & ControlChars.NewLine & ControlChars.NewLine &
                                "Bitte den Eintrag überprüfen!",
                                "Kontrolle Buchungsnummer",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                txbNeueNummer.Focus()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "fctValidierung",
                                             Err.Number,
                                             Err.Description,
                                             "Fehler bei der Validierung"}
            fctShowMessageError(strErrorArray, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' On an exception, the stored size is reset to 0,0 and saving on close is blocked.
            ' Exit Function then returns the default False, which btnOK_Click takes as an accepted
            ' number.
            subWriteSize("frmBuchungenDuplizieren_Size", New Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
            Exit Function
        End Try

    End Function
#End Region

#Region " Lesen Schreiben Settings "
    ''' <summary>
    ''' Restores the size, position, splitter distances and grid column order and widths saved by
    ''' subSchreibenSettings. An empty stored size means no usable layout exists, and the designer
    ''' layout is kept.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim strSI As String
        Dim arrSI() As String
        Dim strSIEintrag As String
        Dim arrSITeile() As String

        Try
            Dim G_Size As Drawing.Size = fctReadSize("frmBuchungenDuplizieren_Size", "A"c, Nothing)

            'Wenn die Größe nicht korrekt gelesen wurde, bzw. leer war, sind alle weiteren Arbeiten überflüssig!
            'Also den restlichen Code überspringen, es gibt nichts zu tun!
            If G_Size.IsEmpty Then
                Exit Sub
            End If

            Me.Size = fctReadSize("frmBuchungenDuplizieren_Size", "A"c, Nothing)
            Me.Location = fctReadPoint("frmBuchungenDuplizieren_Location", "A"c, Nothing)
            ' A stored splitter distance of 0 counts as not set and keeps the current value.
            Me.scBNAlt__BNNeu.SplitterDistance = If(fctReadInt32("frmBuchungenDuplizieren_scBNAlt__BNNeu_SD", "A"c, Nothing) = 0,
                                                    Me.scBNAlt__BNNeu.SplitterDistance,
                                                    fctReadInt32("frmBuchungenDuplizieren_scBNAlt__BNNeu_SD", "A"c, Nothing))
            Me.scDetails__Steuerung.SplitterDistance = If(fctReadInt32("frmBuchungenDuplizieren_scDetails__Steuerung_SD", "A"c, Nothing) = 0,
                                                          Me.scDetails__Steuerung.SplitterDistance,
                                                          fctReadInt32("frmBuchungenDuplizieren_scDetails__Steuerung_SD", "A"c, Nothing))
            strSI = Nothing
            ' The column string holds entries of the form Name:DisplayIndex:Width separated by
            ' semicolons, for example DUP_Auswahl:0:40;DUP_Fehler:1:25, as written by
            ' subSchreibenSettings.
            strSI = fctReadString("frmBuchungenDuplizieren_dgvBuchungen_SI", "A"c, Nothing)
            arrSI = strSI.Split(";"c)
            For Each strSIEintrag In arrSI
                arrSITeile = strSIEintrag.Split(":"c)
                With dgvBuchungsDetails.Columns(arrSITeile(0))
                    .DisplayIndex = arrSITeile(1)
                    ' Widths are restored only for columns that are not auto-sized, because
                    ' auto-sizing would override them.
                    If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                   OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                        .Width = arrSITeile(2)
                    End If
                End With
            Next
        Catch Ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "subLesenSettings",
                                             Err.Number,
                                             Err.Description,
                                             "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strErrorArray, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' Any read error stores an empty size, so the next start skips the restore.
            ' bolSizeReset stops the closing form from writing the current layout back over it.
            subWriteSize("frmBuchungenDuplizieren_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Saves the layout in the format subLesenSettings reads, unless a reset happened in this
    ''' session.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim sbSI As StringBuilder
        Dim DGVBuchung As DataGridViewColumn
        Dim Zaehler As Integer

        Try
            If bolSizeReset Then Exit Sub
            subWriteSize("frmBuchungenDuplizieren_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmBuchungenDuplizieren_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmBuchungenDuplizieren_scBNAlt__BNNeu_SD", Me.scBNAlt__BNNeu.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenDuplizieren_scDetails__Steuerung_SD", Me.scDetails__Steuerung.SplitterDistance, "A"c, Nothing)
            Zaehler = 0
            sbSI = New StringBuilder(2000)
            Zaehler = 0
            For Each DGVBuchung In dgvBuchungsDetails.Columns
                Zaehler = Zaehler + 1
                ' The counter only keeps a separator from being written before the first entry.
                If Zaehler <> 1 Then
                    sbSI.Append(";")
                End If
                sbSI.Append(DGVBuchung.Name.ToString & ":" & DGVBuchung.DisplayIndex.ToString & ":" & DGVBuchung.Width.ToString)
            Next
            subWriteString("frmBuchungenDuplizieren_dgvBuchungen_SI", sbSI.ToString, "A"c, Nothing)
        Catch Ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "subSchreibenSettings",
                                             Err.Number,
                                             Err.Description,
                                             "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strErrorArray, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, whether through OK, Cancel or the window's close button.
    ''' </summary>
    Private Sub frmBuchungenDuplizieren_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            subSchreibenSettings()
        Catch ex As Exception
            Dim strErrorArray() As String = {Me.Name,
                                             "Form_Closing",
                                             Err.Number,
                                             Err.Description,
                                             "Probleme beim Schließen der Form"}
            fctShowMessageError(strErrorArray, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each switch raises CheckedChanged for the button losing the check and for the one gaining
    ''' it. Only the newly checked one updates the stock checkboxes and fetches a new ident and
    ''' number. sender is accessed late-bound.
    ''' </summary>
    Private Sub Gruppen_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbRechnung.CheckedChanged, rbGutschrift.CheckedChanged, rbAngebot.CheckedChanged, rbAuftBest.CheckedChanged, rbLieferschein.CheckedChanged, rbBestellung.CheckedChanged
        If sender.checked = True Then
            subLagerSteuerung()
            subNEWIdentNummer()
        End If
    End Sub

    ''' <summary>
    ''' Marks a grid row as faulty by its position ident. It compares cell 2 with the ident as text,
    ''' sets cell 1 to True with an explanatory tooltip, clears cell 0 and raises Fehler, so it
    ''' relies on that column order. Every call counts, so one position can add more than once, and
    ''' btnOK_Click only checks for a value above zero.
    ''' </summary>
    Public Sub subSetTooltip(Ident As Integer, Text As String)
        For Each drVD As DataGridViewRow In dgvBuchungsDetails.Rows
            If drVD.Cells(2).Value = Ident.ToString Then
                drVD.Cells(1).Value = True
                drVD.Cells(1).ToolTipText() = "Der fehlerhafte Satz wurde automatisch in" & ControlChars.NewLine &
                                              "der Spalte AW deaktiviert" & ControlChars.NewLine &
                                              "Sie können direkt neu starten!" & ControlChars.NewLine & ControlChars.NewLine &
                                              "Fehler:" & ControlChars.NewLine & Text
                drVD.Cells(0).Value = False
                Fehler = Fehler + 1
            End If
        Next
    End Sub

End Class
