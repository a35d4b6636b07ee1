' Loads the program's lookup and working data from SQL Server into module-level DataSets that any
' form can read. Each loader first rebuilds the connection string with subAktuelleDatenbank and
' opens its own connection. It then points one stored-procedure command and one adapter at that
' connection and calls Fill once per table, changing only CommandText between calls. MakeDatenPool
' runs the lookup loaders, the working pool and the user pool in a fixed order and records that in
' bolDatenPoolExists. subDatenPool can reload a single group into the existing pool and adds
' computed display columns to the Adressen, Lieferanten and Artikel tables.
Option Compare Text
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo


''' <summary>
''' Option Compare Text above makes every = and Select Case comparison of strings in this module
''' case-insensitive, which affects both the group checks in subDatenPool and the column-name checks
''' in the expression routines.
''' </summary>
Module modDB
    'Variable für Datenquellen
    Public strConnectionString As String
    ''' <summary>
    ''' Holds the same connection string as strConnectionString; both are rewritten by every call of
    ''' subAktuelleDatenbank, which each loader in this module makes before it connects.
    ''' </summary>
    Public strAktuelleDatenbank As String

    'Ressourcendeklaration----------------------------------------------------------------------------------------------
    'Dataset's
    Public dsCrossRefAdressen As DataSet
    ''' <summary>
    ''' Each lookup DataSet is replaced by a new instance at the start of its loader, so a reference
    ''' taken from one of these fields before a reload keeps pointing at the earlier, unrefreshed
    ''' instance.
    ''' </summary>
    Public dsCrossRefArtikel As DataSet
    Public dsCrossRefZusatz As DataSet

    ''' <summary>
    ''' dsDatenPool is replaced only when subDatenPool runs with bolSync False; a sync call fills
    ''' the existing instance, so its tables, keys, expression columns and placeholder rows carry
    ''' over into the reload.
    ''' </summary>
    Public dsDatenPool As DataSet
    Public dsTempPool As DataSet
    Public dsSettingPool As DataSet
    Public dsAnwenderPool As DataSet

    'Daten für Logindialog
    Public BenutzerName As String = Nothing
    Public BenutzerPW As String = Nothing
    Public schreiben As String = Nothing
    Public lesen As String = Nothing
    ''' <summary>
    ''' Set True at the end of MakeDatenPool; while it is True, MakeDatenPool skips all loading
    ''' unless it is called with bolAktualisieren True.
    ''' </summary>
    Public bolDatenPoolExists As Boolean = False

    ' Füllen der CrossRef zu den Adressen---------------------------------------------------------------------------------------------
    Public Sub subCrossRefAdressen()

        ' Fills dsCrossRefAdressen with the address lookup tables. Each Fill call names its target
        ' table, which the adapter creates on first use. Errors are caught at three levels: the
        ' fill calls, the command setup and the connection. Each level shows fctShowMessageError
        ' with the module, method, error number and text. A failing procedure ends the fill
        ' sequence at that point, but the tables filled before it stay in the DataSet.
        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString

        Using conCrossRefAdressen As New SqlConnection

            Try
                conCrossRefAdressen.ConnectionString = strConnection
                ' A freshly created SqlConnection is always Closed, so this opens it on every
                ' call; an unreachable server or a rejected login raises here and goes to the
                ' outer Catch with the topic Datenbankverbindung.
                If conCrossRefAdressen.State = ConnectionState.Closed Then conCrossRefAdressen.Open()
                conCrossRefAdressen.StatisticsEnabled = False

                ' Replaced before the command is set up, so even when a fill fails the field holds
                ' a new DataSet containing only the tables loaded so far, not the previous one.
                dsCrossRefAdressen = New DataSet

                Using cmdCrossRefAdressen As New SqlCommand

                    Try
                        ' With StoredProcedure, each CommandText below is a procedure name; the
                        ' command has no parameters, so every procedure here is called without
                        ' arguments.
                        cmdCrossRefAdressen.CommandType = CommandType.StoredProcedure
                        cmdCrossRefAdressen.Connection = conCrossRefAdressen

                        ' The adapter's SelectCommand is the command above, so changing
                        ' CommandText between Fill calls is enough to switch procedures. The
                        ' adapter keeps its default MissingSchemaAction here, so these tables get
                        ' columns but no primary keys.
                        Using daCrossRefAdressen As New SqlDataAdapter(cmdCrossRefAdressen)

                            Dim intAnzRowsCrossRef As Integer

                            Try
                                'AdressArten
                                cmdCrossRefAdressen.CommandText = "usp_SelectAdressartenOption"
                                ' Fill returns the number of rows it added or refreshed; the count
                                ' lands in intAnzRowsCrossRef, which each following call
                                ' overwrites.
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Adressarten")

                                'Adressgruppen
                                cmdCrossRefAdressen.CommandText = "usp_SelectAdressgruppenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Adressgruppen")

                                'Adressstatus
                                cmdCrossRefAdressen.CommandText = "usp_SelectAdressstatusOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Adressstatus")

                                'Anreden
                                cmdCrossRefAdressen.CommandText = "usp_SelectAnredenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Anreden")
                                cmdCrossRefAdressen.CommandText = "usp_SelectAnredenAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "AnredenAPP")

                                'Briefanreden
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefanredenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Briefanreden")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefanredenOption"
                                ' Filling the same procedure under another table name gives an
                                ' independent copy of its rows. Sorting, filtering or editing
                                ' Briefanreden therefore leaves CopyOfBriefanreden and
                                ' CopyOfBriefanredenAA unchanged, and the same holds for the other
                                ' CopyOf tables.
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefanreden")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefanredenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefanredenAA")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefanredenAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "BriefanredenAPP")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefanredenAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefanredenAPP")

                                'Briefgrüße
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefgruesseOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Briefgruesse")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefgruesseOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefgruesse")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefgruesseOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefgruesseAA")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefgruesseAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "BriefgruesseAPP")
                                cmdCrossRefAdressen.CommandText = "usp_SelectBriefgruesseAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "CopyOfBriefgruesseAPP")

                                'Titel
                                cmdCrossRefAdressen.CommandText = "usp_SelectTitelOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Titel")
                                cmdCrossRefAdressen.CommandText = "usp_SelectTitelAPPOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "TitelAPP")


                                'Länder
                                cmdCrossRefAdressen.CommandText = "usp_SelectLaenderOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Laender")

                                'Orte
                                cmdCrossRefAdressen.CommandText = "usp_SelectOrteOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Orte")

                                'Orte_Plz
                                cmdCrossRefAdressen.CommandText = "usp_SelectOrte_PlzOption"
                                ' The Orte_Plz procedure fills a table named Postleitzahlen; the
                                ' next step uses a different procedure for PFPostleitzahlen.
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Postleitzahlen")

                                'Orte_Plz
                                cmdCrossRefAdressen.CommandText = "usp_SelectOrte_PFPlzOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "PFPostleitzahlen")

                                'Stammdaten (Banken)
                                cmdCrossRefAdressen.CommandText = "usp_SelectBankenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Banken")

                                'Hauptdaten (Adressen)
                                cmdCrossRefAdressen.CommandText = "usp_SelectAdressenOption"
                                ' Address rows go into AdressenCross, a separate table from the
                                ' Adressen table that subDatenPool loads into dsDatenPool.
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "AdressenCross")
                                cmdCrossRefAdressen.CommandText = "usp_SelectAdressenSMMulti"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "AdressenSMMulti")

                                cmdCrossRefAdressen.CommandText = "usp_SelectFENBETOAdressenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "FENBETOAdressen")

                                ' FENBETOArtikel is also loaded into dsCrossRefArtikel from the same
                                ' procedure. The two copies are separate tables.
                                cmdCrossRefAdressen.CommandText = "usp_SelectFENBETOArtikelOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "FENBETOArtikel")

                                cmdCrossRefAdressen.CommandText = "usp_SelectFENBETOLieferantenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "FENBETOLieferanten")

                                'Berufsbezeichnungen
                                cmdCrossRefAdressen.CommandText = "usp_SelectBerufsbezeichnungenOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Berufsbezeichnungen")

                                'Zustellungsvermerk-Cross
                                cmdCrossRefAdressen.CommandText = "usp_SelectZustellungsvermerkeOption"
                                intAnzRowsCrossRef = daCrossRefAdressen.Fill(dsCrossRefAdressen, "Zustellungsvermerke")

                                Dim Statistics As IDictionary = conCrossRefAdressen.RetrieveStatistics()
                                Dim intByteSend As Long = CLng(Statistics("BytesSent"))

                            Catch ex As Exception
                                Dim StrTopic As String = "Füllen des Dataset dsCrossRefAdressen"
                                ' Err.Number and Err.Description hold the error the Catch has just
                                ' handled, so the dialog reports the failing fill; StrTopic names
                                ' the stage that failed, which tells the three handlers of this
                                ' method apart.
                                fctShowMessageError({"modDB",
                                                     "subCrossRefAdressen",
                                                     CStr(Err.Number),
                                                     Err.Description,
                                                     "Fehler bei Datenbankzugriff"},
                                                    StrTopic,
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error,
                                                    MessageBoxDefaultButton.Button1)
                            End Try
                        End Using
                    Catch ex As Exception
                        Dim StrTopic As String = "Füllen des Dataset"
                        fctShowMessageError({"modDB",
                                             "subCrossRefAdressen",
                                             CStr(Err.Number),
                                             Err.Description,
                                             "Fehler bei Datenbankzugriff"},
                                            StrTopic,
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error,
                                            MessageBoxDefaultButton.Button1)
                    End Try
                End Using
            Catch ex As Exception
                Dim StrTopic As String = "Datenbankverbindung"
                fctShowMessageError({"modDB",
                                     "subCrossRefAdressen",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)
            Finally
                ' Runs after any Catch as well; together with the Using block, this releases the
                ' connection whether or not the fills succeeded.
                conCrossRefAdressen.Close()
            End Try

        End Using


    End Sub

    'Füllen der CrossRef zu den Artikeln---------------------------------------------------------------------------------------------

    Public Sub subCrossRefArtikel()

        ' Uses the same pattern as the address loader to fill dsCrossRefArtikel: a fresh
        ' connection, one reused command and adapter, one Fill per table name and three nested
        ' error handlers. Up to the MeAlleLBox step, the adapter keeps its default
        ' MissingSchemaAction, so those tables get no primary key from the source.
        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString

        Using conCrossRefArtikel As New SqlConnection

            Try
                conCrossRefArtikel.ConnectionString = strConnection
                If conCrossRefArtikel.State = ConnectionState.Closed Then conCrossRefArtikel.Open()
                conCrossRefArtikel.StatisticsEnabled = False


                dsCrossRefArtikel = New DataSet

                Using cmdCrossRefArtikel As New SqlCommand

                    Try
                        cmdCrossRefArtikel.CommandType = CommandType.StoredProcedure
                        cmdCrossRefArtikel.Connection = conCrossRefArtikel

                        Using daCrossRefArtikel As New SqlDataAdapter(cmdCrossRefArtikel)

                            Dim intAnzRowsCrossRef As Integer

                            Try

                                'Artikelstatus
                                cmdCrossRefArtikel.CommandText = "usp_SelectArtikelstatusOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "Artikelstatus")

                                'Warengruppen
                                cmdCrossRefArtikel.CommandText = "usp_SelectWarenGruppenOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "Warengruppen")

                                'FENBETO-Artikel
                                cmdCrossRefArtikel.CommandText = "usp_SelectFENBETOArtikelOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "FENBETOArtikel")

                                'MengeneinheitAlle
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeAlleOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeAlle")

                                'MengeneinheitFlaeche
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeFlaecheOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeFlaeche")

                                'MengeneinheitGewicht
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeGewichtOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeGewicht")

                                'MengeneinheitVolumen
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeVolumenOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeVolumen")

                                'MengeneinheitAnzahlpro
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeAlleOption"
                                ' MeAnzahlPro is a second, independent table filled from the same
                                ' procedure as MeAlle.
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeAnzahlPro")

                                'MengeneinheitEK
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeEKOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeEK")

                                'MengeneinheitVK
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeVKOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeVK")

                                'MengeneinheitKomplex
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeKomplex"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeKomplex")


                                'MengeneinheitLager
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeLagerOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeLager")

                                'Umsatzsteuer
                                cmdCrossRefArtikel.CommandText = "usp_SelectUmsatzsteuerOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "Umsatzsteuer")

                                cmdCrossRefArtikel.CommandText = "usp_SelectUmsatzsteuerAlle"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "UmsatzsteuerAlle")

                                'Artikel
                                cmdCrossRefArtikel.CommandText = "usp_SelectArtikelOption"
                                ' Article rows go into ArtikelCross, a separate table from the
                                ' Artikel table in dsDatenPool.
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "ArtikelCross")

                                'RabattVerfahren
                                cmdCrossRefArtikel.CommandText = "usp_SelectRabattVerfahrenOption"
                                ' subCrossRefZusatz also loads RabattVerfahren from this procedure
                                ' into dsCrossRefZusatz; the two are separate tables.
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "RabattVerfahren")

                                'PEGruppen
                                cmdCrossRefArtikel.CommandText = "usp_SelectPEGruppenOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "PEGruppen")

                                'Skonto Abrunden
                                cmdCrossRefArtikel.CommandText = "usp_SelectSkontoAbrundenOption"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "SkontoAbrunden")

                                'MengeneinheitAlle (für ListBox)
                                daCrossRefArtikel.MissingSchemaAction = MissingSchemaAction.AddWithKey
                                cmdCrossRefArtikel.CommandText = "usp_SelectMeAlleLBox"
                                intAnzRowsCrossRef = daCrossRefArtikel.Fill(dsCrossRefArtikel, "MeAlleLBox")

                                Dim Statistics As IDictionary = conCrossRefArtikel.RetrieveStatistics()
                                Dim intByteSend As Long = CLng(Statistics("BytesSent"))

                            Catch ex As Exception
                                Dim StrTopic As String = "Füllen des Dataset dsCrossRefArtikel"
                                fctShowMessageError({"modDB",
                                                     "subCrossRefArtikel",
                                                     CStr(Err.Number),
                                                     Err.Description,
                                                     "Fehler bei Datenbankzugriff"},
                                                    StrTopic,
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error,
                                                    MessageBoxDefaultButton.Button1)
                            End Try
                        End Using

                    Catch ex As Exception
                        Dim StrTopic As String = "Füllen des Dataset"
                        fctShowMessageError({"modDB",
                                             "subCrossRefArtikel",
                                             CStr(Err.Number),
                                             Err.Description,
                                             "Fehler bei Datenbankzugriff"},
                                            StrTopic,
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error,
                                            MessageBoxDefaultButton.Button1)
                    End Try

                End Using

            Catch ex As Exception
                Dim StrTopic As String = "Datenbankverbindung"
                fctShowMessageError({"modDB",
                                     "subCrossRefArtikel",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)
            Finally
                conCrossRefArtikel.Close()
            End Try

        End Using


    End Sub


    ' Füllen der restlichen CrossRef-----------------------------------------------------------------------------------------------

    Public Sub subCrossRefZusatz()

        ' Loads the remaining lookup tables into dsCrossRefZusatz, using the same connection,
        ' command and error-handling pattern as the other lookup loaders. The Catch texts end in
        ' 3, 2 and 1 from the innermost to the outermost handler, so the dialog shows whether a
        ' fill, the command setup or the connection failed.
        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString

        Using conCrossRefZusatz As New SqlConnection

            Try
                conCrossRefZusatz.ConnectionString = strConnection
                If conCrossRefZusatz.State = ConnectionState.Closed Then conCrossRefZusatz.Open()
                conCrossRefZusatz.StatisticsEnabled = False

                dsCrossRefZusatz = New DataSet

                Using cmdCrossRefZusatz As New SqlCommand

                    Try
                        cmdCrossRefZusatz.CommandType = CommandType.StoredProcedure
                        cmdCrossRefZusatz.Connection = conCrossRefZusatz

                        Using daCrossRefZusatz As New SqlDataAdapter(cmdCrossRefZusatz)

                            Dim intAnzRowsCrossRef As Integer

                            Try
                                'NotizenOptionArtikel
                                cmdCrossRefZusatz.CommandText = "usp_SelectNotizenOptionArtikel"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "NotizenArtikel")

                                'NotizenOptionAdressen
                                cmdCrossRefZusatz.CommandText = "usp_SelectNotizenOptionAdressen"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "NotizenAdressen")

                                'NotizenOptionLieferanten
                                cmdCrossRefZusatz.CommandText = "usp_SelectNotizenOptionLieferanten"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "NotizenLieferanten")

                                'RabattArtenOption
                                cmdCrossRefZusatz.CommandText = "usp_SelectRabattArtenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "RabattArten")

                                'RabattBasen
                                cmdCrossRefZusatz.CommandText = "usp_SelectRabattBasenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "RabattBasen")

                                'RabattVerfahren
                                cmdCrossRefZusatz.CommandText = "usp_SelectRabattVerfahrenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "RabattVerfahren")

                                'Skontos
                                cmdCrossRefZusatz.CommandText = "usp_SelectSkontosOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "Skontos")

                                'BuchungsStatus
                                cmdCrossRefZusatz.CommandText = "usp_SelectBuchungsStatusOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "BuchungsStatus")

                                'BuchungsArten
                                cmdCrossRefZusatz.CommandText = "usp_SelectBuchungsArtenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "BuchungsArten")

                                'PreisBasen
                                cmdCrossRefZusatz.CommandText = "usp_SelectPreisbasenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "PreisBasen")

                                'HauptGruppen
                                cmdCrossRefZusatz.CommandText = "usp_SelectFENBETOHauptgruppenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "FENBETOHauptgruppen")

                                'Ausrichtung
                                cmdCrossRefZusatz.CommandText = "usp_SelectAusrichtungenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "Ausrichtung")

                                'BoxTypen
                                cmdCrossRefZusatz.CommandText = "usp_SelectFENBETOBoxtypenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "BoxTypen")

                                'JournalTexte
                                cmdCrossRefZusatz.CommandText = "usp_SelectJournalTexteOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "JournalTexte")

                                'AnwenderDetails
                                cmdCrossRefZusatz.CommandText = "usp_SelectAnwenderDetailsOption"
                                ' This AnwenderDetails table comes from
                                ' usp_SelectAnwenderDetailsOption. subSettingPool and
                                ' subAnwenderPool each load their own AnwenderDetails table from
                                ' usp_SelectAnwenderdetailsKomplex into other DataSets.
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "AnwenderDetails")

                                'AnwenderZRNamen
                                cmdCrossRefZusatz.CommandText = "usp_SelectAnwenderZRNamenKomplex"
                                ' subAnwenderPool also fills AnwenderZRNamen from this procedure
                                ' into dsAnwenderPool; the two tables are independent.
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "AnwenderZRNamen")

                                'MahnTexte
                                cmdCrossRefZusatz.CommandText = "usp_SelectMahntexteOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "Mahntexte")

                                'WVBasen
                                cmdCrossRefZusatz.CommandText = "usp_SelectWVBasenOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "WVBasen")

                                'WVPrioritäten
                                cmdCrossRefZusatz.CommandText = "usp_SelectWVPrioOption"
                                intAnzRowsCrossRef = daCrossRefZusatz.Fill(dsCrossRefZusatz, "WVPrio")

                                Dim Statistics As IDictionary = conCrossRefZusatz.RetrieveStatistics()
                                Dim intByteSend As Long = CLng(Statistics("BytesSent"))

                            Catch ex As Exception
                                Dim StrTopic As String = "Füllen des Dataset dsCrossRefZusatz"
                                fctShowMessageError({"modDB",
                                                     "subCrossRefZusatz",
                                                     CStr(Err.Number),
                                                     Err.Description,
                                                     "Fehler bei Datenbankzugriff 3"},
                                                    StrTopic,
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error,
                                                    MessageBoxDefaultButton.Button1)
                            End Try
                        End Using

                    Catch ex As Exception
                        Dim StrTopic As String = "Füllen des Dataset"
                        fctShowMessageError({"modDB",
                                             "subCrossRefZusatz",
                                             CStr(Err.Number),
                                             Err.Description,
                                             "Fehler bei Datenbankzugriff 2"},
                                            StrTopic,
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error,
                                            MessageBoxDefaultButton.Button1)

                    End Try

                End Using

            Catch ex As Exception
                Dim StrTopic As String = "Datenbankverbindung"
                fctShowMessageError({"modDB",
                                     "subCrossRefZusatz",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff 1"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)
            Finally
                conCrossRefZusatz.Close()
            End Try

        End Using

    End Sub

    ' Füllen des gemeinsamen Datenpools das über viele Masken
    ' zugänglich ist---------------------------------------------------------------
    '
    Public Sub subDatenPool(Optional ByVal strGruppe As String = "",
                            Optional ByVal bolSync As Boolean = False,
                            Optional ByVal bolLeerRecord As Boolean = True)

        ' Loads the shared working tables into dsDatenPool. strGruppe picks where loading starts
        ' and, for a known group, where it stops. An empty or unrecognised value runs every
        ' section from Adressen down to Wiedervorlagen. bolSync False starts from a new DataSet;
        ' True fills the existing one. bolLeerRecord adds a placeholder row with ident 0 to the
        ' Adressen, Artikel and Lieferanten tables.
        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString

        Using conDatenPool As New SqlConnection

            Try
                conDatenPool.ConnectionString = strConnection
                If conDatenPool.State = ConnectionState.Closed Then conDatenPool.Open()
                conDatenPool.StatisticsEnabled = False

                ' If bolSync is True and dsDatenPool is still Nothing, there is no DataSet to
                ' fill, and the first Fill fails into the innermost Catch.
                If Not bolSync Then
                    dsDatenPool = New DataSet
                End If

                Using cmdDatenPool As New SqlCommand

                    Try
                        cmdDatenPool.CommandType = CommandType.StoredProcedure
                        cmdDatenPool.Connection = conDatenPool

                        Using daDatenPool As New SqlDataAdapter(cmdDatenPool)

                            ' AddWithKey makes every Fill below take primary keys from the source
                            ' schema. On a reload into an existing table, Fill then updates rows
                            ' whose key matches instead of appending duplicates. It can also mark
                            ' columns such as identity or computed ones read-only, which the loops
                            ' after the fills clear again.
                            daDatenPool.MissingSchemaAction = MissingSchemaAction.AddWithKey
                            Dim intAnzRows As Integer

                            Try
                                ' ToUpper makes the match independent of the caller's casing, and
                                ' each Case jumps to its section's label. ADRESSEN needs no jump
                                ' because that section comes next. Example: "Lieferanten" becomes
                                ' "LIEFERANTEN" and jumps to lblLieferanten, which loads the
                                ' table, its placeholder and its expression columns. The check
                                ' after it matches under Option Compare Text and jumps to
                                ' lblStatistik.
                                Select Case strGruppe.ToUpper
                                    Case "ADRESSEN"
                                    Case "ARTIKEL"
                                        GoTo lblArtikel
                                    Case "ALTERNATIVADRESSEN"
                                        GoTo lblAlternativAdressen
                                    Case "ANSPRECHPARTNER"
                                        GoTo lblAnsprechpartner
                                    Case "NOTIZEN"
                                        GoTo lblNotizen
                                    Case "LIEFERANTEN"
                                        GoTo lblLieferanten
                                    Case "RECHNUNGEN"
                                        GoTo lblRechnungen
                                    Case "GUTSCHRIFTEN"
                                        GoTo lblGutschriften
                                    Case "ANGEBOTE"
                                        GoTo lblAngebote
                                    Case "AUFTBEST"
                                        GoTo lblAuftBest
                                    Case "LIEFERSCHEINE"
                                        GoTo lblLieferscheine
                                    Case "BESTELLUNGEN"
                                        GoTo lblBestellungen
                                    Case "OFFENEPOSTEN"
                                        GoTo lblOffenePosten
                                    Case "LAGER"
                                        GoTo lblLager
                                    Case "MAHNUNGEN"
                                        GoTo lblMahnungen
                                    Case "WIEDERVORLAGEN"
                                        GoTo lblWiedervorlagen
                                    Case "ARTIKELVARIANTEN"
                                        GoTo lblArtikelVarianten
                                End Select

                                'Adressen
                                cmdDatenPool.CommandText = "usp_SelectAdressenDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Adressen")
                                'Constraints lösen
                                For Each columADR As DataColumn In dsDatenPool.Tables("Adressen").Columns
                                    ' Only columns without an Expression are made writable,
                                    ' because setting ReadOnly False on an expression column
                                    ' raises an error. This matters on a sync, when the LangName,
                                    ' KurzName and KurzNameNummer columns from an earlier load are
                                    ' already in the table.
                                    If columADR.Expression.Length <= 0 Then columADR.ReadOnly = False
                                Next

                                ' The placeholder row goes through a DataView: AddNew starts a new
                                ' row view, the assignments fill it and EndEdit commits it to the
                                ' Adressen table. Ident 0 is the value the expression columns test
                                ' to show the selection prompt instead of an address. Columns not
                                ' set here get their defaults or DBNull.
                                If bolLeerRecord Then
                                    If bolLeerRecord Then
                                        With New DataView(dsDatenPool.Tables("Adressen"))
                                            Dim drv As DataRowView = .AddNew
                                            drv("AdressenIdent") = 0
                                            drv("AdressenNummer") = "Leer"
                                            drv("Adresse") = "Leer"
                                            drv("Adresse2") = "Leer"
                                            drv("DelFlag") = 0
                                            drv.EndEdit()
                                        End With
                                    End If
                                End If

                                'Nachtrag für Feldexpression
                                subAdressenExpression()


                                ' Stops only an ADRESSEN request here; a full load falls through
                                ' into the article section.
                                If strGruppe = "ADRESSEN" Then GoTo lblStatistik

' A named group enters at its label and leaves at the check that ends its section, so it loads
' only that section; a full load passes through every label in turn.
lblArtikel:
                                'Artikel
                                cmdDatenPool.CommandText = "usp_SelectArtikelDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Artikel")
                                'Constraints lösen
                                For Each columARTI As DataColumn In dsDatenPool.Tables("Artikel").Columns
                                    ' Artikel uses the same Expression check as Adressen, because
                                    ' subArtikelExpression adds computed columns to this table on
                                    ' its first load.
                                    If columARTI.Expression.Length <= 0 Then columARTI.ReadOnly = False
                                Next

                                If bolLeerRecord Then
                                    If bolLeerRecord Then
                                        With New DataView(dsDatenPool.Tables("Artikel"))
                                            Dim drv As DataRowView = .AddNew
                                            ' Same placeholder pattern as Adressen;
                                            ' subArtikelExpression shows the selection prompt for
                                            ' ArtikelIdent 0.
                                            drv("ArtikelIdent") = 0
                                            drv("ArtikelNummer") = "Leer"
                                            drv("Artikelbezeichnung1") = "Leer"
                                            drv("Artikelbezeichnung2") = "Leer"
                                            drv("DelFlag") = 0
                                            drv.EndEdit()
                                        End With
                                    End If
                                End If

                                'Nachtrag für Feldexpression
                                subArtikelExpression()

                                If strGruppe = "ARTIKEL" Then GoTo lblStatistik

lblAlternativAdressen:
                                'AlternativAdressen
                                cmdDatenPool.CommandText = "usp_SelectAlternativAdressenDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "AlternativAdressen")
                                'Constraints lösen
                                For Each columAA As DataColumn In dsDatenPool.Tables("AlternativAdressen").Columns
                                    ' No expression columns are added to this table, so every
                                    ' column can be made writable without the Expression check
                                    ' used for Adressen; the same holds for the booking tables
                                    ' below.
                                    columAA.ReadOnly = False
                                Next

                                If strGruppe = "ALTERNATIVADRESSEN" Then GoTo lblStatistik

lblAnsprechpartner:
                                'Ansprechpartner
                                cmdDatenPool.CommandText = "usp_SelectAnsprechpartnerDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Ansprechpartner")
                                'Constraints lösen
                                For Each columNZ As DataColumn In dsDatenPool.Tables("Ansprechpartner").Columns
                                    columNZ.ReadOnly = False
                                Next

                                If strGruppe = "ANSPRECHPARTNER" Then GoTo lblStatistik

lblNotizen:
                                'Notizen
                                Try
                                    cmdDatenPool.CommandText = "usp_SelectNotizenDC"
                                    ' FillSchema with SchemaType.Source applies the source's
                                    ' column types, keys and constraints to Notizen before any
                                    ' rows arrive, so the Fill that follows checks its rows
                                    ' against them.
                                    daDatenPool.FillSchema(dsDatenPool, SchemaType.Source, "Notizen")


                                    intAnzRows = daDatenPool.Fill(dsDatenPool, "Notizen")
                                    'Constraints lösen
                                    For Each columNZ As DataColumn In dsDatenPool.Tables("Notizen").Columns
                                        columNZ.ReadOnly = False
                                    Next

                                Catch ex As ConstraintException
                                    ' Only a ConstraintException, such as a duplicate key, is
                                    ' caught here; it shows the exception text and loading
                                    ' continues with Lieferanten. Any other error leaves this
                                    ' block for the main Catch and ends the load.
                                    MessageBox.Show(ex.ToString)
                                End Try

                                If strGruppe = "NOTIZEN" Then GoTo lblStatistik

lblLieferanten:
                                'Lieferanten
                                cmdDatenPool.CommandText = "usp_SelectLieferantenDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Lieferanten")
                                'Constraints lösen
                                For Each COLLief As DataColumn In dsDatenPool.Tables("Lieferanten").Columns
                                    ' Lieferanten uses the same Expression check, because
                                    ' subLieferantenExpression adds computed columns to this table
                                    ' on its first load.
                                    If COLLief.Expression.Length <= 0 Then COLLief.ReadOnly = False
                                Next

                                If bolLeerRecord Then
                                    If bolLeerRecord Then
                                        ' The placeholder uses LieferantenIdent 0, the value the
                                        ' expressions in subLieferantenExpression test for the
                                        ' selection prompt.
                                        With New DataView(dsDatenPool.Tables("Lieferanten"))
                                            Dim drv As DataRowView = .AddNew
                                            drv("LieferantenIdent") = 0
                                            drv("LieferantenNummer") = "Leer"
                                            drv("Adresse") = "Leer"
                                            drv("Adresse2") = "Leer"
                                            drv("DelFlag") = 0
                                            drv.EndEdit()
                                        End With
                                    End If
                                End If

                                'Nachtrag für Feldexpression
                                subLieferantenExpression()
                                If strGruppe = "LIEFERANTEN" Then GoTo lblStatistik

lblRechnungen:
                                'Rechnungen
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_RechnungDC"
                                ' Each booking table comes from its own procedure; its key comes
                                ' only from what AddWithKey takes from the source.
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Rechnungen")
                                'Constraints lösen
                                For Each columRG As DataColumn In dsDatenPool.Tables("Rechnungen").Columns
                                    columRG.ReadOnly = False
                                Next

                                If strGruppe = "RECHNUNGEN" Then GoTo lblStatistik

lblGutschriften:
                                'Gutschriften
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_GutschriftDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Gutschriften")
                                'Constraints lösen
                                For Each columGS As DataColumn In dsDatenPool.Tables("Gutschriften").Columns
                                    columGS.ReadOnly = False
                                Next

                                If strGruppe = "GUTSCHRIFTEN" Then GoTo lblStatistik

lblAngebote:
                                'Angebote
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_AngebotDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Angebote")
                                'Constraints lösen
                                For Each columAGT As DataColumn In dsDatenPool.Tables("Angebote").Columns
                                    columAGT.ReadOnly = False
                                Next

                                If strGruppe = "ANGEBOTE" Then GoTo lblStatistik

lblAuftBest:
                                'AuftBest
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_AuftBestDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "AuftBest")
                                'Constraints lösen
                                For Each columAB As DataColumn In dsDatenPool.Tables("AuftBest").Columns
                                    columAB.ReadOnly = False
                                Next

                                If strGruppe = "AUFTBEST" Then GoTo lblStatistik

lblLieferscheine:
                                'Lieferscheine
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_LieferscheinDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Lieferscheine")
                                'Constraints lösen
                                For Each columLS As DataColumn In dsDatenPool.Tables("Lieferscheine").Columns
                                    columLS.ReadOnly = False
                                Next

                                If strGruppe = "LIEFERSCHEINE" Then GoTo lblStatistik

lblBestellungen:
                                'Bestellungen
                                cmdDatenPool.CommandText = "usp_SelectBuchungen_BestellungDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Bestellungen")
                                'Constraints lösen
                                For Each columBST As DataColumn In dsDatenPool.Tables("Bestellungen").Columns
                                    columBST.ReadOnly = False
                                Next

                                If strGruppe = "BESTELLUNGEN" Then GoTo lblStatistik

lblOffenePosten:
                                'OffenePosten
                                cmdDatenPool.CommandText = "usp_SelectOffenePostenDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "OffenePosten")

                                With dsDatenPool.Tables("OffenePosten")
                                    ' BuchungsIdent becomes the key after the fill, replacing
                                    ' whatever key the source gave. The assignment fails if the
                                    ' loaded rows hold duplicate or null BuchungsIdent values, and
                                    ' that error goes to the main Catch. On a later sync fill,
                                    ' this key decides which rows are refreshed.
                                    .PrimaryKey = {.Columns("BuchungsIdent")}
                                End With

                                'Constraints lösen
                                For Each columOP As DataColumn In dsDatenPool.Tables("OffenePosten").Columns
                                    columOP.ReadOnly = False
                                Next

                                If strGruppe = "OFFENEPOSTEN" Then GoTo lblStatistik

lblLager:
                                'Lager ()
                                cmdDatenPool.CommandText = "usp_SelectLagerDC"
                                ' Lager and LagerStrg come from separate procedures into separate
                                ' tables within the same section, so a LAGER request loads both.
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Lager")

                                cmdDatenPool.CommandText = "usp_SelectLagerStrgDC"
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "LagerStrg")
                                'Constraints lösen
                                For Each columLAS As DataColumn In dsDatenPool.Tables("LagerStrg").Columns
                                    columLAS.ReadOnly = False
                                Next

                                For Each columLA As DataColumn In dsDatenPool.Tables("Lager").Columns
                                    columLA.ReadOnly = False
                                Next
                                'Primärschlüssel für Lager setzen
                                With dsDatenPool.Tables("Lager")
                                    ' The key is whichever column usp_SelectLagerDC returns first,
                                    ' so changing that procedure's column order changes the key.
                                    .PrimaryKey = {dsDatenPool.Tables("Lager").Columns(0)}
                                End With

                                If strGruppe = "LAGER" Then GoTo lblStatistik

' The ?. operator skips the Clear when no Mahnungen table exists yet, as on a load into a new
' DataSet, because Tables returns Nothing for an unknown name.
lblMahnungen:
                                'Mahnungen
                                cmdDatenPool.CommandText = "usp_SelectMahnungenDC"
                                ' Emptied first: a sync Fill only updates and adds rows, so proposals the procedure dropped would stay.
                                dsDatenPool.Tables("Mahnungen")?.Clear()
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "Mahnungen")
                                'Primärschlüssel für Mahnungen setzen
                                With dsDatenPool.Tables("Mahnungen")
                                    ' MahnungIdent becomes the key after the fill; duplicate or
                                    ' null MahnungIdent values make this assignment fail into the
                                    ' main Catch.
                                    .PrimaryKey = {.Columns("MahnungIdent")}
                                End With
                                'Constraints lösen
                                For Each columMN As DataColumn In dsDatenPool.Tables("Mahnungen").Columns
                                    columMN.ReadOnly = False
                                Next

                                If strGruppe = "MAHNUNGEN" Then GoTo lblStatistik

lblArtikelVarianten:
                                'Artikelvarianten
                                cmdDatenPool.CommandText = "usp_SelectArtikelVariantenDC"
                                ' No loop clears read-only flags for ArtikelVarianten, so it keeps
                                ' whatever AddWithKey set from the source.
                                intAnzRows = daDatenPool.Fill(dsDatenPool, "ArtikelVarianten")

                                ' An ARTIKELVARIANTEN request stops here; a full load continues
                                ' into the Wiedervorlagen section, which sits after this one even
                                ' though its Case comes earlier in the Select.
                                If strGruppe = "ARTIKELVARIANTEN" Then GoTo lblStatistik

lblWiedervorlagen:
                                'Wiedervorlagen
                                Try
                                    cmdDatenPool.CommandText = "usp_SelectWiedervorlagenDC"
                                    intAnzRows = daDatenPool.Fill(dsDatenPool, "Wiedervorlagen")
                                    'Constraints lösen
                                    For Each columWV As DataColumn In dsDatenPool.Tables("Wiedervorlagen").Columns
                                        columWV.ReadOnly = False
                                    Next


                                    ' WiedervorlagenMulti is loaded inside the same Try, so a
                                    ' constraint error on Wiedervorlagen skips it; the local Catch
                                    ' then lets the method reach lblStatistik.
                                    cmdDatenPool.CommandText = "usp_SelectWiedervorlagenSMMulti"
                                    intAnzRows = daDatenPool.Fill(dsDatenPool, "WiedervorlagenMulti")
                                    'Constraints lösen
                                    For Each columWVM As DataColumn In dsDatenPool.Tables("WiedervorlagenMulti").Columns
                                        columWVM.ReadOnly = False
                                    Next

                                Catch ex As ConstraintException
                                    MessageBox.Show(ex.ToString)
                                End Try

                                If strGruppe = "WIEDERVORLAGEN" Then GoTo lblStatistik

lblStatistik:
                                ' Every named group jumps here, and a full load reaches this point
                                ' after Wiedervorlagen; the statistics are read into locals only.
                                Dim Statistics As IDictionary = conDatenPool.RetrieveStatistics()
                                Dim intByteSend As Long = CLng(Statistics("BytesSent"))

                            Catch ex As Exception
                                ' The full exception text is shown first, then the standard error
                                ' dialog. A failure here ends the load, leaving the tables filled
                                ' up to that point in dsDatenPool.
                                MessageBox.Show(ex.ToString)
                                Dim StrTopic As String = "Füllen des Dataset dsDatenPool"
                                fctShowMessageError({"modDB",
                                                     "subDatenPool",
                                                     CStr(Err.Number),
                                                     Err.Description,
                                                     "Fehler bei Datenbankzugriff 3"},
                                                    StrTopic,
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error,
                                                    MessageBoxDefaultButton.Button1)
                            End Try
                        End Using

                    Catch ex As Exception
                        Dim StrTopic As String = "Füllen des Dataset"
                        fctShowMessageError({"modDB",
                                             "subDatenPool",
                                             CStr(Err.Number),
                                             Err.Description,
                                             "Fehler bei Datenbankzugriff 2"},
                                            StrTopic,
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error,
                                            MessageBoxDefaultButton.Button1)

                    End Try

                End Using

            Catch ex As Exception
                Dim StrTopic As String = "Datenbankverbindung"
                fctShowMessageError({"modDB",
                                     "subDatenPool",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff 1"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)
            Finally
                conDatenPool.Close()
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Adds three computed string columns to the Adressen table of dsDatenPool, once per table
    ''' instance. The loop returns as soon as a LangName column exists, compared case-insensitively
    ''' under Option Compare Text, so a sync reload does not add the columns twice. Only LangName is
    ''' checked, so all three columns count as present when it is. Each column shows the selection
    ''' prompt for AdressenIdent 0, the placeholder row subDatenPool adds.
    ''' </summary>
    Public Sub subAdressenExpression()

        Try
            'Prüfen, ob Variable vorhanden 
            For Each column As DataColumn In dsDatenPool.Tables("Adressen").Columns
                If column.ColumnName = "LangName" Then Exit Sub
            Next
            'Variable nicht gefunden -> anlegen

            With dsDatenPool.Tables("Adressen")
                '------------------------------------------------------------
                '   Nachbearbeitung ohne Such-Index (für *.Text = ******)
                '------------------------------------------------------------
                'LongName  -> für Suchfunktionen ohne Index
                Dim dtcTemp As New DataColumn
                With dtcTemp

                    ' GetType with the full type name returns the String type, so each expression
                    ' result is stored as text.
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "LangName"
                    ' Example: Adresse "Alpha", Adresse2 DBNull, Strasse "Weg 1", Postleitzahl
                    ' "12345" and Ort "Beta" give "Alpha , Weg 1, 12345 Beta". ISNULL turns each
                    ' missing optional part into an empty string, so the remaining parts still
                    ' join.
                    .Expression = "iif " &
                                  "(AdressenIdent = 0, " &
                                  "' -- Bitte auswählen --', Adresse + ' ' + ISNULL(Adresse2,'') + ', ' " &
                                  "+ ISNULL(Strasse,'') + ', ' + ISNULL(Postleitzahl,'') + ' ' + ISNULL(Ort,''))"

                End With
                ' Columns.Add checks the expression against the table, so a column name here that
                ' the Adressen fill did not return raises an error that the Catch reports; columns
                ' added before that point stay in the table.
                .Columns.Add(dtcTemp)

                Dim dtcKurz As New DataColumn
                With dtcKurz
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzName"
                    ' For the same example row, KurzName is "Alpha ", where the trailing space
                    ' comes from the empty Adresse2.
                    .Expression = "iif " &
                                  "(AdressenIdent = 0, " &
                                  "' -- Bitte auswählen --', Adresse + ' ' + ISNULL(Adresse2,''))"

                End With
                .Columns.Add(dtcKurz)

                'Kurzname
                Dim dtcTex As New DataColumn
                With dtcTex

                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzNameNummer"
                    ' With AdressenNummer "A-100", the example row gives "Alpha  / A-100":
                    ' Adresse, a space, the empty Adresse2, then " / " and the number.
                    .Expression = "iif " &
                                  "(AdressenIdent = 0, " &
                                  "' -- Bitte auswählen --', Adresse + ' ' + ISNULL(Adresse2,'') + ' / ' " &
                                  "+ AdressenNummer)"

                End With
                .Columns.Add(dtcTex)

            End With


        Catch ex As Exception
            Dim StrTopic As String = "Expression"
            fctShowMessageError({"modDB",
                                 "subAdressenExpression",
                                 CStr(Err.Number),
                                 Err.Description,
                                 "Fehler beim Erstellen der dynamischen Feldern"},
                                StrTopic,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors subAdressenExpression for the Lieferanten table: it tests LieferantenIdent for the
    ''' placeholder and appends LieferantenNummer in KurzNameNummer. It also returns early when
    ''' LangName already exists, so only the first load of a table instance adds the columns.
    ''' </summary>
    Public Sub subLieferantenExpression()

        Try
            'Prüfen, ob Variable vorhanden 
            For Each column As DataColumn In dsDatenPool.Tables("Lieferanten").Columns
                If column.ColumnName = "LangName" Then Exit Sub
            Next
            'Variable nicht gefunden -> anlegen

            With dsDatenPool.Tables("Lieferanten")
                '------------------------------------------------------------
                '   Nachbearbeitung ohne Such-Index (für *.Text = ******)
                '------------------------------------------------------------
                'LongName  -> für Suchfunktionen ohne Index
                Dim dtcTemp As New DataColumn
                With dtcTemp
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "LangName"
                    ' For LieferantenIdent 0, the placeholder row from subDatenPool, each of these
                    ' columns reads " -- Bitte auswählen --" instead of the joined address.
                    .Expression = "iif " &
                                  "(LieferantenIdent = 0, " &
                                  "' -- Bitte auswählen --', Adresse + ' ' + ISNULL(Adresse2,'') + ', ' " &
                                  "+ ISNULL(Strasse,'') + ', ' + ISNULL(Postleitzahl,'') + ' ' + ISNULL(Ort,''))"

                End With
                .Columns.Add(dtcTemp)

                Dim dtcKurz As New DataColumn
                With dtcKurz
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzName"
                    .Expression = "iif " &
                                  "(LieferantenIdent = 0, " &
                                  "' -- Bitte auswählen --',Adresse + ' ' + ISNULL(Adresse2,''))"

                End With
                .Columns.Add(dtcKurz)

                'Kurzname
                Dim dtcTex As New DataColumn
                With dtcTex

                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzNameNummer"

                    .Expression = "iif " &
                      "(LieferantenIdent = 0, " &
                      "' -- Bitte auswählen --', Adresse + ' ' + ISNULL(Adresse2,'') + ' / ' " &
                      "+ LieferantenNummer)"
                End With
                .Columns.Add(dtcTex)

            End With


        Catch ex As Exception
            Dim StrTopic As String = "Expression"
            fctShowMessageError({"modDB",
                                 "subLieferantenExpression",
                                 CStr(Err.Number),
                                 Err.Description,
                                 "Fehler beim Erstellen der dynamischen Feldern"},
                                StrTopic,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Adds KurzBezeichnung and KurzBezeichnungNummer to the Artikel table. The guard looks only
    ''' for KurzBezeichnung, so a second call on the same table instance changes nothing. Example:
    ''' Artikelbezeichnung1 "Teil", Artikelbezeichnung2 DBNull and Artikelnummer "100" give "Teil "
    ''' and "Teil  / 100". ArtikelIdent 0 gives the selection prompt in both columns.
    ''' </summary>
    Public Sub subArtikelExpression()

        Try

            'Prüfen, ob Variable vorhanden 
            For Each column As DataColumn In dsDatenPool.Tables("Artikel").Columns
                If column.ColumnName = "KurzBezeichnung" Then Exit Sub
            Next
            'Variable nicht gefunden -> anlegen

            With dsDatenPool.Tables("Artikel")
                '------------------------------------------------------------
                '   Nachbearbeitung ohne Such-Index (für *.Text = ******)
                '------------------------------------------------------------
                'KurzName
                Dim dtcTemp As New DataColumn
                With dtcTemp

                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzBezeichnung"
                    .Expression = "iif " &
                                  "(ArtikelIdent = 0, " &
                                  "' -- Bitte auswählen --', Artikelbezeichnung1 + ' ' + ISNULL(Artikelbezeichnung2,''))"

                End With
                .Columns.Add(dtcTemp)


                'KurzName
                Dim dtcTex As New DataColumn
                With dtcTex

                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzBezeichnungNummer"
                    .Expression = "iif " &
                                  "(ArtikelIdent = 0, " &
                                  "' -- Bitte auswählen --', " &
                                  "Artikelbezeichnung1 + ' ' + ISNULL(Artikelbezeichnung2,'') + ' / ' + Artikelnummer)"

                End With
                .Columns.Add(dtcTex)

            End With


        Catch ex As Exception
            Dim StrTopic As String = "Expression"
            fctShowMessageError({"modDB",
                                 "subArtikelExpression",
                                 CStr(Err.Number),
                                 Err.Description,
                                 "Fehler beim Erstellen der dynamischen Feldern"},
                                StrTopic,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Public Sub subAktuelleDatenbank_2()

    End Sub

    ''' <summary>
    ''' Füllt die Variable strAktuelleDatenbank abhängig von den Einstellungen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subAktuelleDatenbank()

        ' Rebuilds both connection-string fields from scratch on every call. The server name comes
        ' from My.Settings.SQLServerName, the catalog is fixed, and SQL Server authentication is
        ' used. The user with projAnwenderIdent 1 connects as sa; every other user connects with
        ' projAnwenderLogInName. The password always comes from fctPsWrt. Because each loader
        ' calls this first, a change of user or server setting takes effect on the next load.
        Dim ConnectionStringBuilder As New System.Data.SqlClient.SqlConnectionStringBuilder
        With ConnectionStringBuilder
            .Item("Data Source") = My.Settings.SQLServerName
            .Item("Initial Catalog") = "ElroNix"
            ' With Integrated Security False, the server checks the User ID and Password set below
            ' instead of the Windows login.
            .Item("Integrated Security") = False
            .Item("User ID") = If(modUser.projAnwenderIdent = 1, "sa", modUser.projAnwenderLogInName)
            .Item("Password") = modFunktionen.fctPsWrt()
        End With

        strAktuelleDatenbank = ConnectionStringBuilder.ConnectionString

        strConnectionString = ConnectionStringBuilder.ConnectionString

    End Sub


    ''' <summary>
    ''' Füllt die untershiedlichen DatenPools.
    ''' Wird einmal nach dem starten des Programms aufgerufen; bolAktualisieren
    ''' kann die Werte aktualisieren -> Aufruf durch einen Anwender.
    ''' </summary>
    ''' <param name="bolAktualisieren"></param>
    ''' <remarks></remarks>
    Public Sub MakeDatenPool(Optional ByVal bolAktualisieren As Boolean = False)

        'Datenpool füllen: Ein Datenpool ist ein DataSet (eine Anzahl von Tabellen mit ihren Feldern).
        'Der Datenpool wird von einem oder mehreren Formularen verwendet.
        If Not bolDatenPoolExists Or bolAktualisieren = True Then

            ' Achtung, reihenfolge nicht verändern

            'ConnectionDatabase String aktuell halten
            subAktuelleDatenbank()

            'Daten füllen
            subCrossRefArtikel()

            ' The article lookups load first, then the address lookups, the remaining lookups, the
            ' full working pool and finally the user pool. Each step calls subAktuelleDatenbank
            ' again and catches its own errors, so a failing step shows its dialog and the
            ' sequence goes on with the next one. bolDatenPoolExists is set afterwards in either
            ' case.
            subCrossRefAdressen()

            subCrossRefZusatz()

            ' An empty group loads every section, bolSync False starts a new dsDatenPool, and True
            ' adds the placeholder rows.
            subDatenPool("", False, True)

            ' Benutzerpool
            subAnwenderPool()

            'Datenpool existiert 
            bolDatenPoolExists = True

        End If
    End Sub

    'Einstellungen der Benutzer
    Public daSettingPool As SqlDataAdapter
    ''' <summary>
    ''' subSettingPool creates new instances of these fields on every call and leaves them here for
    ''' other code. After that call the connection is closed, and SqlDataAdapter opens a closed
    ''' connection for a Fill or Update and closes it again afterwards.
    ''' </summary>
    Public cmdSettingPool As SqlCommand
    Public cmbSettingPool As SqlCommandBuilder
    Public conSettingPool As SqlConnection

    ''' <summary>
    ''' Fills dsSettingPool with three tables from two procedures on one command. AnwenderDetails is
    ''' filled first without parameters, then usp_SelectSettings runs twice with different parameter
    ''' values. Unlike the lookup loaders, it uses no Using blocks: the connection, command, adapter
    ''' and builder stay in module fields, and the connection is closed in Finally. MakeDatenPool
    ''' does not call it.
    ''' </summary>
    Public Sub subSettingPool()

        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString
        conSettingPool = New SqlConnection

        Try
            conSettingPool.ConnectionString = strConnection
            If conSettingPool.State = ConnectionState.Closed Then conSettingPool.Open()
            conSettingPool.StatisticsEnabled = False
            ' dsSettingPool is replaced before loading, so after a fill error it holds only the
            ' tables loaded up to that point.
            dsSettingPool = New DataSet

            cmdSettingPool = New SqlCommand
            Try
                cmdSettingPool.CommandType = CommandType.StoredProcedure
                cmdSettingPool.Connection = conSettingPool

                daSettingPool = New SqlDataAdapter(cmdSettingPool)
                ' The builder is tied to daSettingPool, whose SelectCommand is cmdSettingPool, so
                ' it works from whatever CommandText and parameters that command holds when update
                ' commands are generated.
                cmbSettingPool = New SqlCommandBuilder(daSettingPool)


                ' Variable für Zugriff auf Datenbank
                Dim intAnzRows As Integer


                Try
                    'Alle Settings
                    cmdSettingPool.CommandText = "usp_SelectAnwenderdetailsKomplex"
                    ' The command has no parameters yet at this point, so
                    ' usp_SelectAnwenderdetailsKomplex is called without arguments.
                    intAnzRows = daSettingPool.Fill(dsSettingPool, "AnwenderDetails")

                    'Settings
                    cmdSettingPool.CommandText = "usp_SelectSettings"
                    With cmdSettingPool
                        With .Parameters
                            ' cmdSettingPool is new on each call, so the parameters are added
                            ' exactly once; the next step only changes their values through Item,
                            ' which needs them to exist. Example: projAnwenderIdent 5 fills
                            ' AnwenderSets from usp_SelectSettings with 5 and "A".
                            .Add("@AnwenderIdent", SqlDbType.SmallInt).Value = modUser.projAnwenderIdent
                            .Add("@Bereich", SqlDbType.Char, 1).Value = "A"        'Anwender
                        End With
                    End With

                    ' Gruppe der Anwendersettings
                    intAnzRows = daSettingPool.Fill(dsSettingPool, "AnwenderSets")

                    'Settings
                    cmdSettingPool.CommandText = "usp_SelectSettings"
                    With cmdSettingPool
                        With .Parameters
                            ' The same parameters are reused for the system settings: ident 1 and
                            ' area "S" fill SystemSets whatever the current user is. The command
                            ' keeps these values afterwards, so a later Fill through daSettingPool
                            ' would read the system settings.
                            .Item("@AnwenderIdent").Value = 1
                            .Item("@Bereich").Value = "S"         'System
                        End With
                    End With

                    ' Gruppe der Systemsettings
                    intAnzRows = daSettingPool.Fill(dsSettingPool, "SystemSets")

                Catch ex As Exception
                    Dim StrTopic As String = "Füllen des Dataset dsSettingPool"
                    fctShowMessageError({"modDB",
                                         "subSettingPool",
                                         CStr(Err.Number),
                                         Err.Description,
                                         "Fehler bei Datenbankzugriff 3"},
                                        StrTopic,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
                End Try

            Catch ex As Exception
                Dim StrTopic As String = "Füllen des Dataset"
                fctShowMessageError({"modDB",
                                     "subSettingPool",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff 2"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)

            End Try

        Catch ex As Exception
            Dim StrTopic As String = "Datenbankverbindung"
            fctShowMessageError({"modDB",
                                 "subSettingPool",
                                 CStr(Err.Number),
                                 Err.Description,
                                 "Fehler bei Datenbankzugriff 1"},
                                StrTopic,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        Finally
            conSettingPool.Close()
        End Try
    End Sub

    ' Anwenderpool ----------------------------------------------------------------------------------------------------------------------------
    Public conAnwenderPool As SqlConnection
    ''' <summary>
    ''' Each of the four groups below gets its own command, adapter and builder in subAnwenderPool,
    ''' all sharing conAnwenderPool; they stay in these fields after the call.
    ''' </summary>
    Public daAPLizenzen As SqlDataAdapter
    Public cmdAPLizenzen As SqlCommand
    Public cmbAPLizenzen As SqlCommandBuilder

    Public daAPDetails As SqlDataAdapter
    Public cmdAPDetails As SqlCommand
    Public cmbAPDetails As SqlCommandBuilder

    Public daAPZR As SqlDataAdapter
    Public cmdAPZR As SqlCommand
    Public cmbAPZR As SqlCommandBuilder

    Public daAPZRNamen As SqlDataAdapter
    Public cmdAPZRNamen As SqlCommand
    Public cmbAPZRNamen As SqlCommandBuilder


    ''' <summary>
    ''' Fills dsAnwenderPool with the AnwenderLizenzen, AnwenderDetails, AnwenderZRNamen and
    ''' AnwenderZR tables for the current user. Four adapters and command builders are created and
    ''' kept in module fields, all on conAnwenderPool. The connection is closed once loading ends.
    ''' MakeDatenPool calls this as its last step, after the data pool.
    ''' </summary>
    Public Sub subAnwenderPool()

        subAktuelleDatenbank()

        Dim strConnection As String = strConnectionString
        conAnwenderPool = New SqlConnection

        Try
            conAnwenderPool.ConnectionString = strConnection
            If conAnwenderPool.State = ConnectionState.Closed Then conAnwenderPool.Open()
            conAnwenderPool.StatisticsEnabled = False
            dsAnwenderPool = New DataSet

            cmdAPLizenzen = New SqlCommand
            cmdAPDetails = New SqlCommand
            cmdAPZR = New SqlCommand
            cmdAPZRNamen = New SqlCommand

            Try
                'Anwenderlizenzen
                cmdAPLizenzen.CommandType = CommandType.StoredProcedure
                cmdAPLizenzen.Connection = conAnwenderPool

                daAPLizenzen = New SqlDataAdapter(cmdAPLizenzen)
                cmbAPLizenzen = New SqlCommandBuilder(daAPLizenzen)

                'AnwenderDetails
                cmdAPDetails.CommandType = CommandType.StoredProcedure
                cmdAPDetails.Connection = conAnwenderPool

                daAPDetails = New SqlDataAdapter(cmdAPDetails)
                cmbAPDetails = New SqlCommandBuilder(daAPDetails)

                'Anwender - Zugriffsrechte
                cmdAPZR.CommandType = CommandType.StoredProcedure
                cmdAPZR.Connection = conAnwenderPool

                daAPZR = New SqlDataAdapter(cmdAPZR)
                cmbAPZR = New SqlCommandBuilder(daAPZR)


                'AnwenderZRNamen
                cmdAPZRNamen.CommandType = CommandType.StoredProcedure
                cmdAPZRNamen.Connection = conAnwenderPool

                daAPZRNamen = New SqlDataAdapter(cmdAPZRNamen)
                cmbAPZRNamen = New SqlCommandBuilder(daAPZRNamen)


                ' Variable für Zugriff auf Datenbank
                Dim intAnzRows, intAnzRowsAPDetails, intAnzRowsAPZR, intAnzRowsAPZRNamen As Integer

                Try

                    'Anwenderlizenzen
                    cmdAPLizenzen.CommandText = "usp_SelectAnwenderLizenzen"
                    intAnzRows = daAPLizenzen.Fill(dsAnwenderPool, "AnwenderLizenzen")

                    'AnwenderDetails
                    cmdAPDetails.CommandText = "usp_SelectAnwenderdetailsKomplex"
                    ' AnwenderDetails must be filled before the reference check below, which
                    ' selects from it.
                    intAnzRowsAPDetails = daAPDetails.Fill(dsAnwenderPool, "AnwenderDetails")

                    'AnwenderZRNamen
                    cmdAPZRNamen.CommandText = "usp_SelectAnwenderZRNamenKomplex"
                    intAnzRowsAPZRNamen = daAPZRNamen.Fill(dsAnwenderPool, "AnwenderZRNamen")

                    'AnwenderZR
                    cmdAPZR.CommandText = "usp_SelectAnwenderZugriffsrechteKomplex"
                    With cmdAPZR
                        With .Parameters
                            ' Only cmdAPZR takes a parameter; the other three procedures run
                            ' without arguments.
                            .Add("@AnwenderIdent", SqlDbType.SmallInt).Value = modUser.projAnwenderIdent
                        End With
                    End With
                    intAnzRowsAPZR = daAPZR.Fill(dsAnwenderPool, "AnwenderZR")
                    ' ZRAlleVerweis/ZRRefVerweis read the rights rows of the user referred to (ZRAnwenderVerweis) here too
                    Dim drVerweis() As DataRow = dsAnwenderPool.Tables("AnwenderDetails").Select("ZRAnwenderVerweis > 1 AND AnwenderdetailsIdent = " & modUser.projAnwenderIdent)
                    ' Select filters AnwenderDetails by the current ident, and a reference value
                    ' of 0 or 1 counts as no reference. Example: if user 7's row has
                    ' ZRAnwenderVerweis 3, AnwenderZR is filled first with user 7's rows, then
                    ' with user 3's rows.
                    If drVerweis.Length > 0 Then
                        cmdAPZR.Parameters("@AnwenderIdent").Value = drVerweis(0)("ZRAnwenderVerweis")
                        ' The adapter fills AnwenderZR without keys under the default
                        ' MissingSchemaAction, so the referenced user's rows are appended after
                        ' the user's own rows, and the count adds up both fills. Only the first
                        ' matching detail row is used.
                        intAnzRowsAPZR += daAPZR.Fill(dsAnwenderPool, "AnwenderZR")
                    End If

                    ' Closes the connection as soon as loading succeeds; the Finally below closes
                    ' it again on the error paths.
                    conAnwenderPool.Close()

                Catch ex As Exception
                    Dim StrTopic As String = "Füllen des Dataset dsAnwenderPool"
                    fctShowMessageError({"modDB",
                                         "subAnwenderPool",
                                         CStr(Err.Number),
                                         Err.Description,
                                         "Fehler bei Datenbankzugriff 3"},
                                        StrTopic,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
                End Try

            Catch ex As Exception
                Dim StrTopic As String = "Füllen des Dataset"
                fctShowMessageError({"modDB",
                                     "subAnwenderPool",
                                     CStr(Err.Number),
                                     Err.Description,
                                     "Fehler bei Datenbankzugriff 2"},
                                    StrTopic,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1)

            End Try

        Catch ex As Exception
            Dim StrTopic As String = "Datenbankverbindung"
            fctShowMessageError({"modDB",
                                 "subAnwenderPool",
                                 CStr(Err.Number),
                                 Err.Description,
                                 "Fehler bei Datenbankzugriff 1"},
                                StrTopic,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        Finally
            conAnwenderPool.Close()
        End Try
    End Sub

    Public anzahlSetting As Integer
End Module
