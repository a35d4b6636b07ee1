' Builds and starts the data-center window: a stored procedure fills dsFENBETOOutBar, the group at
' index 1 of the outbar is rebuilt from those rows, and the last used group is reopened if the
' user holds its right. Load then restores layout and filter settings, disables every outbar and
' menu entry the user lacks a right for, and sets up the refresh and login timers. subDBZugriff
' must run before subMakeOutBar, because the latter reads the table the former fills.
' subLesenSettings and subSchreibenSettings read and write the same "A" keys. A failed read writes
' an empty size and sets bolSizeReset, which stops the write-back for the rest of the session.
' Under Option Compare Text, every string comparison in the file ignores letter case.
Option Compare Text

Imports sevSoft.OutBar
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports FktDruck

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices


Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    ' ##################################################
    ' ##################################################
    ' ##################################################
    Private Sub frmDataCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An exception in any step ends Load at once. Later steps, such as the rights-based
        ' disabling of entries, bolStart and the timers, are then skipped, and only the error
        ' message is shown.
        Try
            ' Demoversion?
            If Demo = True Then
                ' The expiry date is formatted as a two-digit day, a two-digit month and a
                ' four-digit year, separated by dots.
                Me.Text = "ElroNix (DatenCenter)  ---  Dies ist eine Demo-Version, gültig bis zum " & Demodatum.ToString("dd.MM.yyyy")
            Else
                Me.Text = "ElroNix (DatenCenter)"
            End If

            ' Uhrzeit einschalten
            timUhrzeit.Enabled = True

            ' Datenbankzugriff
            MakeDatenPool(False)

            ' Daten lesen
            subDBZugriff()

            ' Outbar einlesen
            subMakeOutBar()

            ' welche Gruppe war vor dem Schließen aktiv ?
            Dim strStartup As String = Nothing

            ' An empty saved value and the value "FENBETO" both fall back to "Adressen"; any other
            ' stored name is used as it is.
            If fctReadString("frmDataCenter_LetzteGruppe", "A"c, Nothing) = "" Or fctReadString("frmDataCenter_LetzteGruppe", "A"c, Nothing) = "FENBETO" Then
                ' Reached when the stored group is empty or equals "FENBETO" in any letter case.
                ' The setting is read once or twice for the test and, in the other branch, once
                ' more.
                strStartup = "Adressen"
            Else
                ' A name saved by an earlier session is taken over unchecked. It only takes effect
                ' if it matches one of the cases below.
                strStartup = fctReadString("frmDataCenter_LetzteGruppe", "A"c, Nothing)
            End If

            'Übersicht anzeigen mit Zugriffsrechteauswertung
            Dim bolUserNurFENBETO As Boolean = True
            ' Under Option Compare Text these cases match regardless of letter case. A name that
            ' matches no case leaves bolUserNurFENBETO True, sets no GroupStartUp and checks no entry,
            ' yet is still passed to subOverview_Show.
            Select Case strStartup
                ' Each case has the same shape. The right is tested first; without it, Exit Select
                ' skips both the start group and the checkmark, and the overview is not shown.
                ' Example: "Rechnungen" with the VK_RG right sets GroupStartUp 4, checks
                ' Verkauf/Rechnungen and shows the overview; without the right, nothing is shown.
                Case "Adressen"
                    If Not ZRAlle("SD_ADR", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    ' The number set here is paired with the group whose entry is checked in the
                    ' next line: 1 for Stammdaten, 3 for Referenzen, 4 for Verkauf, 5 for Einkauf
                    ' and 6 for Finanzen.
                    OutBar.GroupStartUp = 1
                    OutBar.GroupItems("Stammdaten").MenuItems("Adressen").SetChecked(True)

                Case "Artikel"
                    If Not ZRAlle("SD_ART", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 1
                    OutBar.GroupItems("Stammdaten").MenuItems("Artikel").SetChecked(True)

                Case "Lieferanten"
                    If Not ZRAlle("SD_LIEF", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 1
                    OutBar.GroupItems("Stammdaten").MenuItems("Lieferanten").SetChecked(True)

                Case "Notizen"
                    If Not ZRAlle("RV_NOT", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 3
                    OutBar.GroupItems("Referenzen").MenuItems("Notizen").SetChecked(True)

                Case "AlternativAdressen"
                    If Not ZRAlle("RV_AA", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 3
                    OutBar.GroupItems("Referenzen").MenuItems("AlternativAdressen").SetChecked(True)

                Case "Ansprechpartner"
                    If Not ZRAlle("RV_AP", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 3
                    OutBar.GroupItems("Referenzen").MenuItems("Ansprechpartner").SetChecked(True)

                Case "Lager"
                    If Not ZRAlle("RV_LAVAR", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 3
                    OutBar.GroupItems("Referenzen").MenuItems("Lager").SetChecked(True)

                Case "Wiedervorlagen"
                    If Not ZRAlle("RV_WV", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 3
                    OutBar.GroupItems("Referenzen").MenuItems("Wiedervorlagen").SetChecked(True)

                Case "Rechnungen"
                    If Not ZRAlle("VK_RG", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 4
                    OutBar.GroupItems("Verkauf").MenuItems("Rechnungen").SetChecked(True)

                Case "Gutschriften"
                    If Not ZRAlle("VK_GS", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 4
                    OutBar.GroupItems("Verkauf").MenuItems("Gutschriften").SetChecked(True)

                Case "Angebote"
                    If Not ZRAlle("VK_AG", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 4
                    OutBar.GroupItems("Verkauf").MenuItems("Angebote").SetChecked(True)

                Case "Lieferscheine"
                    If Not ZRAlle("VK_LS", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 4
                    OutBar.GroupItems("Verkauf").MenuItems("Lieferscheine").SetChecked(True)

                Case "AuftBest"
                    If Not ZRAlle("VK_AGB", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 4
                    OutBar.GroupItems("Verkauf").MenuItems("AuftBest").SetChecked(True)

                Case "Bestellungen"
                    If Not ZRAlle("EK_BG", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 5
                    OutBar.GroupItems("Einkauf").MenuItems("Bestellungen").SetChecked(True)

                Case "OffenePosten"
                    If Not ZRAlle("FI_OP", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 6
                    OutBar.GroupItems("Finanzen").MenuItems("OffenePosten").SetChecked(True)

                Case "Mahnungen"
                    If Not ZRAlle("FI_MN", "NOZR", False) Then bolUserNurFENBETO = False : Exit Select
                    OutBar.GroupStartUp = 6
                    OutBar.GroupItems("Finanzen").MenuItems("Mahnungen").SetChecked(True)


            End Select

            ' Runs only while no right check in the Select above has failed. The start name and
            ' False are handed on together.
            If bolUserNurFENBETO Then subOverview_Show(strStartup, False)

            ' Kombifelder
            subKombifelder()

            ' Einstellungen lesen
            subLesenSettings()

            ' Filteranzeige
            subFilterAnzeige("")
            subPosAnzahlAnzeige()

            ' Steuerelemente Format
            subControlStyle(Me, False, False)

            ' Name in Statusleiste anzeigen
            sstDataCenter_tsslAnwender.Text = "Anwender: " & Anwender

            ' 1. Start beendet
            bolStart = True

            'Zugriffsrechte auswerten Outbar parent

            If Not ZRAlle("SD_ART", "NOZR", False) Then OutBar.GroupItems("Stammdaten").MenuItems("Artikel").Enabled = False
            ' Each entry is disabled under the same right code that the start-up Select tests for
            ' it. This runs whatever group was opened, so an entry that was checked above can
            ' still be disabled when its right is missing.
            If Not ZRAlle("SD_ADR", "NOZR", False) Then OutBar.GroupItems("Stammdaten").MenuItems("Adressen").Enabled = False
            If Not ZRAlle("SD_LIEF", "NOZR", False) Then OutBar.GroupItems("Stammdaten").MenuItems("Lieferanten").Enabled = False
            ' Without the "FENBETO" right, every entry in the group keyed "FENBETO" is disabled.
            If Not ZRAlle("FENBETO", "NOZR", False) Then
                ' The loop disables every menu item of this group, including the headings and
                ' entries that subMakeOutBar added.
                Dim goFENBETOGruppe As sevSoft.OutBar.GroupItem
                goFENBETOGruppe = OutBar.GroupItems("FENBETO")
                ' Each item is set through a fresh lookup of the group by key and the item's
                ' Index, not through the loop variable.
                For Each item As sevSoft.OutBar.MenuItem In goFENBETOGruppe.MenuItems
                    OutBar.GroupItems("FENBETO").MenuItems(item.Index).Enabled = False
                Next
                goFENBETOGruppe = Nothing
            End If

            ' Referenzen entries use the RV_ codes, Verkauf the VK_ codes, Einkauf EK_BG and
            ' Finanzen the FI_ codes, matching the Select above.
            If Not ZRAlle("RV_NOT", "NOZR", False) Then OutBar.GroupItems("Referenzen").MenuItems("Notizen").Enabled = False
            If Not ZRAlle("RV_AA", "NOZR", False) Then OutBar.GroupItems("Referenzen").MenuItems("AlternativAdressen").Enabled = False
            If Not ZRAlle("RV_AP", "NOZR", False) Then OutBar.GroupItems("Referenzen").MenuItems("Ansprechpartner").Enabled = False
            If Not ZRAlle("RV_LAVAR", "NOZR", False) Then OutBar.GroupItems("Referenzen").MenuItems("Lager").Enabled = False
            If Not ZRAlle("RV_WV", "NOZR", False) Then OutBar.GroupItems("Referenzen").MenuItems("Wiedervorlagen").Enabled = False

            If Not ZRAlle("VK_RG", "NOZR", False) Then OutBar.GroupItems("Verkauf").MenuItems("Rechnungen").Enabled = False
            If Not ZRAlle("VK_GS", "NOZR", False) Then OutBar.GroupItems("Verkauf").MenuItems("Gutschriften").Enabled = False
            If Not ZRAlle("VK_AG", "NOZR", False) Then OutBar.GroupItems("Verkauf").MenuItems("Angebote").Enabled = False
            If Not ZRAlle("VK_LS", "NOZR", False) Then OutBar.GroupItems("Verkauf").MenuItems("Lieferscheine").Enabled = False
            If Not ZRAlle("VK_AGB", "NOZR", False) Then OutBar.GroupItems("Verkauf").MenuItems("AuftBest").Enabled = False

            If Not ZRAlle("EK_BG", "NOZR", False) Then OutBar.GroupItems("Einkauf").MenuItems("Bestellungen").Enabled = False

            If Not ZRAlle("FI_OP", "NOZR", False) Then OutBar.GroupItems("Finanzen").MenuItems("OffenePosten").Enabled = False
            If Not ZRAlle("FI_MN", "NOZR", False) Then OutBar.GroupItems("Finanzen").MenuItems("Mahnungen").Enabled = False

            ' These two entries are items of the form's menu strip, not the outbar, and have their
            ' own right codes.
            If Not ZRAlle("NOT", "NOZR", False) Then mstDC_Zusatzinfo_miNotizenGlobal.Enabled = False
            If Not ZRAlle("WVAlle", "NOZR", False) Then mstDC_Zusatzinfo_miWiedervorlagen.Enabled = False
            ' The setting is compared case-insensitively because of Option Compare Text. Only in
            ' this branch is the refresh button shown and the refresh values read.
            If My.Settings.SMU = "MU63" Then
                btnRefresh.Visible = True
                subInitMU()
                ' The refresh flag and cycle are read with the "S"c selector, while the window
                ' values elsewhere in this file use "A"c.
                RefreshAktiv = subReadBoolean("StrgRefreshAktiv", "S"c, Nothing)
                RefreshZyklus = fctReadInt16("StrgRefreshZyklus", "S"c, Nothing)
                ' The stored cycle is in seconds, so 30 gives 30000 ms. The Windows Forms Timer
                ' rejects a cycle of 0 or less, so the interval is then left unset and the timer
                ' stays off.
                If RefreshZyklus > 0 Then timRefreshTimer.Interval = RefreshZyklus * 1000
                timRefreshTimer.Enabled = RefreshAktiv AndAlso RefreshZyklus > 0
            Else
                ' The fields are reset as well, so no value from earlier in the session keeps the
                ' timer running.
                btnRefresh.Visible = False
                RefreshAktiv = False
                RefreshZyklus = 0
                timRefreshTimer.Enabled = False
            End If

            ' The current time is stored for projAnwenderIdent before timLogInAktivTime is
            ' started.
            fctSetLogInAktivCurrentTime(projAnwenderIdent)
            timLogInAktivTime.Enabled = True

        Catch ex As Exception
            Const ERRMSG_METH_TITLE As String = "DatenCenter-Übersicht"
            ' The array holds the form name, the method, the VB error number and description, and
            ' a user-facing text. Every Catch in this file passes this same order to
            ' fctShowMessageError.
            Dim strITMsg() As String = {Me.Name, "Load", Err.Number, Err.Description, "Fehler beim Starten der DatenCenter-Übersicht"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the group at index 1 anew with one disabled bold heading per main group and one entry
    ''' per list group from dsFENBETOOutBar. Needs subDBZugriff to have filled "FENBETOOutBar" first, as
    ''' Load does; otherwise Tables("FENBETOOutBar") is Nothing and the error ends in the Catch.
    ''' </summary>
    Public Sub subMakeOutBar()
        Try
            Dim miGroup As GroupItem
            Dim rowFENBETOOutbar As DataRow

            ' BeginUpdate is paired with EndUpdate both after the loop and in the Catch, so a
            ' failing row does not leave the bar in update mode.
            OutBar.BeginUpdate()

            miGroup = OutBar.GroupItems(1)
            ' The group is cleared first, so calling this again after a reload does not add
            ' entries twice.
            miGroup.MenuItems.Clear()

            ' Starting at -1 lets the first row always get a heading. A heading is added each time
            ' HauptgruppenIdent differs from the previous row's value, so the rows must arrive
            ' grouped. Example: idents 5, 5, 7 give heading, entry, entry, heading, entry, whereas
            ' 5, 7, 5 would repeat the heading for 5.
            Dim intHauptgruppenIdent As Integer = -1 ' Sprunganzeige prüfen
            Dim intSuchzähler As Integer = -1
            Dim miHauptgruppe As sevSoft.OutBar.MenuItem
            For Each rowFENBETOOutbar In dsFENBETOOutBar.Tables("FENBETOOutBar").Rows
                If rowFENBETOOutbar("HauptgruppenIdent") <> intHauptgruppenIdent Then
                    miHauptgruppe = New sevSoft.OutBar.MenuItem
                    With miHauptgruppe
                        ' The heading takes its Tag and Key from the first row of its main group.
                        .Tag = rowFENBETOOutbar("FENBETOIdent")
                        .Text = rowFENBETOOutbar("HauptGruppe")
                        .Key = rowFENBETOOutbar("FENBETOIdent")
                        .ToolTipTitle = "Hauptgruppe"
                        .ToolTipText = rowFENBETOOutbar("HauptGruppe")
                        .ToolTipIcon = ToolTipIcon.Info
                        .FontBold = True
                        .Visible = True
                        ' Headings are bold and disabled, so they only label the entries below
                        ' them.
                        .Enabled = False
                    End With
                    miGroup.MenuItems.Add(miHauptgruppe)
                    ' Remembering the ident stops further rows of the same main group from adding
                    ' another heading.
                    intHauptgruppenIdent = rowFENBETOOutbar("HauptgruppenIdent")
                End If

                Dim miGruppe As sevSoft.OutBar.MenuItem

                Dim strGlobal As String = ""

                miGruppe = New sevSoft.OutBar.MenuItem
                With miGruppe
                    .Tag = rowFENBETOOutbar("FENBETOIdent")
                    ' The two leading spaces indent the entries below their heading. strGlobal
                    ' stays empty, so only one trailing space is added. Example: Bezeichnung
                    ' "Alpha" with GlobalFENBETO True gives "  Alpha <Global> ".
                    .Text = IIf(rowFENBETOOutbar("GlobalFENBETO") = True, "  " & rowFENBETOOutbar("Bezeichnung") & " <Global>", "  " & rowFENBETOOutbar("Bezeichnung")) & " " & strGlobal
                    .Key = rowFENBETOOutbar("FENBETOIdent")
                    .ToolTipText = rowFENBETOOutbar("Bezeichnung")
                    .ToolTipTitle = "FENBETO-Nr: " & rowFENBETOOutbar("FENBETONummer")
                    .ToolTipIcon = ToolTipIcon.Info
                    ' An entry is clickable only when its Anzahl is above 0. Example: Anzahl 0
                    ' shows the entry greyed out.
                    .Enabled = rowFENBETOOutbar("Anzahl") > 0
                End With

                miGroup.MenuItems.Add(miGruppe)

            Next

            miGroup = Nothing

            OutBar.EndUpdate()

        Catch ex As Exception
            OutBar.EndUpdate()
            Const ERRMSG_METH_TITLE As String = "OutBar erstellen"
            Dim strITMsg() As String = {Me.Name, "subMakeOutBar", Err.Number, Err.Description, "Fehler beim Erstellen der OutBar"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------
    Public Sub subDBZugriff(Optional ByVal intAdressenIdentLast As Integer = 0,
                            Optional ByVal bolDelFlag As Boolean = False)
        ' This call sits outside the Try, so an exception raised by it goes to the caller and not
        ' to this method's message box.
        subAktuelleDatenbank()
        Dim strConnection As String = strConnectionString
        Dim intZähler As Integer = 0
        Try
            ' Datenbankverbindung deklarieren und öffnen
            con = New SqlConnection
            ' The connection is never opened here; SqlDataAdapter.Fill opens a closed connection
            ' and closes it again when done. dsFENBETOOutBar is replaced on every call, so rows from
            ' an earlier load are dropped.
            con.ConnectionString = strConnection

            ' Objekt zum Zugriff auf die Tabelle erzeugen
            dsFENBETOOutBar = New DataSet
            ' con, cmd and daFENBETOOutBar are class-level fields and are replaced on every call.
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            ' This procedure must supply every column subMakeOutBar reads: HauptgruppenIdent,
            ' HauptGruppe, FENBETOIdent, Bezeichnung, GlobalFENBETO, FENBETONummer and Anzahl.
            cmd.CommandText = "usp_SelectFENBETOOutBarMulti"    'FENBETOOutBar
            ' The adapter takes the stored-procedure command as its SelectCommand.
            daFENBETOOutBar = New SqlDataAdapter(cmd)

            ' Schema der Tabelle automatisch anpassen
            daFENBETOOutBar.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while AddWithKey builds the schema and key from the result and
            ' Fill loads the rows.
            dsFENBETOOutBar.EnforceConstraints = False

            ' Daten lesen
            intZähler = daFENBETOOutBar.Fill(dsFENBETOOutBar, "FENBETOOutBar")

            ' Turning constraints back on checks the loaded rows. A key or null violation throws
            ' here and ends in the Catch, with the rows already in the dataset.
            dsFENBETOOutBar.EnforceConstraints = True

        Catch ex As Exception
            Const ERRMSG_METH_TITLE As String = "Datenbankzugriff"
            Dim strITMsg() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff auf die FENBETO"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subKombifelder()
    End Sub

    '-------------------------------------------------------------------------
    Private Sub txbSuchbegriff_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbSuchbegriff.GotFocus
        ' Focusing the search box moves the filter tab control to the front of the z-order.
        tcFilter.BringToFront()
    End Sub
    '------------------------------------------------------------------------
    '-------------------------------------------
    Public Sub subLesenSettings()
        Try
            ' Größe und Position
            If Not fctReadSize("frmDataCenter_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmDataCenter_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmDataCenter_Location", "A"c, Nothing)

                ' Filter laden 
                Me.cbSpaltenname.SelectedItem = fctReadString("frmDataCenter_Suchspalte", "A"c, Nothing)
                Me.cbOption.SelectedItem = fctReadString("frmDataCenter_Suchoption", "A"c, Nothing)
                ' A stored index outside the tab range throws here. That goes to the Catch, which
                ' resets the stored size.
                Me.tcFilter.SelectedIndex = fctReadInt32("frmDataCenter_Suchkennung", "A"c, Nothing)
                Me.txbSuchbegriff.Text = fctReadString("frmDataCenter_Suchbegriff", "A"c, Nothing)
                Me.intSuchaktion = fctReadInt32("frmDataCenter_Suchaktion", "A"c, Nothing)
                ' Fenster und Ansicht Menü
                Me.mstDataCenter_miMenuleiste.Checked = subReadBoolean("frmDataCenter_Menuleiste", "A"c, Nothing)
                Me.mstDataCenter.Visible = subReadBoolean("frmDataCenter_Menuleiste", "A"c, Nothing)
                ' When the stored menu-bar flag is False, the bar stays hidden, the context-menu
                ' entry and its separator are made visible, and the menu item is set checked.
                If Not subReadBoolean("frmDataCenter_Menuleiste", "A"c, Nothing) Then
                    Me.mstDataCenter_miMenuleiste.Checked = True
                    Me.cmstDaten_miMenuleiste.Visible = True
                    Me.cmstDaten_Sep2.Visible = True
                End If
                ' Each view item's checkmark and the matching panel's visibility come from the
                ' same key, which subSchreibenSettings writes from the item's Checked state.
                Me.mstDataCenter_miSymbolleiste.Checked = subReadBoolean("frmDataCenter_Symbolleiste", "A"c, Nothing)
                Me.tstDataCenter.Visible = subReadBoolean("frmDataCenter_Symbolleiste", "A"c, Nothing)
                Me.mstDataCenter_miKomfortfilter.Checked = subReadBoolean("frmDataCenter_Komfortfilter", "A"c, Nothing)
                Me.panSuchen.Visible = subReadBoolean("frmDataCenter_Komfortfilter", "A"c, Nothing)
                Me.mstDataCenter_miQuickfilter.Checked = subReadBoolean("frmDataCenter_Quickfilter", "A"c, Nothing)
                Me.panFilter.Visible = subReadBoolean("frmDataCenter_Quickfilter", "A"c, Nothing)
                Me.mstDataCenter_miGrossschrift.Checked = subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)
                Me.panBigfont.Visible = subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)
                Me.mstDataCenter_miStatusleiste.Checked = subReadBoolean("frmDataCenter_Statusleiste", "A"c, Nothing)
                Me.sstDataCenter.Visible = subReadBoolean("frmDataCenter_Statusleiste", "A"c, Nothing)
                Me.mstDataCenter_miInfozeile.Checked = subReadBoolean("frmDataCenter_Infozeile", "A"c, Nothing)
                Me.panInfo.Visible = subReadBoolean("frmDataCenter_Infozeile", "A"c, Nothing)

                ' A stored 0 keeps the designer distance; any other value is applied, for example
                ' 250 becomes 250. A distance that does not fit the container throws and ends in
                ' the Catch.
                Me.scOutBar__dgv_SD.SplitterDistance = If(fctReadInt32("frmDataCenter_scOutBar__dgv_SD", "A"c, Nothing) = 0, scOutBar__dgv_SD.SplitterDistance, fctReadInt32("frmDataCenter_scOutBar__dgv_SD", "A"c, Nothing))
                Me.scSpalte__Option_SD.SplitterDistance = If(fctReadInt32("frmDataCenter_scSpalte__Option_SD", "A"c, Nothing) = 0, scSpalte__Option_SD.SplitterDistance, fctReadInt32("frmDataCenter_scSpalte__Option_SD", "A"c, Nothing))
                Me.scOption__Suchtext_SD.SplitterDistance = If(fctReadInt32("frmDataCenter_scOption__Suchtext_SD", "A"c, Nothing) = 0, scOption__Suchtext_SD.SplitterDistance, fctReadInt32("frmDataCenter_scOption__Suchtext_SD", "A"c, Nothing))
            End If

        Catch ex As Exception
            Const ERRMSG_METH_TITLE As String = "Lesen Einstellungen"
            Dim strITMsg() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' The empty size makes the next start skip the restore, and bolSizeReset stops this
            ' session's write-back from replacing it with the current size.
            subWriteSize("frmDataCenter_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
    '-------------------------------------------
    Public Sub subSchreibenSettings()
        Try
            ' Without this early exit, closing the form would overwrite the reset size, and the
            ' faulty values would be restored again on the next start.
            If bolSizeReset Then Exit Sub
            subWriteSize("frmDataCenter_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmDataCenter_Location", Me.Location, "A"c, Nothing)
            ' The selected items are stored as text and read back in subLesenSettings by assigning
            ' SelectedItem.
            subWriteString("frmDataCenter_Suchspalte", Me.cbSpaltenname.SelectedItem, "A"c, Nothing)
            subWriteString("frmDataCenter_Suchoption", Me.cbOption.SelectedItem, "A"c, Nothing)
            subWriteInt32("frmDataCenter_Suchkennung", Me.tcFilter.SelectedIndex, "A"c, Nothing)
            subWriteInt32("frmDataCenter_Suchaktion", Me.intSuchaktion, "A"c, Nothing)

            subWriteString("frmDataCenter_Suchbegriff", Me.txbSuchbegriff.Text, "A"c, Nothing)

            subWriteBoolean("frmDataCenter_Menuleiste", Me.mstDataCenter_miMenuleiste.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Symbolleiste", Me.mstDataCenter_miSymbolleiste.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Komfortfilter", Me.mstDataCenter_miKomfortfilter.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Quickfilter", Me.mstDataCenter_miQuickfilter.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Grossschrift", Me.mstDataCenter_miGrossschrift.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Statusleiste", Me.mstDataCenter_miStatusleiste.Checked, "A"c, Nothing)
            subWriteBoolean("frmDataCenter_Infozeile", Me.mstDataCenter_miInfozeile.Checked, "A"c, Nothing)

            ' The read side treats a stored 0 as "keep the designer default", so only nonzero
            ' distances change the layout.
            subWriteInt32("frmDataCenter_scOutBar__dgv_SD", scOutBar__dgv_SD.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmDataCenter_scSpalte__Option_SD", scSpalte__Option_SD.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmDataCenter_scOption__Suchtext_SD", scOption__Suchtext_SD.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            Const ERRMSG_METH_TITLE As String = "Schreiben Einstellungen"
            Dim strITMsg() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '----------------------------------------------------
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        subFilterReset()

    End Sub

    Public Sub subFilterReset()
        Try
            ' This value is also written by subSchreibenSettings and restored on the next start.
            intSuchaktion = 0   '0 = Aktionen einstellen Filter 
            ' For the three master-data groups, the binding source goes back to
            ' strGrundfilterScript instead of having no filter. Under Option Compare Text, the
            ' group names match in any case.
            If strDatenGruppe = "Artikel" Or strDatenGruppe = "Adressen" Or strDatenGruppe = "Lieferanten" Then

                bsDaten.Filter = strGrundfilterScript  ' Filter löschen
            Else
                bsDaten.RemoveFilter()
            End If

            ' The filter status is refreshed before the search controls are reset.
            subFilterAnzeige("") 'Filterstatus anzeigen
            Me.tcFilter.SelectedIndex = 0
            ' With text present, only the text is cleared and both combo boxes keep their
            ' selection. With the box already empty, both combo boxes go back to index 0, which
            ' throws if either list is empty.
            If Me.txbSuchbegriff.Text.Length > 0 Then
                Me.txbSuchbegriff.Text = ""
            Else
                Me.cbSpaltenname.SelectedIndex = 0
                Me.cbOption.SelectedIndex = 0
            End If

        Catch ex As Exception
            Const ERRMSG_METH_TITLE As String = "Reset Filter"
            Dim strITMsg() As String = {Me.Name, "subFilterReset", Err.Number, Err.Description, "Fehler beim Zurücksetzen des Filters"}
            fctShowMessageError(strITMsg, ERRMSG_METH_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '----------------------------------------------------------------------------
End Class
