' Copies one address from tblAdressen onto a second address ident that is fetched when the form
' loads, and on request also copies its customer prices, contacts, alternative addresses and
' notes. The caller sets AdressenIdent (the source) and DirektAufruf before showing the form. Load
' fetches the target ident and restores the window size, Shown proposes a new address number, and
' btnOK_Click validates that number and writes everything. Most new rows are also added to the
' shared dsDatenPool tables so lists show them without a reload. The connection, command and
' adapter fields are shared across the steps of btnOK_Click, and Option Compare Text makes every
' string comparison in this class case-insensitive.
Option Compare Text
Public Class frmAdressenDuplizieren
    ''' <summary>
    ''' Adapter for every SELECT in btnOK_Click; its SelectCommand is cmd, so changing
    ''' cmd.CommandText changes what the next Fill reads.
    ''' </summary>
    Dim da As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' dsOriginalTabellen receives the source rows (tables "Adressen", "KP", "AP", "AA",
    ''' "Notizen"), and dsCopyTabellen receives the target address row that is edited and written
    ''' back.
    ''' </summary>
    Dim dsOriginalTabellen, dsCopyTabellen As DataSet
    Dim cmd As SqlClient.SqlCommand
    Dim con As SqlClient.SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Target ident, fetched once in Form_Load; all copied child rows are attached to this ident.
    ''' </summary>
    Dim NewAdressenIdent As Integer
    ''' <summary>
    ''' Number proposed by the auto-numbering in the Shown handler, kept so btnOK_Click can tell
    ''' whether the user overwrote the proposal.
    ''' </summary>
    Dim NewAdressenNummer As String

    Dim bolStart As Boolean = False

    Dim strAktion As Object = "EDIT"
    Dim bolAktionOK As Boolean = False
    Dim drResult As DialogResult

    ''' <summary>
    ''' Set when reading the window settings failed, so closing the form does not overwrite the size
    ''' that was just reset.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    Private _AdressenIdent As Integer
    ''' <summary>
    ''' Ident of the source address whose row and child rows are copied; it must be set before OK is
    ''' pressed.
    ''' </summary>
    Property AdressenIdent() As Integer

        Get
            Return _AdressenIdent
        End Get
        Set(ByVal ParamValue As Integer)
            _AdressenIdent = ParamValue
        End Set
    End Property

    Private _AdressenNummer As String
    Property AdressenNummer() As String

        Get
            Return _AdressenNummer
        End Get
        Set(ByVal ParamValue As String)
            _AdressenNummer = ParamValue
        End Set
    End Property

    Private _DirektAufruf As Boolean
    ''' <summary>
    ''' Works in both directions: read at load into chbDirektAufruf, and written back from that box
    ''' after a successful copy so the caller can react.
    ''' </summary>
    Property DirektAufruf() As Boolean

        Get
            Return _DirektAufruf
        End Get
        Set(ByVal ParamValue As Boolean)
            _DirektAufruf = ParamValue
        End Set
    End Property

    Private _DirektaufrufAdressenIdent As Integer
    ''' <summary>
    ''' Output for the caller: after DialogResult.Yes it holds the ident of the new address.
    ''' </summary>
    Property DirektaufrufAdressenIdent() As Integer

        Get
            Return _DirektaufrufAdressenIdent
        End Get
        Set(ByVal ParamValue As Integer)
            _DirektaufrufAdressenIdent = ParamValue
        End Set
    End Property

    ''' <summary>
    ''' Fetches the target ident before anything else, so the OK handler can look up the target row
    ''' by that ident.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' btnOK_Click edits an existing tblAdressen row with this ident rather than inserting one,
        ' so the ident returned here must already have a row in that table.
        NewAdressenIdent = fctIdentityNewAdressen()

        chbDirektAufruf.Checked = DirektAufruf

        subLesenSettings()

        ' The address row itself is copied in every case; the header panel and the address box are
        ' only hidden or locked, and btnOK_Click never reads chbAdressen.
        subControlStyle(Me, False, False)

        panKopf.Visible = False
        chbAdressen.Enabled = False

        bolStart = True

    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            ' DialogResult.No lets the caller tell cancelling apart from a successful copy, which
            ' returns Yes.
            DialogResult = Windows.Forms.DialogResult.No

            Close()

        Catch excError As Exception
            Call fctShowMessageError({Me.Name,
                                     "btnAbbrechen_Click",
                                     Err.Number,
                                     Err.Description,
                                     "Probleme beim Abbrechen"},
                                     "Abbrechen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Exclamation,
                                     MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole copy in a fixed order: read source and target address rows, validate the
    ''' number, copy fields, write the address, mirror it into the pool, then handle each checked
    ''' child table. The form closes only at the end, so any failure leaves the form open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' A fresh connection and fresh DataSets on each click mean a second click after a
            ' failed validation starts again from clean tables.
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString

            dsOriginalTabellen = New DataSet
            dsCopyTabellen = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT * FROM tblAdressen WHERE AdressenIdent = @AdressenIdent"
            cmd.Parameters.Add("@AdressenIdent", SqlDbType.Int).Value = AdressenIdent
            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key of tblAdressen into the DataTable; Rows.Find below
            ' depends on that key and fails without it.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' The source row is read by ident and the target row by the same statement with
            ' another parameter value, each into its own DataSet so both can be found under the
            ' table name "Adressen".
            Dim CountAdressenOriginalTabellen As Integer = da.Fill(dsOriginalTabellen, "Adressen")

            cmd.CommandText = "SELECT * FROM tblAdressen WHERE AdressenIdent = @AdressenIdent"
            cmd.Parameters("@AdressenIdent").Value = NewAdressenIdent
            Dim CountAdressenCopyTabellen As Integer = da.Fill(dsCopyTabellen, "Adressen")

            Dim strNewAdressenNummer As String
            ' Under Option Compare Text this check ignores case. If the proposal is "A1000" and
            ' the box holds "a1000", the proposal is used; if the box holds "A1001", the typed
            ' value is used.
            If NewAdressenNummer <> txbAdressennummer.Text Then
                strNewAdressenNummer = txbAdressennummer.Text
            Else
                strNewAdressenNummer = NewAdressenNummer
            End If

            ' fctValidierung returns True when the number is unusable; leaving here still runs the
            ' Finally block, and the form stays open for correction.
            If fctValidierung(strNewAdressenNummer) Then Exit Sub

            ' Both lookups use the primary key loaded by AddWithKey; if the source row is missing,
            ' no field is copied and nothing is written back.
            Dim drOriginalRowAdressen As DataRow = dsOriginalTabellen.Tables("Adressen").Rows.Find(AdressenIdent)
            Dim drCopyRowAdressen As DataRow = dsCopyTabellen.Tables("Adressen").Rows.Find(NewAdressenIdent)
            If drOriginalRowAdressen IsNot Nothing Then
                drCopyRowAdressen.BeginEdit()
                ' Iterates the source table's columns, so any column added to tblAdressen is
                ' copied automatically unless it is listed among the excluded cases below.
                For Each drColumn As Data.DataColumn In dsOriginalTabellen.Tables("Adressen").Columns

                    Dim CurrentColumnName As String = drColumn.ColumnName
                    'ansonsten die Werte übertragen
                    Select Case CurrentColumnName

                        ' The key, the creation and change audit fields, the timestamp and
                        ' SoundexID are left as they are on the target row, so the copy keeps its
                        ' own identity and audit values.
                        Case "AdressenIdent"
                            'Nichts tun
                        Case "DatenAnlageAm"
                            'Nichts tun
                        Case "DatenAnlageVom"
                            'Nichts tun
                        Case "DatenAnpassungAm"
                            'Nichts tun
                        Case "DatenAnpassungVon"
                            'Nichts tun
                        Case "Zeitstempel"
                            'Nichts tun
                        Case "SoundexID"
                            'Nichts tun
                        Case "AdressenNummer"
                            ' The only column that gets a new value instead of the source value;
                            ' with Option Compare Text the Case labels also match column names
                            ' that differ only in case.
                            drCopyRowAdressen(drColumn.ColumnName) = strNewAdressenNummer

                        Case Else
                            ' Copies every other column value as it is, DBNull included.
                            drCopyRowAdressen(drColumn.ColumnName) = drOriginalRowAdressen(drColumn.ColumnName)
                    End Select
                Next
                drCopyRowAdressen.EndEdit()
            End If

            ' The builder derives its UPDATE from the adapter's current SELECT on tblAdressen; the
            ' update must run before cmd is pointed at the child tables further down.
            cb = New SqlClient.SqlCommandBuilder(da)

            ' OverwriteChanges makes the generated UPDATE match on the primary key only, so the
            ' copy row is written even if its other columns changed in the database after the
            ' Fill.
            cb.ConflictOption = ConflictOption.OverwriteChanges

            If dsCopyTabellen.HasChanges Then
                ' Only the edited target row is pending, so this writes exactly that row; if the
                ' source row was not found, HasChanges is False and nothing is sent.
                da.Update(dsCopyTabellen, "Adressen")
            End If

            'Jede Row im DatenPool aktualisieren
            For Each drNewRowAdressen As DataRow In dsCopyTabellen.Tables("Adressen").Rows

                '##########################Eintrag
                Dim FieldAdressStatus As String = Nothing
                ' Sorting on AdressstatusIdent is what makes DataView.Find search that column;
                ' without the sort Find throws.
                Dim ViewCrossAdressStatus As New DataView(dsCrossRefAdressen.Tables("Adressstatus"))
                ViewCrossAdressStatus.Sort = "AdressstatusIdent"
                Dim rowFoundAdressStatus As Integer
                rowFoundAdressStatus = ViewCrossAdressStatus.Find(drNewRowAdressen("AdressstatusIdent"))
                ' Find returns -1 when the status ident is missing from the cross-reference, and
                ' Status then stays Nothing in the pool row.
                If rowFoundAdressStatus <> -1 Then
                    FieldAdressStatus = ViewCrossAdressStatus(rowFoundAdressStatus)("Status")
                End If

                Dim tblAdressen As DataTable = dsDatenPool.Tables("Adressen")
                Dim newrowNewRecord As DataRow = tblAdressen.NewRow
                With newrowNewRecord
                    .Item("AdressenIdent") = drNewRowAdressen("AdressenIdent")
                    .Item("Adressennummer") = drNewRowAdressen("Adressennummer")
                    .Item("DelFlag") = drNewRowAdressen("DelFlag")
                    .Item("Status") = FieldAdressStatus
                    .Item("Adresse") = drNewRowAdressen("Adresse")
                    .Item("Adresse2") = drNewRowAdressen("Adresse2")
                    .Item("Matchcode") = drNewRowAdressen("MatchCode")
                    .Item("Postleitzahl") = fctLookupPostleitzahl(drNewRowAdressen("OrtIdent"))
                    .Item("Ort") = fctLookupOrt(drNewRowAdressen("OrtIdent"))
                    .Item("Strasse") = drNewRowAdressen("Strasse")
                    .Item("Telefon") = drNewRowAdressen("Telefon")
                    .Item("Fax") = drNewRowAdressen("Fax")
                    .Item("SoundexID") = fctSoundexServer(drNewRowAdressen("Adresse"))
                    ' The row is added to the pool table before EndEdit, so it is visible at once
                    ' to anything bound to that table.
                    tblAdressen.Rows.Add(newrowNewRecord)
                    .EndEdit()
                End With

            Next
            ' The lists of customers (customer prices) come from the Zusatz pool.
            subCrossRefZusatz()

            'Kundenpreise
            If chbKP.Checked Then
                ' Reuses cmd and da for the source prices, leaving out rows whose article or
                ' address delete flag is set; 0 and NULL both count as not deleted.
                cmd.CommandText = "SELECT * FROM tblKundenPreise WHERE AdressenIdent = @AdressenIdent AND (DelFlagArtikelIdent = 0 OR DelFlagArtikelIdent IS NULL) AND (DelFlagAdressenIdent = 0 OR DelFlagAdressenIdent IS NULL)"
                cmd.Parameters("@AdressenIdent").Value = AdressenIdent
                ' Filled into a new table "KP" in the same DataSet as the source address, so the
                ' address table read earlier is not affected.
                Dim CountKPOriginalTabellen As Integer = da.Fill(dsOriginalTabellen, "KP")

                '########SQL-Command

                Dim cmdKundenPreise As SqlClient.SqlCommand

                cmdKundenPreise = New SqlClient.SqlCommand
                cmdKundenPreise.Connection = con
                cmdKundenPreise.CommandType = CommandType.StoredProcedure
                ' Each source price is inserted through this stored procedure; the parameters are
                ' declared once and only their values change per row.
                cmdKundenPreise.CommandText = "usp_IdentityNewKundenPreise"

                With cmdKundenPreise.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int)
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int)
                    .Add("@QualID2", SqlDbType.VarChar, 10)
                    .Add("@MengeBis", SqlDbType.Decimal, 9)
                    .Add("@MEIdent", SqlDbType.SmallInt)
                    .Add("@Kundenpreis", SqlDbType.Money)
                    .Add("@GueltigVon", SqlDbType.Date)
                    .Add("@GueltigBis", SqlDbType.Date)
                    .Add("@Sperre", SqlDbType.Bit)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With

                If dsOriginalTabellen.Tables("KP").Rows.Count > 0 Then
                    ' da.Fill opens a closed connection itself and closes it again, so the
                    ' connection is closed at this point. The stored
                    ' procedure calls need an open connection, and it is opened only when there
                    ' are rows to copy.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    For Each drKundenPreise As DataRow In dsOriginalTabellen.Tables("KP").Rows


                        With cmdKundenPreise
                            ' Every copied price is attached to the new address; all other values
                            ' come unchanged from the source row.
                            .Parameters("@AdressenIdent").Value = NewAdressenIdent
                            .Parameters("@ArtikelIdent").Value = drKundenPreise("ArtikelIdent")
                            .Parameters("@ArtikelvariantenIdent").Value = drKundenPreise("ArtikelvariantenIdent")
                            .Parameters("@QualID2").Value = drKundenPreise("QualID2")
                            .Parameters("@MengeBis").Value = drKundenPreise("MengeBis")
                            .Parameters("@MEIdent").Value = drKundenPreise("MEIdent")
                            .Parameters("@Kundenpreis").Value = drKundenPreise("Kundenpreis")
                            .Parameters("@GueltigVon").Value = drKundenPreise("GueltigVon")
                            .Parameters("@GueltigBis").Value = drKundenPreise("GueltigBis")
                            .Parameters("@Sperre").Value = drKundenPreise("Sperre")
                            .Parameters("@Bemerkung").Value = drKundenPreise("Bemerkung")

                            ' The procedure returns the new key through @identity; this loop does
                            ' not read it, while the contact and alternative-address loops use it
                            ' for their pool rows.
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With

                        ' One call per price with no enclosing transaction, so if a call fails,
                        ' the prices already inserted stay, the error message is shown and the
                        ' Finally block closes the connection.
                        cmdKundenPreise.ExecuteNonQuery()

                    Next

                    ' Closing here lets the next section find the connection closed and open it
                    ' again only if it has rows to copy.
                    con.Close()

                End If

            End If

            'Ansprechpartner
            If chbAP.Checked Then
                ' Same pattern for contacts: reload cmd with the source address and skip
                ' soft-deleted rows (DelFlag 0 or NULL counts as active).
                cmd.CommandText = "SELECT * FROM tblAnsprechpartner WHERE AdressenIdent = @AdressenIdent AND (DelFlag = 0 OR DelFlag IS NULL)"
                cmd.Parameters("@AdressenIdent").Value = AdressenIdent
                Dim CountAPOriginalTabellen As Integer = da.Fill(dsOriginalTabellen, "AP")

                '########SQL-Command

                Dim cmdAnsprechpartner As SqlClient.SqlCommand

                cmdAnsprechpartner = New SqlClient.SqlCommand
                cmdAnsprechpartner.Connection = con
                cmdAnsprechpartner.CommandType = CommandType.StoredProcedure
                ' The procedure inserts one contact and returns its new ident in @identity, which
                ' becomes the key of the pool row.
                cmdAnsprechpartner.CommandText = "usp_IdentityNewAnsprechpartner"

                With cmdAnsprechpartner.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@AnredeIdent", SqlDbType.TinyInt)
                    .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt)
                    .Add("@TitelIdent", SqlDbType.TinyInt)
                    .Add("@Nachname", SqlDbType.VarChar, 50)
                    .Add("@Vorname", SqlDbType.VarChar, 50)
                    .Add("@Abteilung", SqlDbType.VarChar, 50)
                    .Add("@DruckenAbteilung", SqlDbType.Bit)
                    .Add("@Position", SqlDbType.VarChar, 50)
                    .Add("@Funktion", SqlDbType.VarChar, 50)
                    .Add("@Telefon", SqlDbType.VarChar, 30)
                    .Add("@Telefon2", SqlDbType.VarChar, 30)
                    .Add("@MobilTelefon", SqlDbType.VarChar, 20)
                    .Add("@FAX", SqlDbType.VarChar, 30)
                    .Add("@eMailAdresse", SqlDbType.VarChar, 50)
                    .Add("@BriefanredeIdent", SqlDbType.TinyInt)
                    .Add("@BriefgrussIdent", SqlDbType.TinyInt)
                    .Add("@Geburtstag", SqlDbType.Date)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With

                If dsOriginalTabellen.Tables("AP").Rows.Count > 0 Then

                    ' Opened only when there are contacts to insert; the Fill above already closed
                    ' the connection again.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If

                    For Each drAnsprechpartner As DataRow In dsOriginalTabellen.Tables("AP").Rows

                        With cmdAnsprechpartner
                            ' The contact is attached to the new address; LieferantenIdent and all
                            ' personal fields are taken unchanged from the source contact.
                            .Parameters("@AdressenIdent").Value = NewAdressenIdent
                            .Parameters("@LieferantenIdent").Value = drAnsprechpartner("LieferantenIdent")
                            .Parameters("@AnredeIdent").Value = drAnsprechpartner("AnredeIdent")
                            .Parameters("@BerufsbezeichnungsIdent").Value = drAnsprechpartner("BerufsbezeichnungsIdent")
                            .Parameters("@TitelIdent").Value = drAnsprechpartner("TitelIdent")
                            .Parameters("@Nachname").Value = drAnsprechpartner("Nachname")
                            .Parameters("@Vorname").Value = drAnsprechpartner("Vorname")
                            .Parameters("@Abteilung").Value = drAnsprechpartner("Abteilung")
                            .Parameters("@DruckenAbteilung").Value = drAnsprechpartner("DruckenAbteilung")
                            .Parameters("@Position").Value = drAnsprechpartner("Position")
                            .Parameters("@Funktion").Value = drAnsprechpartner("Funktion")
                            .Parameters("@Telefon").Value = drAnsprechpartner("Telefon")
                            .Parameters("@Telefon2").Value = drAnsprechpartner("Telefon2")
                            .Parameters("@MobilTelefon").Value = drAnsprechpartner("MobilTelefon")
                            .Parameters("@FAX").Value = drAnsprechpartner("FAX")
                            .Parameters("@eMailAdresse").Value = drAnsprechpartner("eMailAdresse")
                            .Parameters("@BriefanredeIdent").Value = drAnsprechpartner("BriefanredeIdent")
                            .Parameters("@BriefgrussIdent").Value = drAnsprechpartner("BriefgrussIdent")
                            .Parameters("@Geburtstag").Value = drAnsprechpartner("Geburtstag")
                            .Parameters("@Bemerkung").Value = drAnsprechpartner("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With

                        ' ExecuteNonQuery must finish before the output parameter is read at the
                        ' AnsprechpartnerIdent assignment below.
                        cmdAnsprechpartner.ExecuteNonQuery()

                        'Jede Row im DatenPool anfügen
                        Dim NewDataViewNewRecord As DataView
                        Dim newDataRowViewNewRecord As DataRowView

                        ' A DataView over the pool table is used only to get AddNew; the new row
                        ' becomes part of the underlying table only when EndEdit is called.
                        NewDataViewNewRecord = New DataView(dsDatenPool.Tables("Ansprechpartner"))

                        newDataRowViewNewRecord = NewDataViewNewRecord.AddNew

                        newDataRowViewNewRecord.Item("AnsprechpartnerIdent") = cmdAnsprechpartner.Parameters("@identity").Value
                        newDataRowViewNewRecord.Item("AdressenIdent") = NewAdressenIdent
                        ' In the cache the contact belongs to the address group: LieferantenIdent
                        ' 0 and Gruppe "Kunde".
                        newDataRowViewNewRecord.Item("LieferantenIdent") = 0
                        ' The pool row shows the address number found for the new ident, which is
                        ' the number written to the database above.
                        newDataRowViewNewRecord.Item("Nummer") = fctSearchAdressenIdent(NewAdressenIdent)
                        newDataRowViewNewRecord.Item("Gruppe") = "Kunde"

                        newDataRowViewNewRecord.Item("Nachname") = drAnsprechpartner("Nachname")
                        newDataRowViewNewRecord.Item("Vorname") = drAnsprechpartner("Vorname")
                        newDataRowViewNewRecord.Item("Telefon") = drAnsprechpartner("Telefon")
                        newDataRowViewNewRecord.Item("Mobiltelefon") = drAnsprechpartner("MobilTelefon")
                        newDataRowViewNewRecord.Item("FAX") = drAnsprechpartner("Fax")
                        newDataRowViewNewRecord.Item("eMailAdresse") = drAnsprechpartner("eMailAdresse")
                        ' A NULL birthday leaves the pool field untouched, because parsing DBNull
                        ' would throw.
                        If Not IsDBNull(drAnsprechpartner("Geburtstag")) Then
                            Dim dteGeburtstag As DateTime = Date.Parse(drAnsprechpartner("Geburtstag"))

                            ' The pool stores the birthday as text in year.month.day form with
                            ' two-digit month and day, so a birthday in March is stored with month
                            ' "03".
                            newDataRowViewNewRecord.Item("Geburtstag") = dteGeburtstag.ToString("yyyy.MM.dd")

                        End If
                        ' Commits the pending DataRowView into the pool table; without it the
                        ' added row would be discarded.
                        newDataRowViewNewRecord.EndEdit()

                    Next

                    con.Close()

                    '########SQL-Command

                End If

            End If

            'AlternativAdressen
            If chbAA.Checked Then
                ' Same pattern for alternative addresses: source rows of the address, without
                ' soft-deleted entries.
                cmd.CommandText = "SELECT * FROM tblAlternativAdressen WHERE AdressenIdent = @AdressenIdent AND (DelFlag = 0 OR DelFlag IS NULL)"
                cmd.Parameters("@AdressenIdent").Value = AdressenIdent
                Dim CountAAOriginalTabellen As Integer = da.Fill(dsOriginalTabellen, "AA")

                '########SQL-Command

                Dim cmdAA As SqlClient.SqlCommand

                cmdAA = New SqlClient.SqlCommand
                cmdAA.Connection = con
                cmdAA.CommandType = CommandType.StoredProcedure
                ' The procedure inserts one alternative address and returns its new key in
                ' @identity for the pool row.
                cmdAA.CommandText = "usp_IdentityNewAlternativAdressen"

                With cmdAA.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@LfdNummer", SqlDbType.SmallInt)
                    .Add("@AdressartIdent", SqlDbType.TinyInt)
                    .Add("@AdressTyp", SqlDbType.Bit)
                    .Add("@AnredeIdent", SqlDbType.TinyInt)
                    .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt)
                    .Add("@TitelIdent", SqlDbType.TinyInt)
                    .Add("@Adresse", SqlDbType.VarChar, 50)
                    .Add("@Adresse2", SqlDbType.VarChar, 50)
                    .Add("@Adressenzusatz", SqlDbType.VarChar, 50)
                    .Add("@Strasse", SqlDbType.VarChar, 50)
                    .Add("@OrtIdent", SqlDbType.Int)
                    .Add("@PFOrtIdent", SqlDbType.Int)
                    .Add("@Postfach", SqlDbType.VarChar, 10)
                    .Add("@PFPrivileg", SqlDbType.Bit)
                    .Add("@BriefanredeIdent", SqlDbType.TinyInt)
                    .Add("@BriefgrussIdent", SqlDbType.TinyInt)
                    .Add("@ProjektleiterIdent", SqlDbType.Int)
                    .Add("@ProjektNr", SqlDbType.VarChar, 20)
                    .Add("@ProjektBeschreibung", SqlDbType.Text)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With

                If dsOriginalTabellen.Tables("AA").Rows.Count > 0 Then

                    ' As in the other sections, the connection is opened only when there is at
                    ' least one row to insert.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If

                    For Each drAlternativAdressen As DataRow In dsOriginalTabellen.Tables("AA").Rows

                        With cmdAA
                            ' The copy belongs to the new address; all other values, LfdNummer
                            ' included, are taken from the source row.
                            .Parameters("@AdressenIdent").Value = NewAdressenIdent
                            .Parameters("@LieferantenIdent").Value = drAlternativAdressen("LieferantenIdent")
                            .Parameters("@LfdNummer").Value = drAlternativAdressen("LfdNummer")
                            .Parameters("@AdressartIdent").Value = drAlternativAdressen("AdressartIdent")
                            .Parameters("@AdressTyp").Value = drAlternativAdressen("AdressTyp")
                            .Parameters("@AnredeIdent").Value = drAlternativAdressen("AnredeIdent")
                            .Parameters("@BerufsbezeichnungsIdent").Value = drAlternativAdressen("BerufsbezeichnungsIdent")
                            .Parameters("@TitelIdent").Value = drAlternativAdressen("TitelIdent")
                            .Parameters("@Adresse").Value = drAlternativAdressen("Adresse")
                            .Parameters("@Adresse2").Value = drAlternativAdressen("Adresse2")
                            .Parameters("@Adressenzusatz").Value = drAlternativAdressen("Adressenzusatz")
                            .Parameters("@Strasse").Value = drAlternativAdressen("Strasse")
                            .Parameters("@OrtIdent").Value = drAlternativAdressen("OrtIdent")
                            .Parameters("@PFOrtIdent").Value = drAlternativAdressen("PFOrtIdent")
                            .Parameters("@Postfach").Value = drAlternativAdressen("Postfach")
                            .Parameters("@PFPrivileg").Value = drAlternativAdressen("PFPrivileg")
                            .Parameters("@BriefanredeIdent").Value = drAlternativAdressen("BriefanredeIdent")
                            .Parameters("@BriefgrussIdent").Value = drAlternativAdressen("BriefgrussIdent")
                            .Parameters("@ProjektleiterIdent").Value = drAlternativAdressen("ProjektleiterIdent")
                            .Parameters("@ProjektNr").Value = drAlternativAdressen("ProjektNr")
                            .Parameters("@ProjektBeschreibung").Value = drAlternativAdressen("ProjektBeschreibung")
                            .Parameters("@Bemerkung").Value = drAlternativAdressen("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With

                        ' Runs before the pool row is built because AlternativAdressenIdent is
                        ' read from the output parameter.
                        cmdAA.ExecuteNonQuery()

                        'Jede Row im DatenPool anfügen
                        Dim NewDataViewNewRecord As DataView
                        Dim newDataRowViewNewRecord As DataRowView

                        NewDataViewNewRecord = New DataView(dsDatenPool.Tables("AlternativAdressen"))

                        newDataRowViewNewRecord = NewDataViewNewRecord.AddNew

                        ' The pool row uses the database ident returned by the procedure, so pool
                        ' and database share the same key.
                        newDataRowViewNewRecord.Item("AlternativAdressenIdent") = cmdAA.Parameters("@identity").Value
                        newDataRowViewNewRecord.Item("AdressenIdent") = NewAdressenIdent
                        ' As for contacts, the cache files the entry under the address group with
                        ' LieferantenIdent 0 and Gruppe "Kunde", whatever the source row held.
                        newDataRowViewNewRecord.Item("LieferantenIdent") = 0
                        newDataRowViewNewRecord.Item("Nummer") = fctSearchAdressenIdent(NewAdressenIdent)
                        newDataRowViewNewRecord.Item("Gruppe") = "Kunde"

                        newDataRowViewNewRecord.Item("LfdNummer") = drAlternativAdressen("LfdNummer")
                        newDataRowViewNewRecord.Item("Adresse") = drAlternativAdressen("Adresse")
                        newDataRowViewNewRecord.Item("Adresse2") = drAlternativAdressen("Adresse2")
                        newDataRowViewNewRecord.Item("Strasse") = drAlternativAdressen("Strasse")
                        ' Postleitzahl and Ort are resolved from OrtIdent for display, the same
                        ' lookups used for the main address pool row.
                        newDataRowViewNewRecord.Item("Postleitzahl") = fctLookupPostleitzahl(drAlternativAdressen("OrtIdent"))
                        newDataRowViewNewRecord.Item("Ort") = fctLookupOrt(drAlternativAdressen("OrtIdent"))
                        newDataRowViewNewRecord.Item("AdressartIdent") = drAlternativAdressen("AdressartIdent")
                        ' The display name of the address type is looked up from its ident so the
                        ' pool row can be shown without a join.
                        newDataRowViewNewRecord.Item("Adressart") = fctLookupAdressart(drAlternativAdressen("AdressartIdent"))
                        newDataRowViewNewRecord.Item("ProjektNr") = drAlternativAdressen("ProjektNr")

                        newDataRowViewNewRecord.EndEdit()

                    Next

                    ' Closed after the last insert so the notes section starts from a closed
                    ' connection.
                    con.Close()

                    '########SQL-Command

                End If

            End If

            ' Copies the notes of the address, leaving out notes whose address delete flag is set.
            If chbNotizen.Checked Then

                '################### Notizen
                cmd.CommandText = "SELECT * FROM tblNotizen WHERE AdressenIdent = @AdressenIdent AND (DelFlagAdressenIdent = 0 OR DelFlagAdressenIdent IS NULL)"
                cmd.Parameters("@AdressenIdent").Value = AdressenIdent
                Dim CountNotizenOriginalTabellen As Integer = da.Fill(dsOriginalTabellen, "Notizen")

                '########SQL-Command

                Dim cmdNotizen As SqlClient.SqlCommand

                cmdNotizen = New SqlClient.SqlCommand
                cmdNotizen.Connection = con
                cmdNotizen.CommandType = CommandType.StoredProcedure
                ' The procedure inserts one note and returns its new key in @identity, read below
                ' for the pool row.
                cmdNotizen.CommandText = "usp_IdentityNewNotizen"

                With cmdNotizen.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int)
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@Kurznotiz", SqlDbType.VarChar, 100)
                    .Add("@Notiz", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With

                If dsOriginalTabellen.Tables("Notizen").Rows.Count > 0 Then
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    For Each drNotizen As DataRow In dsOriginalTabellen.Tables("Notizen").Rows


                        With cmdNotizen
                            ' The note is attached to the new address but keeps its article and
                            ' supplier links from the source.
                            .Parameters("@AdressenIdent").Value = NewAdressenIdent
                            .Parameters("@ArtikelIdent").Value = drNotizen("ArtikelIdent")
                            .Parameters("@LieferantenIdent").Value = drNotizen("LieferantenIdent")
                            .Parameters("@Kurznotiz").Value = drNotizen("Kurznotiz")
                            .Parameters("@Notiz").Value = drNotizen("Notiz")

                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With

                        ' The NotizenIdent assignment below depends on this call having filled
                        ' @identity.
                        cmdNotizen.ExecuteNonQuery()

                        'Jede Row im DatenPool anfügen
                        Dim newDataViewNewRecord As DataView
                        Dim newDataRowViewNewRecord As DataRowView

                        newDataViewNewRecord = New DataView(dsDatenPool.Tables("Notizen"))

                        newDataRowViewNewRecord = newDataViewNewRecord.AddNew

                        newDataRowViewNewRecord.Item("NotizenIdent") = cmdNotizen.Parameters("@identity").Value
                        ' An article link that is NULL or 0 is stored in the pool as 0 with an
                        ' empty article number; otherwise the number is looked up from the ident.
                        If IsDBNull(drNotizen("ArtikelIdent")) OrElse drNotizen("ArtikelIdent") = 0 Then
                            newDataRowViewNewRecord.Item("ArtikelIdent") = 0
                            newDataRowViewNewRecord.Item("ArtikelNummer") = ""
                        Else
                            newDataRowViewNewRecord.Item("ArtikelIdent") = drNotizen("ArtikelIdent")
                            newDataRowViewNewRecord.Item("ArtikelNummer") = fctSearchArtikelIdent(CInt(drNotizen("ArtikelIdent")))
                        End If
                        ' NewAdressenIdent is an Integer, so only the zero test can select the
                        ' first branch; any non-zero ident gets its address number looked up.
                        If IsDBNull(NewAdressenIdent) OrElse NewAdressenIdent = 0 Then
                            newDataRowViewNewRecord.Item("AdressenIdent") = 0
                            newDataRowViewNewRecord.Item("AdressenNummer") = ""
                        Else
                            newDataRowViewNewRecord.Item("AdressenIdent") = NewAdressenIdent
                            newDataRowViewNewRecord.Item("AdressenNummer") = fctSearchAdressenIdent(NewAdressenIdent)
                        End If
                        ' Same rule as for articles: a missing or zero supplier link becomes 0
                        ' with an empty supplier number in the pool.
                        If IsDBNull(drNotizen("LieferantenIdent")) OrElse drNotizen("LieferantenIdent") = 0 Then
                            newDataRowViewNewRecord.Item("LieferantenIdent") = 0
                            newDataRowViewNewRecord.Item("LieferantenNummer") = ""
                        Else
                            newDataRowViewNewRecord.Item("LieferantenIdent") = drNotizen("LieferantenIdent")
                            newDataRowViewNewRecord.Item("LieferantenNummer") = fctSearchLieferantenIdent(drNotizen("LieferantenIdent"))
                        End If
                        newDataRowViewNewRecord.Item("Kurznotiz") = drNotizen("Kurznotiz")
                        ' The pool's creation date is the local time of the copy, formatted as
                        ' year.month.day text like the birthday field of contacts.
                        newDataRowViewNewRecord.Item("DatenAnlageAm") = DateTime.Now.ToString("yyyy.MM.dd")
                        newDataRowViewNewRecord.EndEdit()


                    Next

                    '########SQL-Command
                    con.Close()
                End If
                '################### ENDE Notizen
            End If

            ' The caller reads these two properties after the form closes to decide whether, and
            ' with which ident, to open the new address directly.
            DirektAufruf = chbDirektAufruf.Checked
            DirektaufrufAdressenIdent = NewAdressenIdent

            ' Yes signals a completed copy; only this path sets it, while cancelling sets No.
            DialogResult = Windows.Forms.DialogResult.Yes

            Close()

        Catch excError As Exception
            Call fctShowMessageError({Me.Name,
                                     "btnOK_Click",
                                     Err.Number,
                                     Err.Description,
                                     "Fehler beim Datenbankzugriff"},
                                     "Datenbankzugriff",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Hand,
                                     MessageBoxDefaultButton.Button1)
        Finally
            ' Runs after success, after an error and after the early exit on failed validation, so
            ' the connection is closed in each of these cases.
            If con IsNot Nothing Then
                con.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the number must not be used (empty, already taken, or the check itself
    ''' failed) and False when saving may go on. The parameter name hides the AdressenNummer
    ''' property inside this function.
    ''' </summary>
    Function fctValidierung(AdressenNummer As String) As Boolean
        Try
#Region "Allgemein"
            ' Trimming first means a number of blanks only also counts as empty; focus goes back
            ' to the box so the user can correct it.
            If AdressenNummer.Trim.Length = 0 Then
                MessageBox.Show("Die neue Adressennummer ist leer!" & vbNewLine & vbNewLine &
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Adressennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbAdressennummer.Focus()
                Return True
            Else
                ' Any result above 0 from the lookup counts as an existing address with this
                ' number, which blocks the copy.
                If fctSearchAdressenNummer(AdressenNummer) > 0 Then
                    MessageBox.Show("Die Adressennummer ist schon vorhanden!" & vbNewLine & vbNewLine &
                                    "Bitte den Eintrag überprüfen!", "Kontrolle Adressennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbAdressennummer.Focus()
                    Return True
                End If
            End If

            Return False
#End Region

        Catch excError As Exception
            Call fctShowMessageError({Me.Name,
                                     "fctValidierung",
                                     Err.Number,
                                     Err.Description,
                                     "Fehler bei der Validierung"},
                                     "Validierung",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Asterisk,
                                     MessageBoxDefaultButton.Button1)
            ' An exception during validation also blocks saving, because the caller leaves
            ' btnOK_Click whenever True is returned.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Restores size and location only when a stored size exists; a size of 0 by 0 counts as empty,
    ''' so the form keeps its designer size.
    ''' </summary>
    Sub subLesenSettings()
        Try
            Dim frmSize As Size = fctReadSize("frmAdressenDuplizieren_Size", "A"c, Nothing)
            If Not frmSize.IsEmpty Then
                ' Size and location are applied as a pair, so a stored location is ignored when no
                ' size was stored.
                Me.Size = fctReadSize("frmAdressenDuplizieren_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAdressenDuplizieren_Location", "A"c, Nothing)
            End If
        Catch excError As Exception
            Call fctShowMessageError({Me.Name,
                                     "subLesenSettings",
                                     Err.Number,
                                     Err.Description,
                                     "Fehler beim Lesen der Einstellungen"},
                                     "Lesen Einstellungen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Hand,
                                     MessageBoxDefaultButton.Button1)
            'Falls Fehler, Settings zurücksetzen
            subWriteSize("frmAdressenDuplizieren_Size", New Size(0, 0), "A"c, Nothing)
            ' Writing a 0 by 0 size makes the next load skip the settings, and this flag stops the
            ' closing handler from writing the current size over that reset.
            bolSizeReset = True
        End Try
    End Sub
    ''' <summary>
    ''' Stores the current size and location for the next load, except after a failed read in this
    ''' session.
    ''' </summary>
    Sub subSchreibenSettings()

        Try
            'Falls Fehler, Settings zurücksetzen
            If bolSizeReset Then Exit Sub

            subWriteSize("frmAdressenDuplizieren_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAdressenDuplizieren_Location", Me.Location, "A"c, Nothing)
        Catch excError As Exception

            Call fctShowMessageError({Me.Name,
                                     "subSchreibenSettings",
                                     Err.Number,
                                     Err.Description,
                                     "Fehler beim Schreiben der Einstellungen"},
                                     "Schreiben Einstellungen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Hand,
                                     MessageBoxDefaultButton.Button1)

        End Try

    End Sub
    Private Sub frmAdressenDuplizieren_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Saving the window settings is the only work done on closing; it runs on OK, on
            ' Cancel and when the window is closed directly.
            subSchreibenSettings()

        Catch excError As Exception

            Call fctShowMessageError({Me.Name,
                                     "Form_Closing",
                                     Err.Number,
                                     Err.Description,
                                     "Probleme beim Schließen der Form"},
                                     "Form Schließen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Exclamation,
                                     MessageBoxDefaultButton.Button1)

        End Try
    End Sub
    ''' <summary>
    ''' Acts only when the box is checked, then ticks all four child-table boxes; unchecking it
    ''' leaves the four boxes as they are.
    ''' </summary>
    Private Sub chbAlleAktivieren_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlleAktivieren.CheckedChanged

        If chbAlleAktivieren.Checked = True Then
            chbAP.Checked = True
            chbAA.Checked = True
            chbKP.Checked = True
            chbNotizen.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs after Form_Load, so the number proposal is made once the form is visible.
    ''' </summary>
    Private Sub frmAdressenDuplizieren_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            ' When auto-numbering is switched on, the next address number is requested; when it is
            ' off, the box starts empty and the user must type a number.
            If subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing) Then

                txbAdressennummer.Text = ""
                Dim strArrayAdressenNummer() As String = fctNeueAutoNummerArray("Adresse")
                ' A non-empty first element marks a format error, and elements 2 to 5 are passed
                ' on for the error message; the box then stays empty and NewAdressenNummer keeps
                ' its earlier value.
                If strArrayAdressenNummer(0) <> "" Then
                    subFehlerFalschesFormat(strArrayAdressenNummer(0), strArrayAdressenNummer(2), strArrayAdressenNummer(3), strArrayAdressenNummer(4), strArrayAdressenNummer(5))
                Else
                    ' The generated number is shown and also kept in NewAdressenNummer, so
                    ' btnOK_Click can tell whether the user changed it.
                    txbAdressennummer.Text = strArrayAdressenNummer(1)
                    NewAdressenNummer = strArrayAdressenNummer(1)
                End If
            Else
                txbAdressennummer.Text = ""
                NewAdressenNummer = ""
            End If

        Catch excError As Exception
            Call fctShowMessageError({Me.Name,
                                     "Shown",
                                     Err.Number,
                                     Err.Description,
                                     "Fehler beim Ermitteln der Adressennummer !!"},
                                     "Adressennummer ermitteln",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Hand,
                                     MessageBoxDefaultButton.Button1)
        End Try

    End Sub
End Class
