' Loads one supplier record from SQL Server through stored procedures, together with its notes,
' alternative addresses and contacts, into form-level DataSets and binds them to the form's
' controls. subLesenStartwerte copies the start parameters into fields and sets the title.
' subDBZugriff or subDBZugriffAlle then builds the supplier adapter and command builder, fills the
' row via fctdsAdressenSngFill and calls subZusatzdatenLaden for the three child grids.
' subDatenBindung binds the supplier fields afterwards and needs the lookup tables in
' dsCrossRefAdressen to be loaded already. The shared fields con and cmd are replaced by every
' loader, while each adapter keeps its own command; Option Compare Text makes all string
' comparisons here, Select Case included, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmLieferantenSng
    Inherits Form

#Region "Subs und Functions"

    Public Sub subLesenStartwerte()
        Try
            ' Upper-casing once lets every later check compare against literals such as "NEW"; any
            ' action not listed in the Select gets the display/edit title.
            strAktion = Aktion.ToUpper
            intAdressenIdent = AdressenIdent
            strAdressenNummer = AdressenNummer
            bolDelFlag = False

            'Titelzeile zusammenzimmern
            Dim strThemaBearbeitung As String
            strThemaBearbeitung = "Lieferant"

            Select Case strAktion
                Case "NEW"
                    Me.Text = strThemaBearbeitung & " neu anlegen"
                Case "DEL"
                    Me.Text = strThemaBearbeitung & " - löschen"
                Case "COPY"
                    Me.Text = strThemaBearbeitung & " - kopieren"
                Case "EDIT"
                    Me.Text = strThemaBearbeitung & " - anzeigen / bearbeiten "
                Case Else
                    Me.Text = strThemaBearbeitung & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            ' The five entries are form name, method name, error number, error text and a fixed
            ' message, handed as one array to fctShowMessageError; the other handlers below fill
            ' it the same way.
            Dim strMsgBoxTitel, strFehlermeldung(4) As String
            strMsgBoxTitel = "Start-Parameter"
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subLesenStartwerte"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strFehlermeldung, strMsgBoxTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the supplier adapter on a connection left closed, so each Fill opens and closes it
    ''' itself. If an existing supplier yields no row, the record is reported,
    ''' subUpdateAdressenMulti("DEL") is called, the form closes and the child data is never loaded.
    ''' </summary>
    Public Sub subDBZugriff()

        Try
            If strAktion = "NEW" Then
                ' For a new supplier the ident comes from fctIdentityNewLieferant and the select
                ' runs with @DelFlag set to 1 instead of 0.
                intAdressenIdent = fctIdentityNewLieferant()
                bolDelFlag = True
            End If


            'String aktuelle Datenbank holen
            Dim strConnectionStringSng = strConnectionString

            'Verbindung zur Datenbank erstellen / herstellen
            con = New SqlConnection

            'Verbindung definieren----------------------------------------------------
            con.ConnectionString = strConnectionStringSng

            'Dataset definieren --- Daten sollen in diesem Dataset gespeichert werden
            dsAdressenSng = New DataSet

            'Kommando Command initialsieren / Verbindung hinzufügen
            cmd = New SqlCommand
            cmd.Connection = con

            'Kommandotyp definieren
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectLieferantenSng"

            With cmd.Parameters
                ' Both parameters are read from the form fields at this moment, so later changes
                ' to intAdressenIdent do not reach this command.
                .Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            'DataAdapter mit SelectCommand
            daAdressenSng = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the table schema; SqlCommandBuilder needs
            ' that key to derive UPDATE and DELETE commands for daAdressenSng.
            daAdressenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'CommandBuilder 
            cmb = New SqlCommandBuilder(daAdressenSng)

            'DataAdapter füllt im memory Dataset
            If fctdsAdressenSngFill() = 0 And strAktion <> "NEW" Then
                ' The fill always runs because it is the left operand; a zero count only leads
                ' here for EDIT, DEL, COPY or other actions, while NEW accepts an empty result.
                fctNoRecordMonitoring(Nothing)
                subUpdateAdressenMulti("DEL")
                Me.Close()
                Exit Sub
            End If

            'Notizen etc.
            subZusatzdatenLaden(intAdressenIdent)

        Catch ex As Exception
            Dim strMsgBoxTitel, strFehlermeldung(4) As String
            strMsgBoxTitel = "Datenbankzugriff"
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subDBZugriff"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strFehlermeldung, strMsgBoxTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Same load as subDBZugriff, but the connection is opened up front and the child grids are
    ''' loaded before the supplier row. Because of that order, notes, alternative addresses and
    ''' contacts are already bound even when the supplier turns out missing and the form closes.
    ''' </summary>
    Public Sub subDBZugriffAlle()

        Dim conSng As SqlConnection = Nothing
        Try
            If strAktion = "NEW" Then
                intAdressenIdent = fctIdentityNewLieferant()
                bolDelFlag = True
            End If
            'Verbindung zur Datenbank erstellen / herstellen
            con = New SqlConnection

            'Verbindung definieren----------------------------------------------------
            con.ConnectionString = strConnectionString

            'Dataset definieren --- Daten sollen in diesem Dataset gespeichert werden
            dsAdressenSng = New DataSet

            'Verbindung öffnen
            conSng = con
            ' conSng holds this opened connection because subZusatzdatenLaden replaces the con
            ' field with its own; the Finally closes this one whether the load succeeded, failed
            ' or closed the form.
            If con.State = ConnectionState.Closed Then con.Open()
            'Kommando Command initialsieren / Verbindung hinzufügen
            cmd = New SqlCommand
            ' The connection is opened above, and Fill leaves an open connection open, so it stays
            ' open until this method ends.
            cmd.Connection = con

            'Kommandotyp definieren
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectLieferantenSng"

            With cmd.Parameters
                .Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            'DataAdapter mit SelectCommand
            daAdressenSng = New SqlDataAdapter(cmd)
            daAdressenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'CommandBuilder 
            cmb = New SqlCommandBuilder(daAdressenSng)

            'Notizen etc.
            subZusatzdatenLaden(intAdressenIdent)

            'DataAdapter füllt im memory Dataset
            If fctdsAdressenSngFill() = 0 And strAktion <> "NEW" Then
                ' Unlike subDBZugriff there is no Exit Sub, but nothing follows the If, so the
                ' effect is the same.
                fctNoRecordMonitoring(Nothing)
                subUpdateAdressenMulti("DEL")
                Me.Close()
            End If

        Catch ex As Exception
            Dim strMsgBoxTitel, strFehlermeldung(4) As String
            strMsgBoxTitel = "Datenbankzugriff"
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subDBZugriff"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strFehlermeldung, strMsgBoxTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' conSng is still Nothing if fctIdentityNewLieferant or the connection setup failed
            ' before the assignment, so nothing is closed then.
            If conSng IsNot Nothing Then conSng.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads the three child tables for the ident passed in, which hides the form field of the same
    ''' name, and binds each to its grid through a new BindingSource. All three share one new
    ''' connection that stays closed, so each Fill opens and closes it. A failure stops the
    ''' remaining sections and shows one error; sections already done keep their new data.
    ''' </summary>
    Public Sub subZusatzdatenLaden(ByVal intAdressenIdent As Integer)
        subAktuelleDatenbank()

        Dim strConnectionString As String
        ' The local variable hides the module one and is read only after subAktuelleDatenbank has
        ' been called, so it takes the value present after that call.
        strConnectionString = modDB.strConnectionString
        Dim intAnzahlDatensaetzte As Integer = 0
        Dim bolIstKeinManuelleAdresse As Boolean = False

        Try
            'Verbindung zur Datenbank erstellen / herstellen
            con = New SqlConnection

            'Verbindung definieren----------------------------------------------------
            con.ConnectionString = strConnectionString

            'Notizen-----------------------------------------------------------
            '------------------------------------------------------------------
            'Dataset definieren --- Daten sollen in diesem Dataset gespeichert werden
            dsNotizenMultiAdresse = New DataSet

            'Kommando Command initialsieren / Verbindung hinzufügen
            cmd = New SqlCommand
            ' Each section builds its own command and adapter; an adapter keeps the command it was
            ' created with, so replacing cmd later does not change the notes adapter.
            cmd.Connection = con

            'Kommandotyp definieren
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectNotizenMultiLieferanten"

            With cmd.Parameters
                .Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            'DataAdapter mit SelectCommand
            daNotizen = New SqlDataAdapter(cmd)
            daNotizen.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'DataAdapter füllt im memory Dataset
            dsNotizenMultiAdresse.EnforceConstraints = False
            ' Constraints are off during Fill; switching them back on rechecks every row and
            ' throws ConstraintException on a violation, which ends in the Catch with the grids
            ' not yet rebound.
            intAnzahlDatensaetzte = daNotizen.Fill(dsNotizenMultiAdresse, "Notizen")
            dsNotizenMultiAdresse.EnforceConstraints = True

            'Nun SchreibSchutz aufheben, neue Datensätze können erfasst werden
            For Each column As DataColumn In dsNotizenMultiAdresse.Tables("Notizen").Columns
                ' With AddWithKey, Fill can mark columns such as identity columns read-only;
                ' clearing the flag on every column lets the grid edit existing rows and add new
                ' ones.
                column.ReadOnly = False
            Next

            'BindingSource
            bsNotizenMultiAdresse = New BindingSource
            ' The grid is bound through the BindingSource, so position and edits go through
            ' bsNotizenMultiAdresse rather than straight to the table.
            bsNotizenMultiAdresse.DataSource = dsNotizenMultiAdresse
            bsNotizenMultiAdresse.DataMember = "Notizen"

            'DataGridView
            With dgvNotizen
                .DataSource = bsNotizenMultiAdresse
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'Alternativ-Adressen-----------------------------------------------
            '------------------------------------------------------------------

            'Dataset definieren --- Daten sollen in diesem Dataset gespeichert werden
            dsAlternativAdressenMulti = New DataSet

            'Kommando Command neu initialsieren / Verbindung hinzufügen
            'eingeführt, da dasselbe ADO-Objekt nun wieder verwendet wird
            cmd = New SqlCommand
            cmd.Connection = con

            'Kommandotyp definieren
            cmd.CommandType = CommandType.StoredProcedure
            ' Same pattern as the notes section, reading into the table AlternativAdressen.
            cmd.CommandText = "usp_SelectAlternativAdressenMultiLieferanten"

            With cmd.Parameters
                .Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            'DataAdapter mit SelectCommand
            daAlternativAdressenMulti = New SqlDataAdapter(cmd)
            daAlternativAdressenMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'DataAdapter füllt im memory Dataset
            dsAlternativAdressenMulti.EnforceConstraints = False
            intAnzahlDatensaetzte = daAlternativAdressenMulti.Fill(dsAlternativAdressenMulti, "AlternativAdressen")
            dsAlternativAdressenMulti.EnforceConstraints = True

            'Nun SchreibSchutz aufheben, neue Datensätze können erfasst werden
            For Each column As DataColumn In dsAlternativAdressenMulti.Tables("AlternativAdressen").Columns
                column.ReadOnly = False
            Next

            'BindingSource
            bsAlternativAdressenMulti = New BindingSource
            bsAlternativAdressenMulti.DataSource = dsAlternativAdressenMulti
            bsAlternativAdressenMulti.DataMember = "AlternativAdressen"

            'DataGridView
            With dgvAlternativAdressen
                .DataSource = bsAlternativAdressenMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'Ansprechpartner---------------------------------------------------
            '------------------------------------------------------------------

            'Dataset definieren --- Daten sollen in diesem Dataset gespeichert werden
            dsAnsprechpartnerMulti = New DataSet

            'Kommando Command neu initialsieren / Verbindung hinzufügen
            'eingeführt, da dasselbe ADO-Objekt nun wieder verwendet wird
            cmd = New SqlCommand
            cmd.Connection = con

            'Kommandotyp definieren
            cmd.CommandType = CommandType.StoredProcedure
            ' Same pattern again for the table Ansprechpartner; this is the last command stored in
            ' cmd when the method returns normally.
            cmd.CommandText = "usp_SelectAnsprechpartnerMultiLieferanten"

            With cmd.Parameters
                .Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            'DataAdapter mit SelectCommand
            daAnsprechpartnerMulti = New SqlDataAdapter(cmd)
            daAnsprechpartnerMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'DataAdapter füllt im memory Dataset
            dsAnsprechpartnerMulti.EnforceConstraints = False
            intAnzahlDatensaetzte = daAnsprechpartnerMulti.Fill(dsAnsprechpartnerMulti, "Ansprechpartner")
            dsAnsprechpartnerMulti.EnforceConstraints = True

            'Nun SchreibSchutz aufheben, neue Datensätze können erfasst werden
            For Each column As DataColumn In dsAnsprechpartnerMulti.Tables("Ansprechpartner").Columns
                column.ReadOnly = False
            Next

            'BindingSource
            bsAnsprechpartnerMulti = New BindingSource
            bsAnsprechpartnerMulti.DataSource = dsAnsprechpartnerMulti
            bsAnsprechpartnerMulti.DataMember = "Ansprechpartner"

            'DataGridView
            With dgvAnsprechpartner
                .DataSource = bsAnsprechpartnerMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            Dim strMsgBoxTitel, strFehlermeldung(4) As String
            strMsgBoxTitel = "Datenbankzugriff"
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subZusatzdatenLaden"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strFehlermeldung, strMsgBoxTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the supplier table and returns the row count, which is also kept in
    ''' intAnzahlAdressenSng; for example, one returned row gives 1, and 0 makes the callers close
    ''' the form unless the action is NEW. Clear removes the old rows first, so rows deleted on the
    ''' server disappear instead of lingering beside merged ones. There is no Try, so errors reach
    ''' the caller's handler; daAdressenSng and dsAdressenSng must come from subDBZugriff or
    ''' subDBZugriffAlle.
    ''' </summary>
    Public Function fctdsAdressenSngFill() As Integer
        'DataSet-Tabelle leeren
        dsAdressenSng.Clear()

        'DataAdapter füllt im memory Dataset
        dsAdressenSng.EnforceConstraints = False
        intAnzahlAdressenSng = daAdressenSng.Fill(dsAdressenSng, "Adressen")
        dsAdressenSng.EnforceConstraints = True
        Return intAnzahlAdressenSng

    End Function

    ''' <summary>
    ''' Binds the supplier fields to the controls as one chain of labelled sections. A known field
    ''' name jumps into the chain, binds that section and returns at its Exit Sub check; sections
    ''' without such a check fall through into the next one.
    ''' </summary>
    Public Sub subDatenBindung(ByVal strFeldname As String)
        Try

            bsAdressen = New BindingSource
            bsAdressen.DataMember = "Adressen"
            bsAdressen.DataSource = dsAdressenSng

            'Bindung der Werte erfassen, Voraussetzung für Utility subChangeFlagSetzen
            Select Case strFeldname.ToUpper
                ' Example: "ORT" jumps to ComboboxOrte, binds cbOrt and returns at its check.
                ' "SMLADRESSEN" lands on the Anrede section, but that check only matches "ANREDE",
                ' so it falls through and binds every later section as well.
                Case "ADRESSSTATUS"
                    GoTo ComboBoxAdressStatus
                Case "ADRESSGRUPPE"
                    GoTo ComboBoxAdressGruppe
                Case "SMLADRESSEN"
                    GoTo ComboboxGrossKlein
                Case "ANREDE"
                    GoTo ComboboxGrossKlein
                Case "BB"
                    GoTo ComboBoxBB
                Case "TITEL"
                    GoTo ComboboxTitel
                Case "POSTLEITZAHL"
                    GoTo ComboboxPostleitzahlen
                Case "ORT"
                    GoTo ComboboxOrte
                Case "LAND"
                    GoTo ComboboxLand
                Case "PFPOSTLEITZAHL"
                    GoTo ComboboxPFPostleitzahlen
                Case "BRIEFANREDE"
                    GoTo ComboboxBriefanreden
                Case "BRIEFGRUSS"
                    GoTo ComboboxBriefgrüsse
                Case "SKONTO"
                    ' "SKONTO" jumps to the empty label at the end, so only bsAdressen is replaced
                    ' and no control is bound.
                    GoTo txtSkonto
            End Select

            ' Any name not in the Select, an empty one included, skips every jump and binds
            ' everything from here on; a Nothing name already fails at ToUpper and ends in the
            ' Catch.
            _01txbAdressennummer.DataBindings.Add("Text", bsAdressen, "Lieferantennummer")
            ' For a new supplier the bound number box is shown empty although the binding stays in
            ' place.
            If strAktion = "NEW" Then _01txbAdressennummer.Text = ""

            _01txbMatchcode.DataBindings.Add("Text", bsAdressen, "Matchcode")

            ' The same Adresstyp flag that drives this radio button later decides the filters on
            ' the Berufsbezeichnungen and Titel lists.
            rbPrivat.DataBindings.Add("Checked", bsAdressen, "Adresstyp")

ComboBoxAdressStatus:
            With cbAdressStatus
                .BeginUpdate()
                .DisplayMember = "Adressstatus"
                .ValueMember = "AdressstatusIdent"
                .DataSource = dsCrossRefAdressen.Tables("Adressstatus")
                .EndUpdate()
                ' DataBindings.Add throws if the property already has a binding, so a partial call
                ' for one field expects that control to be unbound at that point.
                .DataBindings.Add("SelectedValue", bsAdressen, "AdressstatusIdent")
            End With

            ' If the bound value matches no list entry, the first entry is selected; an empty
            ' lookup table makes this assignment throw, which ends in the Catch.
            If cbAdressStatus.SelectedIndex = -1 Then
                cbAdressStatus.SelectedIndex = 0
            End If

            ' Text boxes placed between sections have no check of their own; a jump always lands
            ' past them, so they are bound only on a full run from the top or by falling through.
            If strFeldname = "ADRESSSTATUS" Then Exit Sub

ComboBoxAdressGruppe:
            Dim dvAdressgruppen As New DataView(dsCrossRefAdressen.Tables("Adressgruppen"))
            ' Only groups whose LieferantenSperre is 0 are offered to suppliers.
            dvAdressgruppen.RowFilter = "LieferantenSperre = 0"

            With cbAdressGruppe
                .BeginUpdate()
                .DisplayMember = "AdressgruppenBezeichnung"
                .ValueMember = "AdressgruppenIdent"
                .DataSource = dvAdressgruppen
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "AdressGruppenIdent")
            End With

            If cbAdressGruppe.SelectedIndex = -1 Then
                cbAdressGruppe.SelectedIndex = 0
            End If

            If strFeldname = "ADRESSGRUPPE" Then Exit Sub


ComboboxGrossKlein:
            With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "AnredeIdent")
            End With

            If cbAnrede.SelectedIndex = -1 Then
                cbAnrede.SelectedIndex = 0
            End If

            If strFeldname = "ANREDE" Then Exit Sub

ComboBoxBB:
            dvBB = New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            ' bsAdressen.Current is Nothing when the Adressen table has no row, and this lookup
            ' then fails into the Catch.
            If bsAdressen.Current("Adresstyp") = True Then
                ' With Adresstyp True only entries whose ident is below 255 are listed; otherwise
                ' the filter is cleared and all entries show.
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
            Else
                dvBB.RowFilter = Nothing
            End If

            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dvBB
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BerufsbezeichnungsIdent")
            End With

            If cbBB.SelectedIndex = -1 Then
                cbBB.SelectedIndex = 0
            End If

            If strFeldname = "BB" Then Exit Sub

ComboboxTitel:
            dvTitel = New DataView(dsCrossRefAdressen.Tables("Titel"))
            ' Same rule as for Berufsbezeichnungen: the list is narrowed to idents below 255 only
            ' when Adresstyp is True.
            If bsAdressen.Current("Adresstyp") = True Then
                dvTitel.RowFilter = "TitelIdent < 255"
            Else
                dvTitel.RowFilter = Nothing
            End If

            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dvTitel
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "TitelIdent")
            End With

            If cbTitel.SelectedIndex = -1 Then
                cbTitel.SelectedIndex = 0
            End If

            If strFeldname = "TITEL" Then Exit Sub

            txbName.DataBindings.Add("Text", bsAdressen, "Adresse")
            txbName2.DataBindings.Add("Text", bsAdressen, "Adresse2")
            txbAdressenzusatz.DataBindings.Add("Text", bsAdressen, "Adressenzusatz")
            txbStrasse.DataBindings.Add("Text", bsAdressen, "Strasse")

ComboboxPostleitzahlen:
            With cbPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()
                ' Postleitzahl, Ort and Land combos all bind SelectedValue to OrtIdent, so
                ' choosing any one of them writes the same column.
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With

            If cbPostleitzahl.SelectedIndex = -1 Then
                cbPostleitzahl.SelectedIndex = 0
            End If

            If strFeldname = "POSTLEITZAHL" Then Exit Sub

ComboboxOrte:
            With cbOrt
                .BeginUpdate()
                .DisplayMember = "LongOrt"
                .ValueMember = "OrtIdent"
                ' cbOrt and _05cbLand use the same Orte table as DataSource on the same form, so
                ' they share one CurrencyManager and moving one moves the other.
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With

            If cbOrt.SelectedIndex = -1 Then
                cbOrt.SelectedIndex = 0
            End If

            If strFeldname = "ORT" Then Exit Sub

ComboboxLand:
            With _05cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With

            ' An index of -1 or 0 both end at 0, so this always selects the first entry unless a
            ' later one already matched.
            If _05cbLand.SelectedIndex < 1 Then
                _05cbLand.SelectedIndex = 0
            End If

            If strFeldname = "LAND" Then Exit Sub

ComboboxPFPostleitzahlen:
            With cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()
                ' The post-office-box postcode writes its own column PFOrtIdent, independent of
                ' the street address OrtIdent.
                .DataBindings.Add("SelectedValue", bsAdressen, "PFOrtIdent")
            End With

            If cbPFPostleitzahl.SelectedIndex = -1 Then
                cbPFPostleitzahl.SelectedIndex = 0
            End If

            If strFeldname = "PFPOSTLEITZAHL" Then Exit Sub

            txbPostfach.DataBindings.Add("Text", bsAdressen, "Postfach")
            chbPFPrivileg.DataBindings.Add("Checked", bsAdressen, "PFPrivileg")
            txbTelefon.DataBindings.Add("Text", bsAdressen, "Telefon")
            txbTelefon2.DataBindings.Add("Text", bsAdressen, "Telefon2")
            txbMobilTelefon.DataBindings.Add("Text", bsAdressen, "MobilTelefon")
            txbMobilTelefon2.DataBindings.Add("Text", bsAdressen, "MobilTelefon2")
            txbFax.DataBindings.Add("Text", bsAdressen, "Fax")
            txbFax2.DataBindings.Add("Text", bsAdressen, "Fax2")

            txbeMailAdresse.DataBindings.Add("Text", bsAdressen, "eMailAdresse")
            txbWebAdresse.DataBindings.Add("Text", bsAdressen, "WebAdresse")
            _10txbBemerkung.DataBindings.Add("Text", bsAdressen, "Bemerkung")
            txbEigeneKundennummer.DataBindings.Add("Text", bsAdressen, "EigeneKundennummer")
            txbAdressenKurzkennung.DataBindings.Add("Text", bsAdressen, "AdressenKurzkennung")

ComboboxBriefanreden:
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                ' The list comes from the table CopyOfBriefanreden in dsCrossRefAdressen, not from
                ' a table of the supplier DataSet.
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanreden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BriefanredeIdent")
            End With

            If cbBriefanrede.SelectedIndex = -1 Then
                cbBriefanrede.SelectedIndex = 0
            End If

            If strFeldname = "BRIEFANREDE" Then Exit Sub

ComboboxBriefgrüsse:
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                ' Likewise the closing list comes from the table CopyOfBriefgruesse in
                ' dsCrossRefAdressen.
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesse")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BriefgrussIdent")
            End With

            If cbBriefgruss.SelectedIndex = -1 Then
                cbBriefgruss.SelectedIndex = 0
            End If

            If strFeldname = "BRIEFGRUSS" Then Exit Sub

' A full run or fall-through ends here with nothing more to bind, the same place where the
' "SKONTO" jump lands.
txtSkonto:


        Catch ex As Exception
            ' The message named "subDatenbindung" is what fctShowMessageError receives for any
            ' failure in the chain, whichever section raised it.
            Dim strMsgBoxTitel, strFehlermeldung(4) As String
            strMsgBoxTitel = "Datenbindung"
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "subDatenbindung"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Datenbindung nicht möglich"
            fctShowMessageError(strFehlermeldung, strMsgBoxTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


#End Region

End Class
