Option Compare Text

Imports System.Data.SqlClient
Imports ElroNix.modDB
Imports ElroNix.modDialoge


Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Methodeninitialisierung"

    'subDBZugriff_FENBETO (Datenquelle_ut)
    'Holt die Unterpositionen zum Artikel vom Server.
    Sub subDBZugriff_FENBETO(ByVal intArtikelIdent As Integer, ByVal intFENBETOIdent As Integer, ByVal intQuelle As Integer)
        'Aufruf von SuB, um Strings für Abfragemodul zu füllen
        subAktuelleDatenbank()
        '-------------------------------------------------------------------------------------------------
        'Holen der Informationen über die Positionsnummern und deren Unterpositionen und Ersetzen der Werte
        'Ermitteln des Rohsmlstrings aus der Datenbank direkt nach der Verbindung zur DB
        '-------------------------------------------------------------------------------------------------
        'Datenbankabfrage wird direkt ausgeführt, da Beziehungen 1:n (Unterpositionen mehrere Merkmale), aber wer hier ist nur mit einem Datensatz
        Dim strRawFENBETO As String = Nothing
        Dim strFENBETOMerkmaleDaten As String = Nothing
        ' These fallback texts are used where a feature value or label is DBNull. Each placeholder
        ' kind has its own fallback.
        Dim strErsatzzeichenMerkmal As String = Nothing
        Dim strErsatzzeichenWert As String = Nothing
        Dim strErsatzzeichenMe As String = Nothing

        ' An ident of 0 or less skips both queries and empties the feature box, so that item gets
        ' no feature text.
        Try
            If intFENBETOIdent > 0 Then
                'SQLServer-Verbindungsobjekt instanzieren und Konfigurierungszeichenfolge mit den globalen Werten festschreiben
                'Data-Adapter auf der Abfrage aufsetzen, dem Dataset Name und dem Dataset im Datenquellenmodul einen Namen geben und Tabelle in den Datenadapter laden
                'Zugriff breitstellen
                Dim strConStr As String = strConnectionString


                ' The connection is kept in a form field. fctIncludeRecord reuses it, so it must
                ' be created here or elsewhere before that call.
                con = New SqlConnection

                con.ConnectionString = strConStr

                dsFENBETODataPlusMetaMulti = New DataSet

                cmd = New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure

                cmd.CommandText = "usp_SelectBuchungsDetailsSng_FENBETODataMeta"

                With cmd.Parameters
                    ' The article ident is sent as @FENBETODataIdent. The feature set ident and the
                    ' data source go as separate parameters.
                    .Add("@FENBETODataIdent", SqlDbType.Int).Value = intArtikelIdent
                    .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = intFENBETOIdent
                    ' intQuelle must fit the TinyInt range 0 to 255, and intFENBETOIdent must fit the
                    ' SmallInt range. A larger value fails when the command runs, and the Catch
                    ' below reports it.
                    .Add("@DatenQuelle", SqlDbType.TinyInt).Value = intQuelle
                End With

                daFENBETODataPlusMetaMulti = New SqlDataAdapter(cmd)
                ' AddWithKey also loads the primary key from the result, so the filled table
                ' enforces unique keys.
                daFENBETODataPlusMetaMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
                cmb = New SqlCommandBuilder(daFENBETODataPlusMetaMulti)

                ' Constraints are switched off while filling and on again afterwards. Switching
                ' them on checks all rows and throws if the result breaks the loaded key.
                dsFENBETODataPlusMetaMulti.EnforceConstraints = False
                intAnzahlFENBETODataPlusMetaMulti = daFENBETODataPlusMetaMulti.Fill(dsFENBETODataPlusMetaMulti, "FENBETODataPlusMeta")
                dsFENBETODataPlusMetaMulti.EnforceConstraints = True

                'Abfrage der Verkaufstexte zum Verkaufsartikel
                dsFENBETOSng = New DataSet
                ' cmd is replaced by a new command. The first adapter still holds the earlier
                ' command object.
                cmd = New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectFENBETOSng"

                With cmd.Parameters
                    .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = intFENBETOIdent
                End With

                daFENBETOSng = New SqlDataAdapter(cmd)
                daFENBETOSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
                cmb = New SqlCommandBuilder(daFENBETOSng)

                dsFENBETOSng.EnforceConstraints = False
                ' The count is only read locally. The template columns below come from whichever
                ' row is read last.
                Dim intAnzahlFENBETOSng As Integer = daFENBETOSng.Fill(dsFENBETOSng, "FENBETO")
                dsFENBETOSng.EnforceConstraints = True

                Dim dv As New DataView(dsFENBETOSng.Tables("FENBETO"))
                ' If the feature set returns several rows, the last row's template and fallback
                ' texts win.
                For Each drv As DataRowView In dv
                    'FENBETO-Table
                    strRawFENBETO = CStr(IIf(IsDBNull(drv.Item("MerkmaleDokument")), "", drv.Item("MerkmaleDokument")))
                    'Rückgabe des Wertes in der angefragten Spalte aus der Datenbanktabelle
                    strErsatzzeichenMerkmal = CStr(IIf(IsDBNull(drv.Item("ErsatzZeichenMerkmal")), "", drv.Item("ErsatzZeichenMerkmal")))
                    'Rückgabe des Wertes in der angefragten Spalte aus der Datenbanktabelle
                    strErsatzzeichenWert = CStr(IIf(IsDBNull(drv.Item("ErsatzZeichenWert")), "", drv.Item("ErsatzZeichenWert")))
                    'Rückgabe des Wertes in der angefragten Spalte aus der Datenbanktabelle
                    strErsatzzeichenMe = CStr(IIf(IsDBNull(drv.Item("ErsatzZeichenMe")), "", drv.Item("ErsatzZeichenMe")))
                Next

                'Mitgeben als Templatestrings für die Unterposition
                If strRawFENBETO IsNot Nothing AndAlso strRawFENBETO.Length > 0 Then

                    ' The template is copied, and every feature row then replaces its own
                    ' placeholders in that copy.
                    strFENBETOMerkmaleDaten = strRawFENBETO
                    Dim strMerkmalSuchName As String = Nothing

                    Dim dv2 As New DataView(dsFENBETODataPlusMetaMulti.Tables("FENBETODataPlusMeta"))
                    For Each drv2 As DataRowView In dv2
                        'Templates schreiben
                        strMerkmalSuchName = "<" & drv2.Item("FENBETOMerkmalNummer").trim & ">"
                        ' For feature number " 12 " the trimmed placeholders are "<12>", "<12.M>",
                        ' "<12.W>" and "<12.E>". The closing bracket keeps "<1>" from matching
                        ' inside "<12>". Values go into the RTF text as they are, so a backslash
                        ' or brace in a value is read as RTF markup.
                        strFENBETOMerkmaleDaten = strFENBETOMerkmaleDaten.Replace(strMerkmalSuchName, CStr(IIf(IsDBNull(drv2.Item("WertMe")) = True, strErsatzzeichenWert, drv2.Item("WertMe"))))

                        strMerkmalSuchName = "<" & drv2.Item("FENBETOMerkmalNummer").trim & ".M>"
                        ' ".M" takes the label text. A missing label falls back to the feature
                        ' fallback, not the value fallback.
                        strFENBETOMerkmaleDaten = strFENBETOMerkmaleDaten.Replace(strMerkmalSuchName, CStr(IIf(IsDBNull(drv2.Item("LabelText")) = True, strErsatzzeichenMerkmal, drv2.Item("LabelText"))))

                        strMerkmalSuchName = "<" & drv2.Item("FENBETOMerkmalNummer").trim & ".W>"
                        'Ersetzung des Templatestrings in Abhängigkeit von der Wert-Control-Art
                        If drv2.Item("BoxTyp") = 5 Or drv2.Item("BoxTyp") = 7 Then
                            ' Box types 5 and 7 take the rich-text value column. All other box
                            ' types take the plain value column.
                            strFENBETOMerkmaleDaten = strFENBETOMerkmaleDaten.Replace(strMerkmalSuchName, CStr(IIf(IsDBNull(drv2.Item("WertRTB")), strErsatzzeichenWert, drv2.Item("WertRTB"))))
                        Else
                            strFENBETOMerkmaleDaten = strFENBETOMerkmaleDaten.Replace(strMerkmalSuchName, CStr(IIf(IsDBNull(drv2.Item("Wert")), strErsatzzeichenWert, drv2.Item("Wert"))))
                        End If

                        strMerkmalSuchName = "<" & drv2.Item("FENBETOMerkmalNummer").trim & ".E>"
                        ' ".E" uses the same column as the plain placeholder but falls back to the
                        ' unit fallback text.
                        strFENBETOMerkmaleDaten = strFENBETOMerkmaleDaten.Replace(strMerkmalSuchName, CStr(IIf(IsDBNull(drv2.Item("WertMe")) = True, strErsatzzeichenMe, drv2.Item("WertMe"))))
                    Next

                    'Füllen der RTB-Felder in Abhängigkeit vom Aufruf
                    rtbMerkmale.Rtf = strFENBETOMerkmaleDaten
                ElseIf strRawFENBETO Is Nothing Then
                    rtbMerkmale.Rtf = ""
                End If
            Else
                rtbMerkmale.Rtf = ""
            End If

        Catch myException As Exception
            ' The raw exception text is shown first, then the formatted message. The user sees two
            ' dialogs.
            MessageBox.Show(myException.ToString)
            Dim strMessageTitle As String = "Datenbankzugriff FENBETO"
            Dim strMessage(4) As String
            strMessage(0) = Me.Name
            strMessage(1) = "subDBZugriff_FENBETO (Stamm, Data- und Meta-Daten"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strMessage, strMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub 'subDBZugriff_FENBETO

    'fctVKPreisermittlung
    'Ruft die VK-Preisermittlung für den Artikel auf
    Public Function fctVKPreisermittlung(ByVal intArtikelIdent As Integer, ByVal intAdressenIdent As Integer, ByVal strQualID1 As String, ByVal strQualID2 As String, ByVal dblMenge As Double, ByVal byteMeIdent As Byte, ByVal bolRabatt As Boolean, Optional ByVal bolQualID1_Aktiv As Boolean = True, Optional ByVal bolQualID2_Aktiv As Boolean = True) As Boolean
        'Aufruf der gespeicherten Prozedur für das VKPreisProcedure

        con.ConnectionString = strConnectionString

        ' This method has no Try, so connection or procedure errors reach the caller. A True
        ' result only means the procedure ran without throwing.
        Dim cmdVKPreis As New SqlCommand
        cmdVKPreis.Connection = con
        cmdVKPreis.CommandType = CommandType.StoredProcedure
        cmdVKPreis.CommandText = "usp_CompVKPreisErmittlung"

        With cmdVKPreis.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            ' Both qualifier parameters are declared VarChar with size 10.
            .Add("@QualID1", SqlDbType.VarChar, 10).Value = strQualID1

            .Add("@QualID2", SqlDbType.VarChar, 10).Value = strQualID2

            .Add("@Menge", SqlDbType.Decimal, 9).Value = dblMenge
            .Add("@MeIdent", SqlDbType.TinyInt).Value = byteMeIdent
            .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        If con.State = ConnectionState.Closed Then
            ' The connection is opened only when closed. It is closed again after the call.
            con.Open()
        End If
        Try
            cmdVKPreis.ExecuteNonQuery()
        Finally
            con.Close()
        End Try

        Return True

    End Function
#End Region

#Region "Datenbindung der Details"
    'subDataBindung_Details
    'Datenbinden Details, Hauptgruppen und Unterhauptgruppen an die jeweiligen Controls
    Sub subDatenBindung_Details()
        ' This binds every control once. Adding a binding for a property that is already bound
        ' throws, and a second call on the same form would end in the Catch.
        Try

            'Binding für die Ausgabe der Position
            bsDetailsSng = New BindingSource
            ' The data member is set before the data source, so the binding source attaches
            ' directly to the "Details" table.
            bsDetailsSng.DataMember = "Details"
            bsDetailsSng.DataSource = dsDetailsSng



            txbPosition.DataBindings.Add("Text", bsDetailsSng, "PositionsNummer", True, DataSourceUpdateMode.OnPropertyChanged)

            'FIllen Cmbox Artikelnummer je nach Produktgruppe
            If strAktion = "NEW" Then

                Dim dtb_Artikel As DataTable = Nothing
                dtb_Artikel = dsDatenPool.Tables("Artikel")


                ' The article table lives in a shared data pool. The column is added only if it is
                ' not already there, because adding it twice would throw.
                Dim bolVorhanden As Boolean = False
                For Each dcl As DataColumn In dtb_Artikel.Columns
                    If dcl.ColumnName.ToString = "NeueArtikelNummer" Then
                        bolVorhanden = True

                    End If
                Next

                If bolVorhanden = False Then

                    Dim NeueArtikelNummer As New DataColumn
                    With NeueArtikelNummer
                        .DataType = System.Type.GetType("System.String")
                        .ColumnName = "NeueArtikelNummer"
                        .MaxLength = "30"

                        Dim strExpression As String 'Neue Spalte, die Artikelnummer und Auswahltext verbindet
                        ' The row with ArtikelIdent 0 shows the selection prompt. Every other row
                        ' shows its article number.
                        strExpression = "iif(ArtikelIdent = 0, '-- Bitte auswählen --', ArtikelNummer)"
                        .Expression = strExpression
                    End With

                    'Spalten zur Tabelle des Datasets hinzufügen, damit expression der Spalten arbeitet
                    dtb_Artikel.Columns.Add(NeueArtikelNummer)

                End If

                Dim dv_Artikel As New DataView(dsDatenPool.Tables("Artikel"))
                dv_Artikel.Sort = "NeueArtikelNummer"
                With cbArtikelIdent
                    .BeginUpdate()
                    .DisplayMember = "NeueArtikelNummer" 'Sichtbarer Bereich der Box
                    .ValueMember = "ArtikelIdent" 'Unsichtbarer Bereich der Box
                    .DataSource = dv_Artikel 'wichtig: bei Query einer ganzen Tabelle und Bindung an eine Combox muss Die Referenz zu dieser Query auf DSet. Tabellennamen zeigen, sonst keine Daten
                    'Sichert die Ausgabe der Daten
                    .DataBindings.Add("SelectedValue", bsDetailsSng, "ArtikelIdent")

                    .EndUpdate()
                End With
                ' If the row's article ident matches no list entry, the prompt row with ident 0 is
                ' selected.
                If cbArtikelIdent.SelectedIndex = -1 Then
                    cbArtikelIdent.SelectedValue = 0
                End If

                cbArtikelIdent.DataBindings.Add("Text", bsDetailsSng, "Artikelnummer", True, DataSourceUpdateMode.OnPropertyChanged)

            Else
                txbArtikelnummer.DataBindings.Add("Text", bsDetailsSng, "Artikelnummer", True, DataSourceUpdateMode.OnPropertyChanged)
                txbQualID1.DataBindings.Add("Text", bsDetailsSng, "QualID1", True, DataSourceUpdateMode.OnPropertyChanged)
                txbQualID2.DataBindings.Add("Text", bsDetailsSng, "QualID2", True, DataSourceUpdateMode.OnPropertyChanged)
            End If

            txbArtikelbezeichnung1.DataBindings.Add("Text", bsDetailsSng, "Artikelbezeichnung1", True, DataSourceUpdateMode.OnPropertyChanged)
            txbArtikelbezeichnung2.DataBindings.Add("Text", bsDetailsSng, "Artikelbezeichnung2", True, DataSourceUpdateMode.OnPropertyChanged)

            ' This binding and the quantity binding below use the default update mode, so they
            ' write back on validation, not on every change.
            rtbMerkmale.DataBindings.Add("Rtf", bsDetailsSng, "Merkmale")
            rbOriginal.DataBindings.Add("Checked", bsDetailsSng, "InfoBasis", True, DataSourceUpdateMode.OnPropertyChanged)
            ' rbIntern is not bound. It is set once from rbOriginal's bound state at this moment
            ' and is not resynchronised later.
            If rbOriginal.Checked = True Then
                rbIntern.Checked = False
            Else
                rbIntern.Checked = True
            End If
            chbAlternativProdukt.DataBindings.Add("Checked", bsDetailsSng, "AlternativProdukt", True, DataSourceUpdateMode.OnPropertyChanged)
            chbDruckenMerkmale.DataBindings.Add("Checked", bsDetailsSng, "DruckenMerkmale", True, DataSourceUpdateMode.OnPropertyChanged)
            nbBuchMenge.DataBindings.Add("Text", bsDetailsSng, "Menge")

            'FIllen Cmbox
            Dim dv_ME As New DataView(dsCrossRefArtikel.Tables("MeAlle"))
            With cbVKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung" 'Sichtbarer Bereich der Box
                .ValueMember = "MeIdent" 'Unsichtbarer Bereich der Box
                .DataSource = dv_ME 'wichtig: bei Query einer ganzen Tabelle und Bindung an eine Combox muss Die Referenz zu dieser Query auf DSet. Tabellennamen zeigen, sonst keine Daten
                'Sichert die Ausgabe der Daten
                .DataBindings.Add("SelectedValue", bsDetailsSng, "MeIdent", True, DataSourceUpdateMode.OnPropertyChanged)
                .EndUpdate()
            End With
            'Auswahl über Index, wenn Suchnummer nicht hinterlegt
            If cbVKMe.SelectedIndex = -1 Then
                ' Falls back to the first unit in the list when the stored unit is not found.
                cbVKMe.SelectedIndex = 0
            End If

            'FIllen Cmbox
            Dim dv_LagerME As New DataView(dsCrossRefArtikel.Tables("MeAlle"))
            ' Only the list is set here. This box's selection is not bound to the item row.
            With cbLagerMe
                .BeginUpdate()
                .DisplayMember = "ME" 'Sichtbarer Bereich der Box
                .ValueMember = "MeIdent" 'Unsichtbarer Bereich der Box
                .DataSource = dv_LagerME 'wichtig: bei Query einer ganzen Tabelle und Bindung an eine Combox muss Die Referenz zu dieser Query auf DSet. Tabellennamen zeigen, sonst keine Daten
                .EndUpdate()
            End With
            'Auswahl über Index, wenn Suchnummer nicht hinterlegt
            If cbLagerMe.SelectedIndex = -1 Then
                cbLagerMe.SelectedIndex = 0
            End If

            nbPreisSTD.DataBindings.Add("Text", bsDetailsSng, "PreisSTD", True, DataSourceUpdateMode.OnPropertyChanged)

            'DirektrabattartIdent und Direktrabatt
            Dim dv_RabattArten As New DataView(dsCrossRefZusatz.Tables("RabattArten"))
            'Herausnehmen der RabattartIdent 0 aus der CBox
            dv_RabattArten.RowFilter = "RabattartIdent > 0"

            ' Ident 0 is filtered out. A row whose discount type is 0 finds no entry and gets the
            ' first listed type below.
            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "Rabattart" 'Sichtbarer Bereich der Box
                .ValueMember = "RabattartIdent" 'Unsichtbarer Bereich der Box
                .DataSource = dv_RabattArten 'wichtig: bei Query einer ganzen Tabelle und Bindung an eine Combox muss Die Referenz zu dieser Query auf DSet. Tabellennamen zeigen, sonst keine Daten
                .DataBindings.Add("SelectedValue", bsDetailsSng, "DirektrabattartIdent", True, DataSourceUpdateMode.OnPropertyChanged)
                .EndUpdate()
            End With

            If cbRabattArt.SelectedIndex = -1 Then
                cbRabattArt.SelectedIndex = 0
            End If

            nbRabatt.DataBindings.Add("Text", bsDetailsSng, "DirektRabatt", True, DataSourceUpdateMode.OnPropertyChanged)

            nbVerkaufsPreis.DataBindings.Add("Text", bsDetailsSng, "Preis", True, DataSourceUpdateMode.OnPropertyChanged)
            nbMwstSatz.DataBindings.Add("Text", bsDetailsSng, "UmsatzsteuerSatz", True, DataSourceUpdateMode.OnPropertyChanged)


            Dim dv_PEGruppe As New DataView(dsCrossRefArtikel.Tables("PEGruppen"))
            With cbPEGruppe
                .BeginUpdate()
                .DisplayMember = "PEGruppe"
                .ValueMember = "PEGruppenIdent"
                .DataSource = dv_PEGruppe
                .DataBindings.Add("SelectedValue", bsDetailsSng, "PEGruppenIdent", True, DataSourceUpdateMode.OnPropertyChanged)
                .EndUpdate()
            End With

            Dim dv_PeVerfahren As New DataView(dsCrossRefArtikel.Tables("RabattVerfahren"))
            With cbPEVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = dv_PeVerfahren
                .DataBindings.Add("SelectedValue", bsDetailsSng, "PEVerfahrenIdent", True, DataSourceUpdateMode.OnPropertyChanged)
                .EndUpdate()
            End With

            rtbKopfInfo.DataBindings.Add("Rtf", bsDetailsSng, "Kopfinfo", True, DataSourceUpdateMode.OnPropertyChanged)
            rtbFussInfo.DataBindings.Add("Rtf", bsDetailsSng, "Fussinfo", True, DataSourceUpdateMode.OnPropertyChanged)

            'Artikelbeschreibung
            rtbBeschreibung.DataBindings.Add("Rtf", bsDetailsSng, "Artikelbeschreibung", True, DataSourceUpdateMode.OnPropertyChanged)
            chbDruckenBeschreibung.DataBindings.Add("Checked", bsDetailsSng, "DruckenBeschreibung", True, DataSourceUpdateMode.OnPropertyChanged)

            'Bemerkung
            _10txbBemerkung.DataBindings.Add("Text", bsDetailsSng, "Bemerkung", True, DataSourceUpdateMode.OnPropertyChanged)

            chbAutoBestellung.DataBindings.Add("Checked", bsDetailsSng, "AutoBestellung", True, DataSourceUpdateMode.OnPropertyChanged)
            chbBuchungUnterbestand.DataBindings.Add("Checked", bsDetailsSng, "BuchungUnterbestand", True, DataSourceUpdateMode.OnPropertyChanged)
            chbAutoBestandsanpassung.DataBindings.Add("Checked", bsDetailsSng, "AutoBestandsanpassung", True, DataSourceUpdateMode.OnPropertyChanged)
            chbLagerhaltig.DataBindings.Add("Checked", bsDetailsSng, "Lagerhaltig", True, DataSourceUpdateMode.OnPropertyChanged)

            'Zusatzkosten
            chbSkonto.DataBindings.Add("Checked", bsDetailsSng, "Skonto")
            chbProvision.DataBindings.Add("Checked", bsDetailsSng, "Provision")

            chbSonderPreis.DataBindings.Add("Checked", bsDetailsSng, "SonderPreis")
            chbKategoriePreis.DataBindings.Add("Checked", bsDetailsSng, "KategoriePreis")
            chbKundenPreis.DataBindings.Add("Checked", bsDetailsSng, "KundenPreis")
            chbArtikelRabatt.DataBindings.Add("Checked", bsDetailsSng, "ArtikelRabatt")
            chbKundenRabatt.DataBindings.Add("Checked", bsDetailsSng, "KundenRabatt")
            chbKategorieRabatt.DataBindings.Add("Checked", bsDetailsSng, "KategorieRabatt")
            chbWarengruppenRabatt.DataBindings.Add("Checked", bsDetailsSng, "WarenGrpRabatt")
            chbAktionsRabatt.DataBindings.Add("Checked", bsDetailsSng, "AktionsRabatt")

            'Strangbearbeitung
            chbSW.DataBindings.Add("Checked", bsDetailsSng, "StrgSW", True, DataSourceUpdateMode.OnPropertyChanged)
            chbZS.DataBindings.Add("Checked", bsDetailsSng, "StrgZS", True, DataSourceUpdateMode.OnPropertyChanged)
            txbZSText.DataBindings.Add("Text", bsDetailsSng, "StrgZSText", True, DataSourceUpdateMode.OnPropertyChanged)

            chbTL.DataBindings.Add("Checked", bsDetailsSng, "StrgTL", True, DataSourceUpdateMode.OnPropertyChanged)
            nudTLDicke.DataBindings.Add("Text", bsDetailsSng, "StrgTLDicke", True, DataSourceUpdateMode.OnPropertyChanged)

            chbFT.DataBindings.Add("Checked", bsDetailsSng, "StrgFT", True, DataSourceUpdateMode.OnPropertyChanged)
            rtbFTBeschreibung.DataBindings.Add("Rtf", bsDetailsSng, "StrgFTBeschreibung", True, DataSourceUpdateMode.OnPropertyChanged)

            chbAS.DataBindings.Add("Checked", bsDetailsSng, "StrgAS", True, DataSourceUpdateMode.OnPropertyChanged)
            nudASHoehe.DataBindings.Add("Text", bsDetailsSng, "StrgASHoehe", True, DataSourceUpdateMode.OnPropertyChanged)

            'Lieferantenartikelnummer
            txbArtikelNrLieferant.DataBindings.Add("Text", bsDetailsSng, "ArtikelNrLieferant", True, DataSourceUpdateMode.OnPropertyChanged)

            chbBestandAngepasst.DataBindings.Add("Checked", bsDetailsSng, "BestandAngepasst", True, DataSourceUpdateMode.OnPropertyChanged)


        Catch myexception As Exception
            'Anzeigen der Fehlermeldung
            Dim strMessageTitle As String = "Datenbindung nicht möglich"
            Dim strMessage(4) As String
            strMessage(0) = Me.Name
            strMessage(1) = "subDatenBindung_Details"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Datenbindung für Details nicht möglich"
            fctShowMessageError(strMessage, strMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub 'subDatenBindung_Details

    'subDatenBindung_Hauptgruppen 
    'Datenbinden der Details an die jeweiligen Boxen
    Sub subDatenBindung_HG()
        Try
            'Datenquelle aufsetzen mit der DetailID als where, um 1:n-Beziehung von Details zu Items später zu gewährleisten
            bsBuchungsDetailsHGMulti = Nothing
            bsBuchungsDetailsHGMulti = New BindingSource
            bsBuchungsDetailsHGMulti.DataMember = "Hauptgruppen"
            bsBuchungsDetailsHGMulti.DataSource = dsBuchungsDetailsHGMulti

            'Für die Hauptgruppeninfomation im RTB muss KEINE Datenbindung stattfinden
            'In strDBZugriffMulti wird bei der Änderung der Hauptgruppe der Wert gefüllt

            'HG-Kombobox an das Datasource des Inhaltes und die jeweilige Spalte binden
            With cbHG
                ' Existing bindings are removed first so this method can run again when the main
                ' groups are reloaded.
                .DataBindings.Clear() 'Lösen der Bindung

                .BeginUpdate()
                .DisplayMember = "HGText"
                .ValueMember = "BuchDetailHGIdent"
                .DataSource = dsBuchungsDetailsHGMulti.Tables("Hauptgruppen") 'wichtig: bei Query einer ganzen Tabelle und Bindung an eine Combox muss Die Referenz zu dieser Query auf DSet. Tabellennamen zeigen, sonst keine Daten

                'Sichert die Ausgabe der Daten
                .EndUpdate()
                ' The selected value is bound after the list is in place, so the row's value can
                ' be matched against the loaded entries.
                .DataBindings.Add("SelectedValue", bsDetailsSng, "BuchungsDetailHGIdent")
            End With
            ' Falls back to the first main group when the row's group is not in the list.
            If cbHG.SelectedIndex = -1 Then cbHG.SelectedIndex = 0

            ' Both boxes use the same table object. They share one currency manager in the form's
            ' binding context, so selecting a group in one box moves the other to the same row.
            With cbHGKennung
                .BeginUpdate()
                .DisplayMember = "HGKennung"
                .ValueMember = "BuchDetailHGIdent"
                .DataSource = dsBuchungsDetailsHGMulti.Tables("Hauptgruppen")
                .EndUpdate()
            End With
            If cbHG.SelectedIndex = -1 Then cbHG.SelectedIndex = 0


        Catch myException As Exception
            Dim strMessageTitle As String = "Datenbindung"
            Dim strMessage(4) As String
            strMessage(0) = Me.Name
            strMessage(1) = "subDatenbindung_HG"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Datenbindung nicht möglich"
            fctShowMessageError(strMessage, strMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub 'subDatenbindung_HG

    'subDatenbindungArtikel
    Sub subDatenBindung_Artikel()
        'Datenquelle aufsetzen mit der DetailID als where, um 1:n-Beziehung von Details zu Items später zu gewährleisten
        bsArtikelSng = New BindingSource
        ' The article binding source is only prepared here. No control is bound to it in this
        ' method.
        bsArtikelSng.DataMember = "Artikel"
        bsArtikelSng.DataSource = dsArtikelSng

    End Sub 'subDatenbindungArtikel

#End Region

End Class
