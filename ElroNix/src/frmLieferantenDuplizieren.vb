' Copies one supplier record into a second supplier row, whose identity is reserved when the form
' loads. It can also copy the supplier's contact persons, alternative addresses and notes, and it
' adds every new record to the shared in-memory pool tables. The caller sets LieferantenIdent and
' DirektAufruf before showing the dialog. The Shown handler then either generates the new supplier
' number or leaves it for the user to type, and btnOK_Click validates that number, copies the
' columns, writes the row back and runs one insert procedure per child row. A single connection,
' command and adapter serve all these queries, and only the command text and the @LieferantenIdent
' value change between them. The dialog closes with Yes and hands back DirektAufruf and the new
' identity, or closes with No when cancelled, and it restores and saves its window size and
' position.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Dialog whose state moves from Form_Load, which reserves the identity, through the Shown handler,
''' which sets the number, to btnOK_Click, which does the copy, using the fields below.
''' </summary>
Public Class frmLieferantenDuplizieren
    ''' <summary>
    ''' Adapter behind every Fill in btnOK_Click. Its select command is cmd, so whatever text cmd
    ''' holds at the time of a Fill decides which table is read.
    ''' </summary>
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' dsOriginalTabellen collects the source rows in the tables Lieferanten, AP, AA and Notizen.
    ''' dsCopyTabellen holds only the reserved supplier row, which is edited and written back.
    ''' </summary>
    Dim dsOriginalTabellen, dsCopyTabellen As DataSet
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Created anew on each OK click and closed in the Finally block. Fill opens and closes it on
    ''' its own, while the stored-procedure loops open it explicitly.
    ''' </summary>
    Dim con As SqlConnection
    Dim bs As BindingSource
    ''' <summary>
    ''' Generates the UPDATE statement for dsCopyTabellen from the adapter's select command.
    ''' </summary>
    Dim cb As SqlCommandBuilder
    ''' <summary>
    ''' Identity of the new supplier, fetched once in Form_Load. It is the key of the copied row and
    ''' the parent key given to every copied contact, alternative address and note.
    ''' </summary>
    Dim NewLieferantenIdent As Integer
    ''' <summary>
    ''' Number produced by automatic numbering in the Shown handler, or an empty string when numbers
    ''' are entered by hand. btnOK_Click compares it with the text box.
    ''' </summary>
    Dim NewLieferantenNummer As String
    Dim bolStart As Boolean = False
    Dim strAktion As Object = "EDIT"
    Dim bolAktionOK As Boolean = False
    Dim drResult As DialogResult
    ''' <summary>
    ''' Set after a failed settings read. It stops subSchreibenSettings from writing the current
    ''' size over the reset value when the form closes.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' Identity of the supplier being copied. It must be set before OK is pressed, because each
    ''' source select in btnOK_Click filters on it.
    ''' </summary>
    Property LieferantenIdent() As Integer
        Get
            Return _LieferantenIdent
        End Get
        Set(value As Integer)
            _LieferantenIdent = value
        End Set
    End Property
    Dim _LieferantenIdent As Integer
    Property LieferantenNummer() As String
        Get
            Return _LieferantenNummer
        End Get
        Set(value As String)
            _LieferantenNummer = value
        End Set
    End Property
    Dim _LieferantenNummer As String

    ''' <summary>
    ''' As input, it gives the initial state of chbDirektAufruf, read in Form_Load. As output, it
    ''' holds the checkbox state at a successful OK, and the caller reads it together with
    ''' DirektaufrufLieferantenIdent after a Yes result.
    ''' </summary>
    Property DirektAufruf() As Boolean
        Get
            Return _DirektAufruf
        End Get
        Set(value As Boolean)
            _DirektAufruf = value
        End Set
    End Property
    Dim _DirektAufruf As Boolean

    ''' <summary>
    ''' Assigned only after a successful copy, to the new supplier identity. It is left unchanged
    ''' when the dialog is cancelled or an error is reported.
    ''' </summary>
    Property DirektaufrufLieferantenIdent() As Integer
        Get
            Return _DirektaufrufLieferantenIdent
        End Get
        Set(value As Integer)
            _DirektaufrufLieferantenIdent = value
        End Set
    End Property
    Dim _DirektaufrufLieferantenIdent As Integer

    ''' <summary>
    ''' The identity is reserved here, before the user can press OK, so that btnOK_Click finds a row
    ''' with that identity to fill. The checkbox mirrors the property the caller set.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' btnOK_Click reads this identity back with a select and only updates that row, so the
        ' helper must already have created it in tblLieferanten.
        NewLieferantenIdent = fctIdentityNewLieferant()
        chbDirektAufruf.Checked = DirektAufruf

        ' Restores the saved size and location before control styling is applied.
        Call subLesenSettings()

        ''Aufruf der Sub zum Steuern der Focus-Farben der Controls
        Call modStyleAndEvents.subControlStyle(Me, False, False)

        ' The supplier row itself is always copied, so its checkbox is locked. Only the three
        ' child sections can be switched on or off.
        panKopf.Visible = False
        chbLieferanten.Enabled = False

        bolStart = True

    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            ' No tells the caller nothing was copied, and DirektAufruf and
            ' DirektaufrufLieferantenIdent keep their previous values.
            Me.DialogResult = Windows.Forms.DialogResult.No

            Me.Close()
        Catch ex As Exception
            Dim MessageBoxHeader As String() = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen"}
            fctShowMessageError(MessageBoxHeader, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: load the original row and the reserved row, validate the number,
    ''' copy the columns, update the database, add the pool row, then copy each checked child
    ''' section. Only then are the output properties set and the dialog closed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim intDA As Integer
        Dim drLieferant, drCopyLieferant As DataRow
        Dim intLieferantenIdent As Integer
        Dim strLieferantenNummer As String
        Try
            ''DB-Verbindung initialisieren
            con = New SqlConnection
            con.ConnectionString = strConnectionString
            ''DataSet initialisieren
            dsOriginalTabellen = New DataSet
            dsCopyTabellen = New DataSet
            ''definieren des SQL-Commandoes 
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            ' The parameter is added once and reused by every later select on cmd, with only its
            ' Value changed. Each query text therefore has to name it @LieferantenIdent.
            cmd.Parameters.AddWithValue("@LieferantenIdent", LieferantenIdent)
            ''definieren und ausführen der select-Anweisung
            cmd.CommandText = "SELECT * FROM tblLieferanten WHERE LieferantenIdent = @LieferantenIdent"
            da = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key. Rows.Find below relies on that key, and so do the
            ' WHERE clauses the command builder generates.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ''Tabelle via Data Adapter füllen
            intDA = da.Fill(dsOriginalTabellen, "Lieferanten")

            ''definieren und ausführen der select-Anweisung
            cmd.Parameters("@LieferantenIdent").Value = NewLieferantenIdent
            ' The text is the same as before. Only the parameter value now points at the reserved
            ' identity, so dsCopyTabellen receives the reserved row.
            cmd.CommandText = "SELECT * FROM tblLieferanten WHERE LieferantenIdent = @LieferantenIdent"
            ''Tabelle via Data Adapter füllen
            intDA = da.Fill(dsCopyTabellen, "Lieferanten")
            ''soll eine neue Nummer übernommen werden
            If NewLieferantenNummer = txbLieferantennummer.Text Then strLieferantenNummer = NewLieferantenNummer Else strLieferantenNummer = txbLieferantennummer.Text

            ''überprüfen ob eine neue Nummer benötigt wird
            If fctValidierung(strLieferantenNummer) = True Then
                ' fctValidierung returns True when the number is blank or already in use. Nothing
                ' has been written yet at that point, and the dialog stays open for correction.
                ' Because of Option Compare Text, the number comparison above ignores case: typing
                ' the generated number in a different case keeps the generated spelling, and any
                ' other text is taken as typed.
                Exit Sub
            End If

            ''originale Datarow gegen DB holen
            drLieferant = dsOriginalTabellen.Tables("Lieferanten").Rows.Find(LieferantenIdent)
            ' Find works because the key was loaded through AddWithKey. It returns the row whose
            ' key equals the reserved identity.
            drCopyLieferant = dsCopyTabellen.Tables("Lieferanten").Rows.Find(NewLieferantenIdent)

            ''prüfen ob Lieferanten vorhanden sind
            If drLieferant IsNot Nothing Then
                ' BeginEdit and EndEdit group all assignments into one change. The row becomes
                ' Modified, so HasChanges is True and Update sends an UPDATE, never an INSERT.
                drCopyLieferant.BeginEdit()
                ''Lieferant kopieren
                For Each col As DataColumn In dsOriginalTabellen.Tables("Lieferanten").Columns
                    ' Case branches without statements leave their column untouched, because
                    ' Select Case in VB never falls through. The identity, creation and change
                    ' stamps, Zeitstempel and SoundexID keep the reserved row's values,
                    ' LieferantenNummer gets the new number, and every other column is copied
                    ' value by value. Both tables come from the same select, so the column names
                    ' match.
                    Select Case col.ColumnName
                        Case "LieferantenIdent"
                        Case "DatenAnlageAm"
                        Case "DatenAnlageVom"
                        Case "DatenAnpassungAm"
                        Case "DatenAnpassungVon"
                        Case "Zeitstempel"
                        Case "SoundexID"
                        Case "LieferantenNummer"
                            drCopyLieferant(col.ColumnName) = strLieferantenNummer
                        Case Else
                            drCopyLieferant(col.ColumnName) = drLieferant(col.ColumnName) ''jede Spalte einzelnt kopieren
                    End Select
                Next
                drCopyLieferant.EndEdit()
            End If
            ''update der Datenbank
            cb = New SqlCommandBuilder(da)
            ' OverwriteChanges makes the generated WHERE clause compare only the key. The update
            ' therefore succeeds even if the reserved row changed after it was read.
            cb.ConflictOption = ConflictOption.OverwriteChanges
            ''prüfen ob Änderungen vorliegen
            If dsCopyTabellen.HasChanges() Then
                da.Update(dsCopyTabellen, "Lieferanten")
            End If

            ''Daten in dsDatenPool eintragen
            For Each zeile As DataRow In dsCopyTabellen.Tables("Lieferanten").Rows
                Dim Adressstatus As String = Nothing
                Dim drAdressTable As DataView
                ''Lookup Adressstatus
                drAdressTable = New DataView(dsCrossRefAdressen.Tables("Adressstatus"))
                drAdressTable.Sort = "AdressstatusIdent"
                Dim foundrowsAdresse As Integer = drAdressTable.Find(zeile("AdressstatusIdent"))
                If foundrowsAdresse <> -1 Then
                    Adressstatus = drAdressTable(foundrowsAdresse)("Status")
                End If

                ''Daten für den Datenpool erzeugen.
                Dim PoolTable As DataTable = dsDatenPool.Tables("Lieferanten")
                Dim drPool = PoolTable.NewRow
                With drPool
                    .Item("LieferantenIdent") = zeile("LieferantenIdent")
                    .Item("Lieferantennummer") = zeile("Lieferantennummer")
                    .Item("Status") = Adressstatus
                    .Item("DelFlag") = zeile("DelFlag")
                    .Item("Adresse") = zeile("Adresse")
                    .Item("Adresse2") = zeile("Adresse2")
                    .Item("Matchcode") = zeile("MatchCode")
                    ' The postal code and place are resolved from OrtIdent by the lookup helpers,
                    ' not copied from the supplier row. SoundexID is recomputed from Adresse on
                    ' the server.
                    .Item("Postleitzahl") = fctLookupPostleitzahl(zeile("OrtIdent"))
                    .Item("Ort") = fctLookupOrt(zeile("OrtIdent"))
                    .Item("Strasse") = zeile("Strasse")
                    .Item("Telefon") = zeile("Telefon")
                    .Item("Fax") = zeile("Fax")
                    .Item("SoundexID") = fctSoundexServer(zeile("Adresse"))
                    PoolTable.Rows.Add(drPool)
                    .EndEdit()
                End With

            Next

            '######################################################'
            ''Ansprechpartner aus orig nach cpy kopieren und bei übernahme in Datenpool aufnehmen
            If chbAP.Checked = True Then
                ''definieren und ausführen der select-Anweisung
                cmd.Parameters("@LieferantenIdent").Value = LieferantenIdent
                ' Selects only the contacts of the source supplier whose supplier delete flag is 0
                ' or NULL. The same adapter fills them into a new table AP of dsOriginalTabellen.
                cmd.CommandText = "SELECT * FROM tblAnsprechpartner WHERE LieferantenIdent = @LieferantenIdent AND (DelFlagLieferantenIdent = 0 OR DelFlagLieferantenIdent IS NULL)"
                intDA = da.Fill(dsOriginalTabellen, "AP")

                ' The command is built once per section, and only the parameter values are
                ' replaced for each source row.
                Dim CopyAPCmd As SqlCommand = New SqlCommand
                With CopyAPCmd
                    .Connection = con
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_IdentityNewAnsprechpartner"
                    .Parameters.Add("@AdressenIdent", SqlDbType.Int)
                    .Parameters.Add("@LieferantenIdent", SqlDbType.Int)
                    .Parameters.Add("@AnredeIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt)
                    .Parameters.Add("@TitelIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@Nachname", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Vorname", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Abteilung", SqlDbType.VarChar, 50)
                    .Parameters.Add("@DruckenAbteilung", SqlDbType.Bit)
                    .Parameters.Add("@Position", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Funktion", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Telefon", SqlDbType.VarChar, 30)
                    .Parameters.Add("@Telefon2", SqlDbType.VarChar, 30)
                    .Parameters.Add("@MobilTelefon", SqlDbType.VarChar, 20)
                    .Parameters.Add("@FAX", SqlDbType.VarChar, 30)
                    .Parameters.Add("@eMailAdresse", SqlDbType.VarChar, 50)
                    .Parameters.Add("@BriefanredeIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@BriefgrussIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@Geburtstag", SqlDbType.Date)
                    .Parameters.Add("@Bemerkung", SqlDbType.Text)
                    .Parameters.Add("@identity", SqlDbType.Int)
                End With

                ''wenn Datensätze vorhanden dann in Datenpool aufnehmen
                If dsOriginalTabellen.Tables("AP").Rows.Count > 0 Then
                    ' ExecuteNonQuery needs an open connection, unlike Fill. The connection is
                    ' opened once for the loop and closed after it.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    For Each drAnsprechpartner As DataRow In dsOriginalTabellen.Tables("AP").Rows
                        ''Daten Selektieren und in Datenpool kopieren
                        With CopyAPCmd
                            ' Every source contact is passed to the procedure with the new
                            ' supplier identity as parent. All other values are copied as they
                            ' are, DBNull included.
                            .Parameters("@AdressenIdent").Value = drAnsprechpartner("AdressenIdent")
                            .Parameters("@LieferantenIdent").Value = NewLieferantenIdent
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
                            ' @identity is an output parameter, and its value is read after the
                            ' call to become the key of the matching pool row.
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        ' Each contact is inserted by its own call. An exception jumps to the
                        ' Catch block, which reports it and leaves the dialog open, and contacts
                        ' inserted earlier in the loop stay in the database.
                        CopyAPCmd.ExecuteNonQuery()
                        '' Neue Adressen aufnehmen	
                        Dim drNewAP As DataView = New DataView(dsDatenPool.Tables("Ansprechpartner"))
                        Dim drNewRowAP As DataRowView = drNewAP.AddNew
                        'Adressen-Tabelle								
                        drNewRowAP("AnsprechpartnerIdent") = CopyAPCmd.Parameters("@identity").Value
                        drNewRowAP("AdressenIdent") = 0
                        drNewRowAP("LieferantenIdent") = NewLieferantenIdent
                        ' Nummer and Gruppe mark the contact as belonging to a supplier. Nummer is
                        ' looked up from the new identity.
                        drNewRowAP("Nummer") = fctSearchLieferantenIdent(NewLieferantenIdent)
                        drNewRowAP("Gruppe") = "Lieferant"

                        drNewRowAP("Nachname") = drAnsprechpartner("Nachname")
                        drNewRowAP("Vorname") = drAnsprechpartner("Vorname")
                        drNewRowAP("Telefon") = drAnsprechpartner("Telefon")
                        drNewRowAP("Mobiltelefon") = drAnsprechpartner("MobilTelefon")
                        drNewRowAP("FAX") = drAnsprechpartner("Fax")
                        drNewRowAP("eMailAdresse") = drAnsprechpartner("eMailAdresse")
                        ' A birthday is stored in the pool as text: a four-digit year, a two-digit
                        ' month and a two-digit day, separated by dots. With DBNull the column is
                        ' left unset.
                        If Not IsDBNull(drAnsprechpartner("Geburtstag")) Then
                            Dim datGeburtstag As Date = Date.Parse(drAnsprechpartner("Geburtstag"))
                            drNewRowAP("Geburtstag") = datGeburtstag.ToString("yyyy.MM.dd")
                        End If
                        drNewRowAP.EndEdit()
                    Next
                    '' die Verbindung schließen
                    con.Close()
                End If
            End If
            '######################################################'
            '############# Alternativ Adressen beginnt ############'
            ''Alternativadresse aus orig nach cpy kopieren und bei übernahme in Datenpool aufnehmen
            If chbAA.Checked = True Then
                ''definieren und ausführen der select-Anweisung
                cmd.Parameters("@LieferantenIdent").Value = LieferantenIdent
                ' Uses the same delete-flag filter as the contacts, applied to the alternative
                ' addresses of the source supplier.
                cmd.CommandText = "SELECT * FROM tblAlternativAdressen WHERE LieferantenIdent = @LieferantenIdent AND (DelFlagLieferantenIdent = 0 OR DelFlagLieferantenIdent IS NULL)"
                ''Tabelle via Data Adapter füllen
                intDA = da.Fill(dsOriginalTabellen, "AA")

                Dim CopyAACmd As SqlCommand = New SqlCommand
                With CopyAACmd
                    .Connection = con
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_IdentityNewAlternativAdressen"
                    .Parameters.Add("@AdressenIdent", SqlDbType.Int)
                    .Parameters.Add("@LieferantenIdent", SqlDbType.Int)
                    .Parameters.Add("@LfdNummer", SqlDbType.SmallInt)
                    .Parameters.Add("@AdressartIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@AdressTyp", SqlDbType.Bit)
                    .Parameters.Add("@AnredeIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt)
                    .Parameters.Add("@TitelIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@Adresse", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Adresse2", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Adressenzusatz", SqlDbType.VarChar, 50)
                    .Parameters.Add("@Strasse", SqlDbType.VarChar, 50)
                    .Parameters.Add("@OrtIdent", SqlDbType.Int)
                    .Parameters.Add("@PFOrtIdent", SqlDbType.Int)
                    .Parameters.Add("@Postfach", SqlDbType.VarChar, 10)
                    .Parameters.Add("@PFPrivileg", SqlDbType.Bit)
                    .Parameters.Add("@BriefanredeIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@BriefgrussIdent", SqlDbType.TinyInt)
                    .Parameters.Add("@ProjektleiterIdent", SqlDbType.Int)
                    .Parameters.Add("@ProjektNr", SqlDbType.VarChar, 20)
                    .Parameters.Add("@ProjektBeschreibung", SqlDbType.Text)
                    .Parameters.Add("@Bemerkung", SqlDbType.Text)
                    .Parameters.Add("@identity", SqlDbType.Int)
                End With

                ''Daten mittels DataView in Datenpool eintragen
                If dsOriginalTabellen.Tables("AA").Rows.Count > 0 Then
                    ' Opened for the procedure calls only. The Fill above has already closed its
                    ' own use of the connection.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    For Each drAlternativAdressen As DataRow In dsOriginalTabellen.Tables("AA").Rows
                        ''Daten Selektieren und in Datenpool kopieren
                        With CopyAACmd
                            .Parameters("@AdressenIdent").Value = drAlternativAdressen("AdressenIdent")
                            ' The copy is attached to the new supplier. Sequence number, address
                            ' type and project data are taken over unchanged.
                            .Parameters("@LieferantenIdent").Value = NewLieferantenIdent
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
                        ' Same per-row pattern as the contacts: insert through the procedure, then
                        ' read the output identity for the pool row.
                        CopyAACmd.ExecuteNonQuery()
                        '' Neue Alternativadresse aufnehmen	
                        Dim drNewAA As DataView = New DataView(dsDatenPool.Tables("AlternativAdressen"))
                        Dim drNewRowAA As DataRowView = drNewAA.AddNew
                        'Adressen-Tabelle								
                        drNewRowAA("AlternativAdressenIdent") = CopyAACmd.Parameters("@identity").Value
                        drNewRowAA("AdressenIdent") = 0
                        drNewRowAA("LieferantenIdent") = NewLieferantenIdent
                        drNewRowAA("Nummer") = fctSearchLieferantenIdent(NewLieferantenIdent)
                        drNewRowAA("Gruppe") = "Lieferant"

                        drNewRowAA("LfdNummer") = drAlternativAdressen("LfdNummer")
                        drNewRowAA("Adresse") = drAlternativAdressen("Adresse")
                        drNewRowAA("Adresse2") = drAlternativAdressen("Adresse2")
                        drNewRowAA("Strasse") = drAlternativAdressen("Strasse")
                        ' Postal code, place and the type text come from lookups on the copied
                        ' identities rather than from the source row.
                        drNewRowAA("Postleitzahl") = fctLookupPostleitzahl(drAlternativAdressen("OrtIdent"))
                        drNewRowAA("Ort") = fctLookupOrt(drAlternativAdressen("OrtIdent"))
                        '######################################################'
                        '############# Adressart aus orig nach cpy kopieren ############'
                        drNewRowAA("AdressartIdent") = drAlternativAdressen("AdressartIdent")
                        drNewRowAA("Adressart") = fctLookupAdressart(drAlternativAdressen("AdressartIdent"))
                        '######################################################'
                        drNewRowAA("ProjektNr") = drAlternativAdressen("ProjektNr")
                        drNewRowAA.EndEdit()
                    Next
                    '' die Verbindung schließen
                    con.Close()
                End If
            End If
            '######################################################'
            '############# Notizen beginnt         ############'
            ''Notizen aus orig nach cpy kopieren und bei übernahme in Datenpool aufnehmen
            If chbNotizen.Checked = True Then
                ''definieren und ausführen der select-Anweisung
                cmd.Parameters("@LieferantenIdent").Value = LieferantenIdent
                ' Notes of the source supplier, with the same delete-flag filter as the other
                ' sections.
                cmd.CommandText = "SELECT * FROM tblNotizen WHERE LieferantenIdent = @LieferantenIdent AND (DelFlagLieferantenIdent = 0 OR DelFlagLieferantenIdent IS NULL)"
                ''Tabelle via Data Adapter füllen
                intDA = da.Fill(dsOriginalTabellen, "Notizen")
                Dim CopyNotizenCmd As SqlCommand = New SqlCommand
                With CopyNotizenCmd
                    .Connection = con
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_IdentityNewNotizen"
                    .Parameters.Add("@AdressenIdent", SqlDbType.Int)
                    .Parameters.Add("@ArtikelIdent", SqlDbType.Int)
                    .Parameters.Add("@LieferantenIdent", SqlDbType.Int)
                    .Parameters.Add("@Kurznotiz", SqlDbType.VarChar, 100)
                    .Parameters.Add("@Notiz", SqlDbType.Text)
                    .Parameters.Add("@identity", SqlDbType.Int)
                End With

                ''Daten mittels DataView in Datenpool eintragen
                If dsOriginalTabellen.Tables("Notizen").Rows.Count > 0 Then
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    For Each drNotizen As DataRow In dsOriginalTabellen.Tables("Notizen").Rows
                        ''Daten Selektieren und in Datenpool kopieren
                        With CopyNotizenCmd
                            .Parameters("@AdressenIdent").Value = drNotizen("AdressenIdent")
                            ' The article and address links are copied unchanged, so a copied note
                            ' keeps its references while belonging to the new supplier.
                            .Parameters("@ArtikelIdent").Value = drNotizen("ArtikelIdent")
                            .Parameters("@LieferantenIdent").Value = NewLieferantenIdent
                            .Parameters("@Kurznotiz").Value = drNotizen("Kurznotiz")
                            .Parameters("@Notiz").Value = drNotizen("Notiz")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        CopyNotizenCmd.ExecuteNonQuery()
                        '' Neue Notiz nach übernehmen
                        Dim drNotiz As DataView = New DataView(dsDatenPool.Tables("Notizen"))
                        Dim drNewRowNotiz As DataRowView = drNotiz.AddNew
                        'Notizen-Tabelle								
                        drNewRowNotiz("NotizenIdent") = CopyNotizenCmd.Parameters("@identity").Value
                        ' A missing link, DBNull or 0, is stored as 0 with an empty number. OrElse
                        ' checks DBNull first, so the comparison with 0 never runs on DBNull.
                        ' Otherwise the number is looked up from the identity.
                        If IsDBNull(drNotizen("ArtikelIdent")) OrElse drNotizen("ArtikelIdent") = 0 Then
                            drNewRowNotiz("ArtikelIdent") = 0
                            drNewRowNotiz("ArtikelNummer") = ""
                        Else
                            drNewRowNotiz("ArtikelIdent") = drNotizen("ArtikelIdent")
                            drNewRowNotiz("ArtikelNummer") = fctSearchArtikelIdent(drNotizen("ArtikelIdent"))
                        End If
                        If IsDBNull(drNotizen("AdressenIdent")) OrElse drNotizen("AdressenIdent") = 0 Then
                            drNewRowNotiz("AdressenIdent") = 0
                            drNewRowNotiz("AdressenNummer") = ""
                        Else
                            drNewRowNotiz("AdressenIdent") = drNotizen("AdressenIdent")
                            drNewRowNotiz("AdressenNummer") = fctSearchAdressenIdent(drNotizen("AdressenIdent"))
                        End If
                        If IsDBNull(NewLieferantenIdent) OrElse NewLieferantenIdent = 0 Then
                            drNewRowNotiz("LieferantenIdent") = 0
                            drNewRowNotiz("LieferantenNummer") = ""
                        Else
                            drNewRowNotiz("LieferantenIdent") = NewLieferantenIdent
                            drNewRowNotiz("LieferantenNummer") = fctSearchLieferantenIdent(NewLieferantenIdent)
                        End If
                        drNewRowNotiz("Kurznotiz") = drNotizen("Kurznotiz")
                        ' The creation date in the pool is today, as year.month.day text, and is
                        ' not taken from the source note.
                        drNewRowNotiz("DatenAnlageAm") = Date.Now.ToString("yyyy.MM.dd")
                        drNewRowNotiz.EndEdit()
                    Next
                    '' die Verbindung schließen
                    con.Close()
                End If
            End If	'Notizen 
            '######################################################'
            DirektAufruf = chbDirektAufruf.Checked
            ' The output properties are set only here, after every checked section has finished
            ' without error.
            DirektaufrufLieferantenIdent = NewLieferantenIdent
            ' Yes tells the caller that the copy exists. Return leaves the Try block, and the
            ' Finally block still closes the connection.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
            Return
        Catch ex As Exception
            Dim strTitel As String = "Datenbankzugriff"
            ' Any database error is reported with the form and method name. DialogResult is not
            ' set, so the dialog stays open and the output properties keep their old values.
            Dim MessageBoxHeader As String() = {Me.Name, "btnOK_Click", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(MessageBoxHeader, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            ' Runs on every path, including the early exit after failed validation, by which point
            ' the connection object already exists.
            If Not con Is Nothing Then con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the number is rejected: it is empty after trimming, or
    ''' fctSearchLieferantenNummer returns a value above 0. In both cases it shows a message and
    ''' moves the focus back to the number box.
    ''' </summary>
    Function fctValidierung(LieferantenNummer As String) As Boolean
        Try
            ''Kontrolle auf leerstring
            If LieferantenNummer.Trim.Length = 0 Then
                MessageBox.Show("Die neue Lieferantennummer ist leer!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Lieferantennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)

                txbLieferantennummer.Focus()
                Return True
            End If

            ''Kontrolle auf vorhandene Datenbank
            If fctSearchLieferantenNummer(LieferantenNummer) > 0 Then
                MessageBox.Show("Die Lieferantennummer ist schon vorhanden!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag überprüfen!", "Kontrolle Lieferantennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)

                txbLieferantennummer.Focus()
                Return True
            End If
            Return False
        Catch ex As Exception
            Dim strTitel As String = "Validierung"
            Dim MessageBoxHeader As String() = {Me.Name, "fctValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(MessageBoxHeader, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Restores the size and location saved by subSchreibenSettings under the same keys and the
    ''' same "A" scope.
    ''' </summary>
    Sub subLesenSettings()
        Dim strTitel As String
        Try
            ''Loadingsize
            Dim sizeTest As New Size

            ' The size is read first only to test it. An empty size, 0 by 0, marks "nothing
            ' saved", and the designer size and position are then kept.
            sizeTest = fctReadSize("frmLieferantenDuplizieren_Size", "A"c, Nothing)
            ''die gespeicherte Grösse abfragen ob markersizeWidth = 0 ist
            '' und somit Startparameter fixieren
            If Not sizeTest.IsEmpty Then
                ' The location is applied only when a size was saved.
                Me.Size = fctReadSize("frmLieferantenDuplizieren_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmLieferantenDuplizieren_Location", "A"c, Nothing)
            End If
        Catch ex As Exception
            strTitel = "Lesen Einstellungen"
            Dim MessageBoxHeader As String() = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(MessageBoxHeader, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' After a read error the saved size is reset to 0 by 0, so the next opening uses the
            ' defaults. bolSizeReset keeps this closing from overwriting the reset.
            subWriteSize("frmLieferantenDuplizieren_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Sub subSchreibenSettings()
        Dim strTitel As String
        Try
            ''Service für Clear von Settings
            If bolSizeReset Then Exit Sub
            ' Saves the current size and location, which the next subLesenSettings call reads
            ' back.
            subWriteSize("frmLieferantenDuplizieren_Size", Size, "A"c, Nothing)
            subWritePoint("frmLieferantenDuplizieren_Location", Location, "A"c, Nothing)
        Catch ex As Exception
            strTitel = "Schreiben Einstellungen"
            Dim MessageBoxHeader As String() = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(MessageBoxHeader, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub frmLieferantenDuplizieren_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''Speichern Settings
        Try
            ' Saving runs for every way of closing, whether by OK, by cancel or by the window's
            ' close button.
            Call subSchreibenSettings()
        Catch ex As Exception
            Dim MessageBoxHeader As String() = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(MessageBoxHeader, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' This only switches the three sections on. Unchecking it leaves them as they are, and each
    ''' can still be unchecked on its own.
    ''' </summary>
    Private Sub chbAlleAktivieren_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlleAktivieren.CheckedChanged
        If chbAlleAktivieren.Checked = True Then
            chbAP.Checked = True
            chbAA.Checked = True
            chbNotizen.Checked = True
        End If

    End Sub

    Private Sub frmLieferantenDuplizieren_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ''Ermitteln Lieferantennummer
        Try
            ' The setting decides between generated and manual supplier numbers.
            If subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing) Then
                ''Autogenerate Lieferantenummer
                txbLieferantennummer.Text = ""
                ' Element 0 holds an error text when numbering fails, and elements 2 to 5 carry
                ' the details shown by subFehlerFalschesFormat. In that case the text box stays
                ' empty, so a later OK is refused by fctValidierung as an empty number.
                Dim strResult() As String = fctNeueAutoNummerArray("Lieferant")
                If strResult(0) <> "" Then
                    subFehlerFalschesFormat(strResult(0), strResult(2), strResult(3), strResult(4), strResult(5))
                    Exit Sub
                End If
                ''in txtbox übertragen
                txbLieferantennummer.Text = strResult(1)
                ' Remembered so that btnOK_Click can tell whether the user kept the generated
                ' number.
                NewLieferantenNummer = strResult(1)
            Else
                ''manuelle Vergabe der Lieferantennummer
                txbLieferantennummer.Text = ""
                ' With manual numbering this stays empty, so btnOK_Click always uses the typed
                ' text.
                NewLieferantenNummer = ""
            End If
        Catch ex As Exception
            Dim strTitel As String = "Lieferantennummer ermitteln"
            Dim MessageBoxHeader As String() = {Me.Name, "Shown", Err.Number, Err.Description, "Fehler beim Ermitteln der Lieferantennummer !!"}
            fctShowMessageError(MessageBoxHeader, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
End Class
