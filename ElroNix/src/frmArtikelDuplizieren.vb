' Duplicates an article. The caller sets ArtikelIdent, Form_Load fetches the ident of the target
' article, and Shown proposes an article number. btnOK_Click then copies the tblArtikel columns
' onto the target row and, for each ticked check box, reads the source's child rows from one table
' and inserts them for the new ident through a stored procedure. Alongside the database it keeps
' the shared in-memory tables dsDatenPool Artikel and Notizen in step, adding or updating rows for
' the copy. On success DialogResult is Yes and DirektAufruf and DirektaufrufArtikelIdent carry the
' result back. Option Compare Text makes every string = and Select Case test here ignore case.
Option Compare Text
Public Class frmArtikelDuplizieren

#Region "Deklarationen"
    ''' <summary>
    ''' Shared adapter whose SelectCommand is cmd, so each Fill in btnOK_Click runs whatever
    ''' cmd.CommandText holds at that moment, and the command builder derives its UPDATE from that
    ''' same text.
    ''' </summary>
    Private da As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds the source article row in table Artikel and, per ticked section, one more named table
    ''' (MeStaffel, Varianten, APS, AR, KP, SP, FENBETO, Notizen) with the rows to copy; it is
    ''' rebuilt on each OK click.
    ''' </summary>
    Private dsOriginalTabellen As DataSet
    ''' <summary>
    ''' Holds only the target article row, read by NewArtikelIdent; its edits are the changes that
    ''' da.Update writes back.
    ''' </summary>
    Private dsCopyTabellen As DataSet
    Private cmd As SqlClient.SqlCommand
    Private con As SqlClient.SqlConnection
    Private bs As BindingSource
    Private cb As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Ident of the target article, fetched once in Form_Load; every copied child row is written
    ''' with this ident in place of the source's ArtikelIdent.
    ''' </summary>
    Private NewArtikelIdent As Integer
    ''' <summary>
    ''' Number proposed by the auto-number step in Shown, or empty when auto numbering is off;
    ''' btnOK_Click compares the text box against it to decide which number to use.
    ''' </summary>
    Private NewArtikelNummer As String
    Private bolStart As Boolean = False
    Private strAktion As Object = "EDIT"
    Private bolAktionOK As Boolean = False
    Private drResult As DialogResult
    ''' <summary>
    ''' Set when reading the stored size fails; from then on subSchreibenSettings leaves the 0 x 0
    ''' size stored in that case untouched.
    ''' </summary>
    Private bolSizeReset As Boolean = False
#End Region

#Region "Properties"
    Private _ArtikelIdent As Integer
    ''' <summary>
    ''' Ident of the source article; the caller must set it before OK is pressed, as every SELECT in
    ''' btnOK_Click filters on it.
    ''' </summary>
    Property ArtikelIdent() As Integer
        Get
            Return _ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _ArtikelIdent = value
        End Set
    End Property

    Private _ArtikelNummer As String
    Property ArtikelNummer() As String
        Get
            Return _ArtikelNummer
        End Get
        Set(ByVal value As String)
            _ArtikelNummer = value
        End Set
    End Property

    Private _DirektAufruf As Boolean
    ''' <summary>
    ''' Read in Form_Load to preset chbDirektAufruf and overwritten with the box's state after a
    ''' successful copy, so the caller can read the choice back.
    ''' </summary>
    Property DirektAufruf() As Boolean
        Get
            Return _DirektAufruf
        End Get
        Set(ByVal value As Boolean)
            _DirektAufruf = value
        End Set
    End Property

    Private _DirektaufrufArtikelIdent As Integer
    ''' <summary>
    ''' Set to NewArtikelIdent only on a successful copy; on cancel or error it keeps whatever the
    ''' caller left in it.
    ''' </summary>
    Property DirektaufrufArtikelIdent() As Integer
        Get
            Return _DirektaufrufArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _DirektaufrufArtikelIdent = value
        End Set
    End Property
#End Region

#Region "Methoden"

    ''' <summary>
    ''' The target ident is fetched here, before the user confirms, and btnOK_Click later reads and
    ''' edits the tblArtikel row of that ident. Size and position are restored, and chbArtikel is
    ''' disabled: the article columns are copied on every OK, whatever chbArtikel shows.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.NewArtikelIdent = fctIdentityNewArtikel()
        chbDirektAufruf.Checked = DirektAufruf
        subLesenSettings()
        subControlStyle(Me, False, False)
        panKopf.Visible = False
        chbArtikel.Enabled = False
        bolStart = True 'Shown-Event um Autokopie des Artikelnummer freizugeben
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            ' No tells the caller that nothing was copied.
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number.ToString, Err.Description, "Probleme beim Abbrechen"}, "Abbrechen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try 'Mit dem Close-Event wird auch das Schreiben der Größe ausgelöst
    End Sub

    ''' <summary>
    ''' Runs the whole copy in one pass: read the source and target article rows, validate the
    ''' number, copy the columns and update the target row, add a list row, then handle each ticked
    ''' section in the order shown. Each insert is sent on its own with no enclosing transaction, so
    ''' if a later step throws, the rows written before it stay in the database, an error box is
    ''' shown and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' A new connection, new datasets and a new command on each click keep tables filled by
            ' an earlier failed attempt out of this one.
            con = New SqlClient.SqlConnection()
            con.ConnectionString = strConnectionString
            dsOriginalTabellen = New DataSet
            dsCopyTabellen = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            'Kopiergrundlage: Artikeldaten zu Grundidentnummer einlesen
            cmd.CommandText = "SELECT * FROM tblArtikel WHERE ArtikelIdent = " & ArtikelIdent
            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key of tblArtikel into the DataTable; without it the
            ' Rows.Find calls below on ArtikelIdent and NewArtikelIdent would throw for lack of a
            ' key.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            Dim CountOriginalArtikel = da.Fill(dsOriginalTabellen, "Artikel")

            'Kopienummer einlesen
            cmd.CommandText = "SELECT * FROM tblArtikel WHERE ArtikelIdent = " & NewArtikelIdent
            ' Same adapter with a new CommandText: the target row goes into the second dataset, so
            ' only edits made to it count as changes for da.Update.
            Dim CountCopyArtikel = da.Fill(dsCopyTabellen, "Artikel")

            'Artikelnummer aus Eingabe einsetzen
            Dim strNewArtikelNummer As String
            ' Option Compare Text makes this test ignore case. With an auto number A-100 and typed
            ' text a-100 the two count as equal and A-100 is used; any other text, including an
            ' edited or emptied box, is taken as typed.
            If Not NewArtikelNummer = txbArtikelnummer.Text Then
                strNewArtikelNummer = txbArtikelnummer.Text
            Else
                strNewArtikelNummer = NewArtikelNummer
            End If
            ' Validation runs after both reads but before any write; Exit Sub leaves the form open
            ' and still passes through Finally, which closes the connection.
            If fctValidierung(strNewArtikelNummer) = True Then
                Exit Sub
            End If

            ' Rows.Find returns Nothing when the source ident has no row. Then no column is copied
            ' and HasChanges stays False, yet the list row and the child sections below still run
            ' for the target ident.
            Dim rowOriginalArtikel As DataRow = dsOriginalTabellen.Tables("Artikel").Rows.Find(ArtikelIdent)
            ' The target row is expected to exist already, since it is edited here rather than
            ' added.
            Dim rowCopyArtikel As DataRow = dsCopyTabellen.Tables("Artikel").Rows.Find(NewArtikelIdent)
            If Not rowOriginalArtikel Is Nothing Then
                rowCopyArtikel.BeginEdit()
                ' Columns are taken from the source table, which matches the target's schema
                ' because both come from SELECT * FROM tblArtikel.
                For Each dc As DataColumn In dsOriginalTabellen.Tables("Artikel").Columns
                    ' Select Case on strings also follows Option Compare Text, so a column named
                    ' Artikelnummer still hits the ArtikelNummer case. The ident, the creation and
                    ' change audit columns, Zeitstempel and SoundexID keep the target row's own
                    ' values.
                    Select Case dc.ColumnName
                        Case "ArtikelIdent" 'ArtikelIdent ausgenommen
                            Continue For
                        Case "DatenAnlageAm" 'DatenAnlage ausgenommen
                            Continue For
                        Case "DatenAnlageVon" 'DatenAnlage ausgenommen
                            Continue For
                        Case "DatenAnpassungAm" 'DatenAnpassung ausgenommen
                            Continue For
                        Case "DatenAnpassungVon" 'DatenAnpassung ausgenommen
                            Continue For
                        Case "Zeitstempel" 'Zeitstempel ausgennomen
                            Continue For
                        Case "SoundexID" 'SoundexId ausgennomen - Server!!
                            Continue For
                        Case "ArtikelNummer" 'ArtikelNummer nur in Kopie tauschen
                            ' The target gets the validated new number, never the source's.
                            rowCopyArtikel(dc.ColumnName) = strNewArtikelNummer
                        Case Else ' Inhalte sonst übertragen
                            ' Every other column, DelFlag and foreign idents included, is copied
                            ' as it stands in the source row.
                            rowCopyArtikel(dc.ColumnName) = rowOriginalArtikel(dc.ColumnName)
                    End Select
                Next
                rowCopyArtikel.EndEdit()
            End If

            ' The builder derives the UPDATE from da's current SelectCommand, which at this point
            ' is the target SELECT on tblArtikel. OverwriteChanges puts only the key in the WHERE
            ' clause, so a target row changed since it was read is still overwritten.
            cb = New SqlClient.SqlCommandBuilder(da)
            cb.ConflictOption = ConflictOption.OverwriteChanges
            ' No changes arise when the source row was missing, so no UPDATE is sent.
            If dsCopyTabellen.HasChanges Then
                da.Update(dsCopyTabellen, "Artikel")
            End If


            ' The copy table holds at most the one row read by key, so one row for the copy is
            ' added to the Artikel table in dsDatenPool. The APS and FENBETO steps below look that
            ' row up by NewArtikelIdent to refresh it.
            For Each rowCopyArtikel In dsCopyTabellen.Tables("Artikel").Rows
                Dim ArtStatus As String = Nothing

                Dim viewArtStatus As New DataView(dsCrossRefArtikel.Tables("ArtikelStatus"))
                ' Find on a DataView needs Sort set to the searched column. It returns -1 when no
                ' status row matches, and Status then stays Nothing.
                viewArtStatus.Sort = "ArtikelstatusIdent"
                Dim indexStatusArtikel As Integer = viewArtStatus.Find(rowCopyArtikel("ArtikelstatusIdent"))
                If indexStatusArtikel <> -1 Then
                    ArtStatus = viewArtStatus.Item(indexStatusArtikel).Item("Status")
                End If


                Dim tab As DataTable = dsDatenPool.Tables("Artikel")
                Dim row As DataRow = tab.NewRow
                With row
                    .Item("ArtikelIdent") = rowCopyArtikel.Item("ArtikelIdent")
                    .Item("Artikelnummer") = rowCopyArtikel.Item("ArtikelNummer")
                    .Item("Status") = ArtStatus
                    .Item("Artikelbezeichnung1") = rowCopyArtikel.Item("Artikelbezeichnung1")
                    .Item("Artikelbezeichnung2") = rowCopyArtikel.Item("Artikelbezeichnung2")
                    .Item("Matchcode") = rowCopyArtikel.Item("MatchCode")
                    .Item("Serienbezeichnung") = rowCopyArtikel.Item("SerienBezeichnung")
                    ' The list's SoundexID is computed here by fctSoundexServer from
                    ' Artikelbezeichnung1, since that column was not copied into the target row
                    ' above.
                    .Item("SoundexID") = fctSoundexServer(rowCopyArtikel.Item("Artikelbezeichnung1"))
                    .Item("DelFlag") = rowCopyArtikel.Item("DelFlag")
                    .Item("Warengruppe") = fctLookupWarenGruppe(rowCopyArtikel.Item("WarenGruppenIdent"))
                    ' The row is added to the table before EndEdit; from here on it is visible to
                    ' the DataView searches in the APS and FENBETO sections.
                    tab.Rows.Add(row)
                    .EndEdit()
                End With
            Next

            ' Each section follows one pattern. It swaps cmd.CommandText and fills a new table in
            ' dsOriginalTabellen, skipping rows flagged as deleted. It then builds a
            ' stored-procedure command with its parameters once, sets the values per source row
            ' and executes it, with the source ident replaced by NewArtikelIdent.
            If chbMeStaffel.Checked Then '_____________________________________________________________________________________________________________ME-Staffel duplizieren
                cmd.CommandText = "SELECT * FROM tblMeStaffel WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlag = 0 OR DelFlag IS NULL)"
                ' Fill opens and closes the connection itself when it finds it closed, which is
                ' why the explicit Open below first checks the state.
                Dim CountOriginalArtikelME = da.Fill(dsOriginalTabellen, "MeStaffel")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyMeStaffel As New SqlClient.SqlCommand
                cmdCopyMeStaffel.Connection = con
                cmdCopyMeStaffel.CommandType = CommandType.StoredProcedure
                cmdCopyMeStaffel.CommandText = "usp_IdentityNewMeStaffel"
                ' MeStaffel declares no @identity parameter, so no new ident is read back for
                ' these rows.
                With cmdCopyMeStaffel.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@MeIdent", SqlDbType.SmallInt)
                    .Add("@Position", SqlDbType.SmallInt)
                    .Add("@DelFlag", SqlDbType.Bit)
                    .Add("@SRFGruppe", SqlDbType.TinyInt)
                    .Add("@SRF", SqlDbType.TinyInt)
                    .Add("@Anzahl", SqlDbType.Decimal, 9)
                    .Add("@AnzahlMeIdent", SqlDbType.TinyInt)
                    .Add("@AnzahlMeIdentPro", SqlDbType.TinyInt)
                    .Add("@Gewicht", SqlDbType.Decimal, 9)
                    .Add("@GewichtMeIdent", SqlDbType.TinyInt)
                    .Add("@Volumen", SqlDbType.Decimal, 9)
                    .Add("@VolumenMeIdent", SqlDbType.TinyInt)
                    .Add("@Flaeche", SqlDbType.Decimal, 9)
                    .Add("@FlaecheMeIdent", SqlDbType.TinyInt)
                    .Add("@VKMe", SqlDbType.Bit)
                    .Add("@EKMe", SqlDbType.Bit)
                    .Add("@BasisMe", SqlDbType.Bit)
                    .Add("@LagerMe", SqlDbType.Bit)
                End With
                ' With no source rows the procedure is never called and the connection is not
                ' opened.
                If dsOriginalTabellen.Tables("MeStaffel").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalMeStaffel As DataRow In dsOriginalTabellen.Tables("MeStaffel").Rows
                        With cmdCopyMeStaffel
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@MeIdent").Value = rowOriginalMeStaffel.Item("MeIdent")
                            .Parameters("@Position").Value = rowOriginalMeStaffel.Item("Position")
                            ' DelFlag is copied as stored; since the SELECT only let through 0 or
                            ' NULL, the copies carry 0 or NULL as well.
                            .Parameters("@DelFlag").Value = rowOriginalMeStaffel.Item("DelFlag")
                            .Parameters("@SRFGruppe").Value = rowOriginalMeStaffel.Item("SRFGruppe")
                            .Parameters("@SRF").Value = rowOriginalMeStaffel.Item("SRF")
                            .Parameters("@Anzahl").Value = rowOriginalMeStaffel.Item("Anzahl")
                            .Parameters("@AnzahlMeIdent").Value = rowOriginalMeStaffel.Item("AnzahlMeIdent")
                            .Parameters("@AnzahlMeIdentPro").Value = rowOriginalMeStaffel.Item("AnzahlMeIdentPro")
                            .Parameters("@Gewicht").Value = rowOriginalMeStaffel.Item("Gewicht")
                            .Parameters("@GewichtMeIdent").Value = rowOriginalMeStaffel.Item("GewichtMeIdent")
                            .Parameters("@Volumen").Value = rowOriginalMeStaffel.Item("Volumen")
                            .Parameters("@VolumenMeIdent").Value = rowOriginalMeStaffel.Item("VolumenMeIdent")
                            .Parameters("@Flaeche").Value = rowOriginalMeStaffel.Item("Flaeche")
                            .Parameters("@FlaecheMeIdent").Value = rowOriginalMeStaffel.Item("FlaecheMeIdent")
                            .Parameters("@VKMe").Value = rowOriginalMeStaffel.Item("VKMe")
                            .Parameters("@EKMe").Value = rowOriginalMeStaffel.Item("EKMe")
                            .Parameters("@BasisMe").Value = rowOriginalMeStaffel.Item("BasisMe")
                            .Parameters("@LagerMe").Value = rowOriginalMeStaffel.Item("LagerMe")
                        End With
                        cmdCopyMeStaffel.ExecuteNonQuery()
                    Next
                    ' Closed right after the loop; the next section opens it again only if it has
                    ' rows to write.
                    con.Close()
                End If
            End If
            If chbVarianten.Checked Then '_____________________________________________________________________________________________________________Varianten duplizieren
                ' Variants are copied only when neither DelFlagArtikelIdent nor
                ' DelFlagLieferantenIdent is set; a NULL flag counts as not set.
                cmd.CommandText = "SELECT * FROM tblArtikelVarianten WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlagArtikelIdent = 0 OR DelFlagArtikelIdent IS NULL)" _
                & " AND (DelFlagLieferantenIdent = 0 OR DelFlagLieferantenIdent IS NULL)"
                ' Each Fill adds a new named table to dsOriginalTabellen, so the sections never
                ' see each other's rows.
                Dim CountOriginalArtikelVar = da.Fill(dsOriginalTabellen, "Varianten")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyArtikelVarianten As New SqlClient.SqlCommand
                cmdCopyArtikelVarianten.Connection = con
                cmdCopyArtikelVarianten.CommandType = CommandType.StoredProcedure
                cmdCopyArtikelVarianten.CommandText = "usp_IdentityNewArtikelVarianten"
                With cmdCopyArtikelVarianten.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@QualID1", SqlDbType.VarChar, 10)
                    .Add("@MeAlle", SqlDbType.Char, 6)
                    .Add("@ArtNrLieferant", SqlDbType.VarChar, 30)
                    .Add("@EAN", SqlDbType.VarChar, 13)
                    .Add("@PreisEKNetto", SqlDbType.Money)
                    .Add("@PreisVKNetto", SqlDbType.Money)
                    .Add("@MindestBestellMenge", SqlDbType.Decimal, 9)
                    .Add("@MaximalBestellMenge", SqlDbType.Decimal, 9)
                    .Add("@MindestBestand", SqlDbType.Decimal, 9)
                    .Add("@Favorit", SqlDbType.Bit)
                    .Add("@Lieferzeit", SqlDbType.SmallInt)
                    .Add("@Sperre", SqlDbType.Bit)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int) ' Return-Value
                End With
                If dsOriginalTabellen.Tables("Varianten").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalVarianten As DataRow In dsOriginalTabellen.Tables("Varianten").Rows
                        With cmdCopyArtikelVarianten
                            ' Only the article ident changes; LieferantenIdent, prices and the
                            ' remaining columns are copied as stored.
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@LieferantenIdent").Value = rowOriginalVarianten.Item("LieferantenIdent")
                            .Parameters("@QualID1").Value = rowOriginalVarianten.Item("QualID1")
                            .Parameters("@MeAlle").Value = rowOriginalVarianten.Item("MeAlle")
                            .Parameters("@ArtNrLieferant").Value = rowOriginalVarianten.Item("ArtNrLieferant")
                            .Parameters("@EAN").Value = rowOriginalVarianten.Item("EAN")
                            .Parameters("@PreisEKNetto").Value = rowOriginalVarianten.Item("PreisEKNetto")
                            .Parameters("@PreisVKNetto").Value = rowOriginalVarianten.Item("PreisVKNetto")
                            .Parameters("@MindestBestellMenge").Value = rowOriginalVarianten.Item("MindestBestellMenge")
                            .Parameters("@MaximalBestellMenge").Value = rowOriginalVarianten.Item("MaximalBestellMenge")
                            .Parameters("@MindestBestand").Value = rowOriginalVarianten.Item("MindestBestand")
                            .Parameters("@Favorit").Value = rowOriginalVarianten.Item("Favorit")
                            .Parameters("@Lieferzeit").Value = rowOriginalVarianten.Item("Lieferzeit")
                            .Parameters("@Sperre").Value = rowOriginalVarianten.Item("Sperre")
                            .Parameters("@Bemerkung").Value = rowOriginalVarianten.Item("Bemerkung")
                            ' Direction is set on each pass although it never changes; the output
                            ' value is not read in this section.
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        cmdCopyArtikelVarianten.ExecuteNonQuery()
                    Next
                    con.Close()
                End If
            End If
            If chbAPS.Checked Then '____________________________________________________________________________________________________________________APS duplizieren
                cmd.CommandText = "SELECT * FROM tblArtikelPreiseStd WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlag = 0 OR DelFlag IS NULL)"
                ' Standard prices flagged as deleted are left out; otherwise the SELECT and the
                ' insert loop follow the MeStaffel pattern.
                Dim CountOriginalArtikelAPS = da.Fill(dsOriginalTabellen, "APS")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyArtikelPreiseStd As New SqlClient.SqlCommand
                cmdCopyArtikelPreiseStd.Connection = con
                cmdCopyArtikelPreiseStd.CommandType = CommandType.StoredProcedure
                cmdCopyArtikelPreiseStd.CommandText = "usp_IdentityNewArtikelPreiseStd"
                With cmdCopyArtikelPreiseStd.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int)
                    .Add("@VKPreisNetto", SqlDbType.Money)
                    .Add("@MEIdent", SqlDbType.SmallInt)
                    .Add("@GueltigVon", SqlDbType.Date)
                    .Add("@GueltigBis", SqlDbType.Date)
                    .Add("@Sperre", SqlDbType.Bit)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With
                If dsOriginalTabellen.Tables("APS").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalAPS As DataRow In dsOriginalTabellen.Tables("APS").Rows
                        With cmdCopyArtikelPreiseStd
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@ArtikelvariantenIdent").Value = rowOriginalAPS.Item("ArtikelvariantenIdent")
                            .Parameters("@VKPreisNetto").Value = rowOriginalAPS.Item("VKPreisNetto")
                            .Parameters("@MEIdent").Value = rowOriginalAPS.Item("MEIdent")
                            .Parameters("@GueltigVon").Value = rowOriginalAPS.Item("GueltigVon")
                            .Parameters("@GueltigBis").Value = rowOriginalAPS.Item("GueltigBis")
                            .Parameters("@Sperre").Value = rowOriginalAPS.Item("Sperre")
                            .Parameters("@Bemerkung").Value = rowOriginalAPS.Item("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        cmdCopyArtikelPreiseStd.ExecuteNonQuery()
                    Next
                    con.Close()

                    'Copy in Artikel aktualisieren
                    Dim viewTAStd As New DataView(dsDatenPool.Tables("Artikel"))
                    viewTAStd.Sort = "ArtikelIdent"
                    ' -1 means the shared table has no row with that ident, and the refresh is
                    ' skipped.
                    Dim indexTAStd As Integer = viewTAStd.Find(NewArtikelIdent)
                    If indexTAStd <> -1 Then
                        viewTAStd.Item(indexTAStd).BeginEdit()
                        viewTAStd.Item(indexTAStd).Item("PreisText") = fctDBFormatPreiseDC(NewArtikelIdent)
                        viewTAStd.Item(indexTAStd).EndEdit()
                    End If
                End If
            End If
            If chbAR.Checked Then '__________________________________________________________________________________________________________________________________________AR duplizieren
                ' Same pattern as APS on tblArtikelRabatte, but no list column is refreshed
                ' afterwards.
                cmd.CommandText = "SELECT * FROM tblArtikelRabatte WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlag = 0 OR DelFlag IS NULL)"
                Dim CountOriginalArtikelAR = da.Fill(dsOriginalTabellen, "AR")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyArtikelRabatte As New SqlClient.SqlCommand
                cmdCopyArtikelRabatte.Connection = con
                cmdCopyArtikelRabatte.CommandType = CommandType.StoredProcedure
                cmdCopyArtikelRabatte.CommandText = "usp_IdentityNewArtikelRabatte"
                With cmdCopyArtikelRabatte.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int)
                    .Add("@MengeBis", SqlDbType.Decimal, 9)
                    .Add("@MEIdent", SqlDbType.SmallInt)
                    .Add("@Artikelrabatt", SqlDbType.Money)
                    .Add("@GueltigVon", SqlDbType.Date)
                    .Add("@GueltigBis", SqlDbType.Date)
                    .Add("@Sperre", SqlDbType.Bit)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With
                If dsOriginalTabellen.Tables("AR").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalAR As DataRow In dsOriginalTabellen.Tables("AR").Rows
                        With cmdCopyArtikelRabatte
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@ArtikelvariantenIdent").Value = rowOriginalAR.Item("ArtikelvariantenIdent")
                            .Parameters("@MengeBis").Value = rowOriginalAR.Item("MengeBis")
                            .Parameters("@MEIdent").Value = rowOriginalAR.Item("MEIdent")
                            .Parameters("@Artikelrabatt").Value = rowOriginalAR.Item("ArtikelRabatt")
                            .Parameters("@GueltigVon").Value = rowOriginalAR.Item("GueltigVon")
                            .Parameters("@GueltigBis").Value = rowOriginalAR.Item("GueltigBis")
                            .Parameters("@Sperre").Value = rowOriginalAR.Item("Sperre")
                            .Parameters("@Bemerkung").Value = rowOriginalAR.Item("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        cmdCopyArtikelRabatte.ExecuteNonQuery()
                    Next
                    con.Close()
                End If
            End If
            If chbKP.Checked Then '____________________________________________________________________________________________________________________________KP duplizieren
                ' Rows are copied only when neither the article nor the address delete flag is
                ' set, and AdressenIdent is kept, so each copy stays tied to the same address.
                cmd.CommandText = "SELECT * FROM tblKundenPreise WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlagArtikelIdent = 0 OR DelFlagArtikelIdent IS NULL)" _
                & " AND (DelFlagAdressenIdent = 0 OR DelFlagAdressenIdent IS NULL)"
                Dim CountOriginalArtikelKP = da.Fill(dsOriginalTabellen, "KP")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyKundenPreise As New SqlClient.SqlCommand
                cmdCopyKundenPreise.Connection = con
                cmdCopyKundenPreise.CommandType = CommandType.StoredProcedure
                cmdCopyKundenPreise.CommandText = "usp_IdentityNewKundenPreise"
                With cmdCopyKundenPreise.Parameters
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
                If dsOriginalTabellen.Tables("KP").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalKP As DataRow In dsOriginalTabellen.Tables("KP").Rows
                        With cmdCopyKundenPreise
                            .Parameters("@AdressenIdent").Value = rowOriginalKP.Item("AdressenIdent")
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@ArtikelvariantenIdent").Value = rowOriginalKP.Item("ArtikelvariantenIdent")
                            .Parameters("@QualID2").Value = rowOriginalKP.Item("QualID2")
                            .Parameters("@MengeBis").Value = rowOriginalKP.Item("MengeBis")
                            .Parameters("@MEIdent").Value = rowOriginalKP.Item("MEIdent")
                            .Parameters("@Kundenpreis").Value = rowOriginalKP.Item("Kundenpreis")
                            .Parameters("@GueltigVon").Value = rowOriginalKP.Item("GueltigVon")
                            .Parameters("@GueltigBis").Value = rowOriginalKP.Item("GueltigBis")
                            .Parameters("@Sperre").Value = rowOriginalKP.Item("Sperre")
                            .Parameters("@Bemerkung").Value = rowOriginalKP.Item("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        cmdCopyKundenPreise.ExecuteNonQuery()
                    Next
                    con.Close()
                End If
            End If
            If chbSP.Checked Then '_________________________________________________________________________________________________________________________________SP duplizieren
                ' Like AR, on tblArtikelPreise, with QualID2 added to the parameters.
                cmd.CommandText = "SELECT * FROM tblArtikelPreise WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlag = 0 OR DelFlag IS NULL)"
                Dim CountOriginalArtikelSP = da.Fill(dsOriginalTabellen, "SP")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyArtikelPreise As New SqlClient.SqlCommand
                cmdCopyArtikelPreise.Connection = con
                cmdCopyArtikelPreise.CommandType = CommandType.StoredProcedure
                cmdCopyArtikelPreise.CommandText = "usp_IdentityNewArtikelPreise"
                With cmdCopyArtikelPreise.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int)
                    .Add("@QualID2", SqlDbType.VarChar, 10)
                    .Add("@MengeBis", SqlDbType.Decimal, 9)
                    .Add("@MEIdent", SqlDbType.SmallInt)
                    .Add("@ArtikelPreis", SqlDbType.Money)
                    .Add("@GueltigVon", SqlDbType.Date)
                    .Add("@GueltigBis", SqlDbType.Date)
                    .Add("@Sperre", SqlDbType.Bit)
                    .Add("@Bemerkung", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With
                If dsOriginalTabellen.Tables("SP").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalSP As DataRow In dsOriginalTabellen.Tables("SP").Rows
                        With cmdCopyArtikelPreise
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@ArtikelvariantenIdent").Value = rowOriginalSP.Item("ArtikelvariantenIdent")
                            .Parameters("@QualID2").Value = rowOriginalSP.Item("QualID2")
                            .Parameters("@MengeBis").Value = rowOriginalSP.Item("MengeBis")
                            .Parameters("@MEIdent").Value = rowOriginalSP.Item("MEIdent")
                            .Parameters("@ArtikelPreis").Value = rowOriginalSP.Item("ArtikelPreis")
                            .Parameters("@GueltigVon").Value = rowOriginalSP.Item("GueltigVon")
                            .Parameters("@GueltigBis").Value = rowOriginalSP.Item("GueltigBis")
                            .Parameters("@Sperre").Value = rowOriginalSP.Item("Sperre")
                            .Parameters("@Bemerkung").Value = rowOriginalSP.Item("Bemerkung")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        cmdCopyArtikelPreise.ExecuteNonQuery()
                    Next
                    con.Close()
                End If
            End If
            If chbFENBETO.Checked Then '________________________________________________________________________________________________________________________________FENBETO duplizieren
                ' Feature data are keyed by FENBETODataIdent, which holds the article ident (DatenQuelle 2:
                ' articles). The copy gets NewArtikelIdent in that column.
                cmd.CommandText = "SELECT * FROM tblFENBETOData WHERE FENBETODataIdent = " & ArtikelIdent _
                & " AND DatenQuelle = 2 AND (DelFlag = 0 OR DelFlag IS NULL)"
                Dim CountOriginalArtikelFENBETO = da.Fill(dsOriginalTabellen, "FENBETO")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyFENBETOData As New SqlClient.SqlCommand
                cmdCopyFENBETOData.Connection = con
                cmdCopyFENBETOData.CommandType = CommandType.StoredProcedure
                cmdCopyFENBETOData.CommandText = "usp_IdentityNewFENBETOData"
                ' No @identity output is declared for this procedure.
                With cmdCopyFENBETOData.Parameters
                    .Add("@FENBETODataIdent", SqlDbType.Int)
                    .Add("@FENBETOMerkmalIdent", SqlDbType.Int)
                    .Add("@DatenQuelle", SqlDbType.TinyInt)
                    .Add("@DelFlag", SqlDbType.Bit)
                    .Add("@FENBETOIdent", SqlDbType.SmallInt)
                    .Add("@Wert", SqlDbType.Variant)
                    .Add("@WertMe", SqlDbType.VarChar, 20)
                    .Add("@WertRTB", SqlDbType.Text)
                End With
                If dsOriginalTabellen.Tables("FENBETO").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    ' After the loop this holds the FENBETOIdent of the last copied row. That value is
                    ' passed on when the feature text is formatted.
                    Dim intFENBETOIdent As Integer = 0
                    For Each rowOriginalFENBETO As DataRow In dsOriginalTabellen.Tables("FENBETO").Rows
                        With cmdCopyFENBETOData
                            intFENBETOIdent = rowOriginalFENBETO.Item("FENBETOIdent")
                            .Parameters("@FENBETODataIdent").Value = NewArtikelIdent
                            .Parameters("@FENBETOMerkmalIdent").Value = rowOriginalFENBETO.Item("FENBETOMerkmalIdent")
                            .Parameters("@DatenQuelle").Value = rowOriginalFENBETO.Item("DatenQuelle")
                            ' DelFlag is copied as read, so after the filter above it is 0 or
                            ' NULL.
                            .Parameters("@DelFlag").Value = rowOriginalFENBETO.Item("DelFlag")
                            .Parameters("@FENBETOIdent").Value = rowOriginalFENBETO.Item("FENBETOIdent")
                            .Parameters("@Wert").Value = rowOriginalFENBETO.Item("Wert")
                            .Parameters("@WertMe").Value = rowOriginalFENBETO.Item("WertMe")
                            .Parameters("@WertRTB").Value = rowOriginalFENBETO.Item("WertRTB")
                        End With
                        cmdCopyFENBETOData.ExecuteNonQuery()
                    Next
                    con.Close()
                    'Copy in Artikel aktualisieren
                    Dim viewFENBETOStd As New DataView(dsDatenPool.Tables("Artikel"))
                    viewFENBETOStd.Sort = "ArtikelIdent"
                    Dim indexFENBETOStd As Integer = viewFENBETOStd.Find(NewArtikelIdent)
                    If indexFENBETOStd <> -1 Then
                        viewFENBETOStd.Item(indexFENBETOStd).BeginEdit()
                        ' The list row's feature text is built from the new article ident and the
                        ' FENBETOIdent kept from the loop.
                        viewFENBETOStd.Item(indexFENBETOStd).Item("MerkmalText") = fctDBFormatSMLDC(NewArtikelIdent, intFENBETOIdent)
                        viewFENBETOStd.Item(indexFENBETOStd).EndEdit()
                    End If
                End If
            End If
            If chbNotizen.Checked Then '______________________________________________________________________________________________________________________Notizen Kopieren
                ' Notes are filtered on the article delete flag alone; their AdressenIdent and
                ' LieferantenIdent are kept, so a copied note stays linked to the same address and
                ' Lieferanten idents.
                cmd.CommandText = "SELECT * FROM tblNotizen WHERE ArtikelIdent = " & ArtikelIdent _
                & " AND (DelFlagArtikelIdent = 0 OR DelFlagArtikelIdent IS NULL)"
                Dim CountOriginalNotizen = da.Fill(dsOriginalTabellen, "Notizen")
                'Hinzufügen-Command für DBZugriffe initialisieren
                Dim cmdCopyNotizen As New SqlClient.SqlCommand
                cmdCopyNotizen.Connection = con
                cmdCopyNotizen.CommandType = CommandType.StoredProcedure
                cmdCopyNotizen.CommandText = "usp_IdentityNewNotizen"
                With cmdCopyNotizen.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int)
                    .Add("@ArtikelIdent", SqlDbType.Int)
                    .Add("@LieferantenIdent", SqlDbType.Int)
                    .Add("@Kurznotiz", SqlDbType.VarChar, 100)
                    .Add("@Notiz", SqlDbType.Text)
                    .Add("@identity", SqlDbType.Int)
                End With
                If dsOriginalTabellen.Tables("Notizen").Rows.Count > 0 Then 'Wenn Daten gefunden wurden
                    If con.State = ConnectionState.Closed Then con.Open()
                    For Each rowOriginalNotizen As DataRow In dsOriginalTabellen.Tables("Notizen").Rows
                        With cmdCopyNotizen
                            .Parameters("@AdressenIdent").Value = rowOriginalNotizen.Item("AdressenIdent")
                            .Parameters("@ArtikelIdent").Value = NewArtikelIdent
                            .Parameters("@LieferantenIdent").Value = rowOriginalNotizen.Item("LieferantenIdent")
                            .Parameters("@Kurznotiz").Value = rowOriginalNotizen.Item("Kurznotiz")
                            .Parameters("@Notiz").Value = rowOriginalNotizen.Item("Notiz")
                            .Parameters("@identity").Direction = ParameterDirection.Output
                        End With
                        ' The procedure fills @identity, which becomes the NotizenIdent of the
                        ' list row below; that is why the list row is built only after the insert.
                        cmdCopyNotizen.ExecuteNonQuery()

                        ' A new DataView over the shared Notizen table is made for each note;
                        ' AddNew starts a pending row that the EndEdit below commits into the
                        ' table.
                        Dim viewNoti As New DataView(dsDatenPool.Tables("Notizen"))
                        Dim rowview As DataRowView = viewNoti.AddNew
                        rowview.Item("NotizenIdent") = cmdCopyNotizen.Parameters("@identity").Value

                        'Artikeldaten
                        If IsDBNull(NewArtikelIdent) OrElse NewArtikelIdent = 0 Then
                            rowview.Item("ArtikelIdent") = 0
                            rowview.Item("ArtikelNummer") = ""
                        Else
                            rowview.Item("ArtikelIdent") = NewArtikelIdent
                            rowview.Item("ArtikelNummer") = fctSearchArtikelIdent(NewArtikelIdent)
                        End If
                        'Adresssdaten
                        If IsDBNull(rowOriginalNotizen.Item("AdressenIdent")) OrElse rowOriginalNotizen.Item("AdressenIdent") = 0 Then
                            rowview.Item("AdressenIdent") = 0
                            rowview.Item("AdressenNummer") = ""
                        Else
                            rowview.Item("AdressenIdent") = rowOriginalNotizen.Item("AdressenIdent")
                            rowview.Item("AdressenNummer") = fctSearchAdressenIdent(rowOriginalNotizen.Item("AdressenIdent"))
                        End If
                        'Lieferantendaten
                        If IsDBNull(rowOriginalNotizen.Item("LieferantenIdent")) OrElse rowOriginalNotizen.Item("LieferantenIdent") = 0 Then
                            rowview.Item("LieferantenIdent") = 0
                            rowview.Item("LieferantenNummer") = ""
                        Else
                            rowview.Item("LieferantenIdent") = rowOriginalNotizen.Item("LieferantenIdent")
                            rowview.Item("LieferantenNummer") = fctSearchLieferantenIdent(rowOriginalNotizen.Item("LieferantenIdent"))
                        End If

                        ' Only Kurznotiz goes into the list row; the long Notiz text is written to
                        ' the database only.
                        rowview.Item("Kurznotiz") = rowOriginalNotizen.Item("Kurznotiz")
                        ' The creation date is stored as a string with year, month and day
                        ' separated by dots, taken from the local clock rather than from the
                        ' database.
                        rowview.Item("DatenAnlageAm") = DateTime.Now.ToString("yyyy.MM.dd")
                        rowview.EndEdit()

                    Next
                    con.Close()
                End If
            End If
            ' Reached only when every ticked section has finished; the caller reads DirektAufruf
            ' and DirektaufrufArtikelIdent after the dialog returns Yes.
            DirektAufruf = chbDirektAufruf.Checked
            DirektaufrufArtikelIdent = NewArtikelIdent
            Me.DialogResult = Windows.Forms.DialogResult.Yes 'Vorgang als abgeschlossen kennzeichnen
            Me.Close()

        Catch ex As Exception
            ' The dialog stays open with DialogResult unset; a new OK click starts again with
            ' fresh datasets but the same NewArtikelIdent.
            Dim strMSGTitle As String = "Datenbankzugriff"
            Dim strMSGText() As String = {Me.Name, "btnOK_Click", _
                Err.Number.ToString, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strMSGText, strMSGTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' Runs on success, on error and on the Exit Sub after failed validation; the sections
            ' close the connection themselves, so this covers paths that end while it is open.
            If Not con Is Nothing Then con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the number must be rejected, so the caller stops on True. Whitespace-only
    ''' input counts as empty, and a number for which fctSearchArtikelNummer returns more than 0 is
    ''' rejected too; in both cases the text box gets the focus. If something throws, the error is
    ''' shown and the function ends without a Return, giving the Boolean default False, so the
    ''' caller goes on.
    ''' </summary>
    Public Function fctValidierung(ByVal ArtikelNummer As String) As Boolean
        Try
            If ArtikelNummer.Trim.Length = 0 Then
                MessageBox.Show("Die neue Artikelnummer ist leer!" & vbNewLine & vbNewLine _
                                & "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbArtikelnummer.Focus()
                Return True
            End If

            'Check ob Nummer schon vorhanden
            If fctSearchArtikelNummer(ArtikelNummer) > 0 Then
                MessageBox.Show("Die Artikelnummer ist schon vorhanden!" & vbNewLine & vbNewLine _
                                   & "Bitte den Eintrag überprüfen!", _
                                   "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbArtikelnummer.Focus()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            fctShowMessageError({Me.Name, "fctValidierung", _
                    Err.Number.ToString, Err.Description, _
                    "Fehler bei der Validierung"}, "Validierung", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function


    ''' <summary>
    ''' Applies the stored size and position only when the stored size is not empty; a 0 x 0 Size
    ''' counts as IsEmpty. On an error it stores a 0 x 0 size and sets bolSizeReset, so that closing
    ''' the form does not write the current size over it.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim sizIni As Size = fctReadSize("frmArtikelDuplizieren_Size", "A"c, Nothing)
            If Not sizIni.IsEmpty Then
                Me.Size = fctReadSize("frmArtikelDuplizieren_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmArtikelDuplizieren_Location", "A"c, Nothing)
            End If
        Catch ex As Exception
            Dim strMSGTitle As String = "Lesen Einstellungen"
            Dim strMSGText() As String = {Me.Name, "subLesenSettings", _
            Err.Number.ToString, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strMSGText, strMSGTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            subWriteSize("frmArtikelDuplizieren_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes size and position under the same keys the read uses; skipped for the rest of the
    ''' form's life once a read error has set bolSizeReset.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If Not bolSizeReset Then
                subWriteSize("frmArtikelDuplizieren_Size", Me.Size, "A"c, Nothing)
                subWritePoint("frmArtikelDuplizieren_Location", Me.Location, "A"c, Nothing)
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", _
                    Err.Number.ToString, Err.Description, _
                    "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Raised by btnAbbrechen and by a successful OK, as both end in Close, and by any other way of
    ''' closing the window, so the settings are written on every close path.
    ''' </summary>
    Private Sub frmArtikelDuplizieren_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            subSchreibenSettings()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "Form_Closing", _
                    Err.Number.ToString, Err.Description, _
                    "Probleme beim Schließen der Form"}, "Form Schließen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Only switches all boxes on; unchecking this box leaves the others as they are. chbVarianten
    ''' is set before APS, AR, KP and SP, so if it was off, its handler has enabled those four by
    ''' the time they are checked.
    ''' </summary>
    Private Sub chbAlleAktivieren_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlleAktivieren.CheckedChanged
        If chbAlleAktivieren.Checked Then
            chbMeStaffel.Checked = True
            chbVarianten.Checked = True
            chbAPS.Checked = True
            chbAR.Checked = True
            chbKP.Checked = True
            chbSP.Checked = True
            chbFENBETO.Checked = True
            chbNotizen.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' APS, AR, KP and SP can only be chosen together with Varianten: clearing Varianten clears and
    ''' disables all four, and setting it enables them again without checking them.
    ''' </summary>
    Private Sub chbVarianten_CheckedChanged(sender As Object, e As EventArgs) Handles chbVarianten.CheckedChanged
        If Not chbVarianten.Checked Then
            chbAPS.Checked = False
            chbAPS.Enabled = False
            chbAR.Checked = False
            chbAR.Enabled = False
            chbKP.Checked = False
            chbKP.Enabled = False
            chbSP.Checked = False
            chbSP.Enabled = False
        Else
            chbAPS.Enabled = True
            chbAR.Enabled = True
            chbKP.Enabled = True
            chbSP.Enabled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs after Form_Load, once the form is visible. With StrgNumKreisArtikelAutogenerate on, a
    ''' non-empty first element from fctNeueAutoNummerArray is passed with elements 2 to 5 to
    ''' subFehlerFalschesFormat and the box stays empty; otherwise element 1 becomes both the box
    ''' text and NewArtikelNummer. With the setting off, the user must type the number, and an empty
    ''' box is then rejected by fctValidierung.
    ''' </summary>
    Private Sub frmArtikelDuplizieren_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '_____________________________________________________________________________________AutoNummer für Kopie holen
        If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) Then
            txbArtikelnummer.Text = ""
            Dim AutoNummer() As String = fctNeueAutoNummerArray("Artikel")
            If AutoNummer(0) <> "" Then
                subFehlerFalschesFormat(AutoNummer(0), AutoNummer(2), AutoNummer(3), AutoNummer(4), AutoNummer(5))
            Else
                txbArtikelnummer.Text = AutoNummer(1)
                NewArtikelNummer = AutoNummer(1)
            End If
        Else
            txbArtikelnummer.Text = ""
            NewArtikelNummer = ""
        End If

    End Sub
End Class
