' Loads one customer address and its detail lists into the form and applies the requested action
' to the loaded row. subLesenStartwerte must run first: it copies the passed action, ident and
' number into the fields that subDBZugriff reads. subDBZugriff builds an updatable adapter for the
' single address, calls subZusatzdatenLaden to fill the four detail grids, then fills the main
' dataset. subDoAction then edits the current row of bsAdressen according to the action. The
' methods share the con and cmd fields, and each load replaces them. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

#Region "Allgemeine Deklarationen"

#End Region

#Region "Übergabeparameter"
#End Region

    ''' <summary>
    ''' Applies the action in strAktion to the current address row, so bsAdressen needs a current
    ''' row first. EDIT changes nothing, and COPY has no branch body.
    ''' </summary>
    Public Sub subDoAction()
        Try
            Select Case strAktion
                Case "EDIT"
                    Exit Sub
                Case "NEW"
                    ' For NEW, each default is read from a settings key with the "A" argument and
                    ' written twice: to the combo or checkbox for display, and to the matching
                    ' column of the current row, so the row holds the value even if no binding
                    ' pushes it.
                    bsAdressen.Current("DelFlag") = False
                    ' Mono findet einen Listenwert nur mit dem Typ der Liste (Byte für tinyint, Short für smallint)
                    cbAdressStatus.SelectedValue = CByte(fctReadInt32("DefAdresseAdressstatusIdent", "A"))
                    bsAdressen.Current("AdressstatusIdent") = fctReadInt32("DefAdresseAdressstatusIdent", "A")
                    cbAdressGruppe.SelectedValue = CByte(fctReadInt32("DefAdresseAdressgruppenIdent", "A"))
                    bsAdressen.Current("AdressgruppenIdent") = fctReadInt32("DefAdresseAdressgruppenIdent", "A")
                    cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A"))
                    bsAdressen.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A")
                    cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A"))
                    bsAdressen.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A")

                    ' These combos get the integer default without a Byte conversion. The
                    ' postcode, place and country combos and the OrtIdent column all receive the
                    ' same place default.
                    cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A")
                    cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A")
                    bsAdressen.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A")
                    _05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A")
                    ' Only the combo is set for the PO-box place, and no row column is written
                    ' here.
                    cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A")

                    cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A"))
                    bsAdressen.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A")
                    cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A"))
                    bsAdressen.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A")

                    ' Skonto and Buchungsbasis defaults are read with fctReadByte, so they need no
                    ' CByte. Skontobasis is read as Int32 and converted to Byte for its combo.
                    cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent", "A")
                    bsAdressen.Current("SkontoIdent") = fctReadByte("DefAdresseSkontoIdent", "A")
                    cbSkontoBasis.SelectedValue = CByte(fctReadInt32("DefAdresseSkontobasisIdent", "A"))
                    bsAdressen.Current("SkontobasisIdent") = fctReadInt32("DefAdresseSkontobasisIdent", "A")
                    cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A")
                    bsAdressen.Current("BuchungsbasisIdent") = fctReadByte("DefAdresseBuchungsbasisIdent", "A")
                    chbUmsatzsteuerbefreit.Checked = subReadBoolean("DefAdresseUmsatzsteuerBefreit", "A")
                    bsAdressen.Current("UmsatzsteuerBefreit") = subReadBoolean("DefAdresseUmsatzsteuerBefreit", "A")

                Case "DEL"
                    ' EndEdit commits the pending DelFlag change to the underlying DataRow.
                    ' Without it the change stays in the row's edit buffer and a later save would
                    ' not see it.
                    bsAdressen.Current("DelFlag") = True
                    bsAdressen.EndEdit()

                Case "COPY"
            End Select

        Catch ex As Exception
            ' The error array holds form name, method, error number, description and a fixed text,
            ' in that order. Err.Number is converted to a string implicitly.
            Dim strMessage = New String() {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strMessage, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the caller's start values into form fields and sets the window caption. strTable is
    ''' fixed to "Kunde".
    ''' </summary>
    Public Sub subLesenStartwerte()

        Dim strTable As String
        Dim strTextMessage As String

        Try
            ' The action is upper-cased so later Select Case and "NEW" checks match regardless of
            ' input case. For example, "new" becomes "NEW" and the caption becomes "Kunde neu
            ' anlegen".
            strAktion = Aktion.ToUpper
            intAdressenIdent = AdressenIdent
            strAdressenNummer = AdressenNummer
            ' The delete flag starts as False for every action. subDBZugriff sets it to True only
            ' for NEW.
            bolDelFlag = False
            strTable = "Kunde"
            Select Case strAktion
                Case "NEW"
                    Me.Text = strTable & " neu anlegen"
                Case "DEL"
                    Me.Text = strTable & " - löschen"
                Case "COPY"
                    Me.Text = strTable & " - kopieren"
                Case "EDIT"
                    Me.Text = strTable & " - anzeigen / bearbeiten "
                ' Unknown actions get the same caption as EDIT, minus the trailing space.
                Case Else
                    Me.Text = strTable & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            strTextMessage = "Start-Parameter"
            Dim strMessage = New String() {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strMessage, strTextMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the adapter for the single address, loads the detail lists, then fills the main
    ''' dataset. It closes the form when an existing address returns no row.
    ''' </summary>
    Public Sub subDBZugriff()

        Dim strTextMessage As String

        Try
            ' For NEW, a new ident is fetched first and the procedure is queried with DelFlag
            ' True. Every other action queries the passed ident with DelFlag False.
            If strAktion = "NEW" Then
                intAdressenIdent = fctIdentityNewAdressen()

                bolDelFlag = True
            End If
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString
            dsAdressenSng = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAdressenSng"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            ' The adapter keeps the command object created here. subZusatzdatenLaden later
            ' replaces the cmd and con fields, but it does not change this adapter's command, so
            ' the adapter must be built before that call.
            daAdressenSng = New SqlClient.SqlDataAdapter(cmd)

            ' AddWithKey loads primary-key information into the schema. The command builder needs
            ' that key to generate update and delete commands for this adapter.
            daAdressenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' The command builder derives insert, update and delete commands from the select
            ' command when daAdressenSng.Update is called later.
            cmb = New SqlClient.SqlCommandBuilder(daAdressenSng)

            subZusatzdatenLaden(intAdressenIdent)

            ' Because And does not short-circuit, the fill always runs, including for NEW. Only a
            ' zero row count with an action other than NEW, such as EDIT on a row no longer
            ' returned, leads to the record-missing handling and closing the form.
            If fctdsAdressenSngFill() = 0 And Not strAktion = "NEW" Then
                Call fctNoRecordMonitoring(0)
                Call subUpdateAdressenMulti("DEL")

                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception
            strTextMessage = "Datenbankzugriff"
            Dim strMessage = New String() {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            Call fctShowMessageError(strMessage, strTextMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' The parameter shadows the form field of the same name. Each of the four blocks reuses the
    ''' connection created at the start and follows the same pattern: run the stored procedure, fill
    ''' a table, unlock its columns, bind it through a BindingSource to a grid.
    ''' </summary>
    Public Sub subZusatzdatenLaden(ByVal intAdressenIdent As Int32)

        ' Durchführen des ConnectionString
        Call subAktuelleDatenbank()
        Dim intNumberOfRecords As Int32 = 0
        Dim bitIsEmpty As Boolean = False

        Dim intAnzahlNotizen As Int32
        Dim intAnzahlAlternativeAdressen As Int32
        Dim intAnzahlAnsprechpartner As Int32
        Dim intAnzahlKundenPreise As Int32


        Try
            ' Notizen
            ' Connection zur Datenbank
            con = New SqlClient.SqlConnection
            ' A new connection object is assigned to the shared con field, and all four commands
            ' below use it.
            con.ConnectionString = strConnectionString

            dsNotizenMultiAdresse = New DataSet
            ' SELECT - Command
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectNotizenMultiAdressen"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            daNotizen = New SqlClient.SqlDataAdapter(cmd)

            daNotizen.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off during Fill so rows load without per-row checks. Setting them
            ' back on validates all rows at once and throws if a key or unique constraint is
            ' broken, which the Catch below reports.
            dsNotizenMultiAdresse.EnforceConstraints = False

            intAnzahlNotizen = daNotizen.Fill(dsNotizenMultiAdresse, "Notizen")

            dsNotizenMultiAdresse.EnforceConstraints = True

            ' ReadOnly für alle Columns aufheben
            For Each dcColumns As DataColumn In dsNotizenMultiAdresse.Tables("Notizen").Columns
                ' With AddWithKey, the adapter can mark columns such as identity columns as
                ' ReadOnly. Clearing the flag lets code and the grid write to every column.
                dcColumns.ReadOnly = False
            Next

            ' Erstellen der BindungSource
            bsNotizenMultiAdresse = New BindingSource
            ' The BindingSource points at the dataset with the table name as DataMember, so the
            ' grid follows that table's rows and current position.
            bsNotizenMultiAdresse.DataSource = dsNotizenMultiAdresse
            bsNotizenMultiAdresse.DataMember = "Notizen"

            ' Füllen des Grids
            With dgvNotizen
                .DataSource = bsNotizenMultiAdresse

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Alternative Adressen
            dsAlternativAdressenMulti = New DataSet
            ' SELECT - Command
            cmd = New SqlClient.SqlCommand
            ' The adapter built with this command keeps it, so assigning a new command to cmd for
            ' the next block does not affect the notes adapter.
            cmd.Connection = con
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAlternativAdressenMultiAdressen"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            daAlternativAdressenMulti = New SqlClient.SqlDataAdapter(cmd)

            daAlternativAdressenMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            dsAlternativAdressenMulti.EnforceConstraints = False
            intAnzahlAlternativeAdressen = daAlternativAdressenMulti.Fill(dsAlternativAdressenMulti, "AlternativAdressen")
            dsAlternativAdressenMulti.EnforceConstraints = True

            ' ReadOnly für alle Columns aufheben
            For Each dcColumns As DataColumn In dsAlternativAdressenMulti.Tables("AlternativAdressen").Columns
                dcColumns.ReadOnly = False
            Next

            ' Erstellen der BindungSource
            bsAlternativAdressenMulti = New BindingSource
            bsAlternativAdressenMulti.DataSource = dsAlternativAdressenMulti
            bsAlternativAdressenMulti.DataMember = "AlternativAdressen"

            ' Füllen des Grids
            With dgvAlternativAdressen
                .DataSource = bsAlternativAdressenMulti

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Ansprechpartner
            dsAnsprechpartnerMulti = New DataSet
            ' SELECT - Command
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAnsprechpartnerMultiAdressen"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            daAnsprechpartnerMulti = New SqlClient.SqlDataAdapter(cmd)

            daAnsprechpartnerMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            dsAnsprechpartnerMulti.EnforceConstraints = False
            intAnzahlAnsprechpartner = daAnsprechpartnerMulti.Fill(dsAnsprechpartnerMulti, "Ansprechpartner")
            dsAnsprechpartnerMulti.EnforceConstraints = True

            ' ReadOnly für alle Columns aufheben
            For Each dcColumns As DataColumn In dsAnsprechpartnerMulti.Tables("Ansprechpartner").Columns
                dcColumns.ReadOnly = False
            Next

            ' Erstellen der BindungSource
            bsAnsprechpartnerMulti = New BindingSource
            bsAnsprechpartnerMulti.DataSource = dsAnsprechpartnerMulti
            bsAnsprechpartnerMulti.DataMember = "Ansprechpartner"

            ' Füllen des Grids
            With dgvAnsprechpartner
                .DataSource = bsAnsprechpartnerMulti

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Kunden-Preise
            dsKundenPreiseMultiAdressen = New DataSet
            ' SELECT - Command
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectKundenPreiseMultiAdressen"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With

            daKundenPreiseMultiAdressen = New SqlClient.SqlDataAdapter(cmd)

            daKundenPreiseMultiAdressen.MissingSchemaAction = MissingSchemaAction.AddWithKey

            dsKundenPreiseMultiAdressen.EnforceConstraints = False
            ' The Fill result is the number of rows added to the table. For example, three price
            ' rows give 3.
            intAnzahlKundenPreise = daKundenPreiseMultiAdressen.Fill(dsKundenPreiseMultiAdressen, "KundenPreise")
            dsKundenPreiseMultiAdressen.EnforceConstraints = True

            ' ReadOnly für alle Columns aufheben
            For Each dcColumns As DataColumn In dsKundenPreiseMultiAdressen.Tables("KundenPreise").Columns
                dcColumns.ReadOnly = False
            Next

            ' Erstellen der BindungSource
            bsKundenPreiseMultiAdressen = New BindingSource
            bsKundenPreiseMultiAdressen.DataSource = dsKundenPreiseMultiAdressen
            bsKundenPreiseMultiAdressen.DataMember = "KundenPreise"

            ' Füllen des Grids
            With dgvKundenPreise
                .DataSource = bsKundenPreiseMultiAdressen

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Kombo's mit Werten füllen
            Call subLoadGroup()

        Catch ex As Exception
            ' One handler covers all four loads, so the message does not say which list failed.
            Dim strTextMessage As String = "Datenbankzugriff"
            Dim strMessage = New String() {Me.Name, "subZusatzdatenLaden", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            Call fctShowMessageError(strMessage, strTextMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Refills the main address dataset and returns the row count. It has no handler of its own, so
    ''' errors reach the caller's Catch.
    ''' </summary>
    Public Function fctdsAdressenSngFill() As Int32

        ' Clear removes earlier rows first. Otherwise, with key information present, Fill would
        ' merge by key and keep rows the procedure no longer returns.
        dsAdressenSng.Clear()
        dsAdressenSng.EnforceConstraints = False
        ' The count is also kept in intAnzahlAdressenSng for other code in the class. Zero means
        ' the procedure returned no address row.
        intAnzahlAdressenSng = daAdressenSng.Fill(dsAdressenSng, "Adressen")
        dsAdressenSng.EnforceConstraints = True

        Return intAnzahlAdressenSng
    End Function

End Class
