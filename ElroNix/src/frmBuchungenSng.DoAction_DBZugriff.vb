' Prepares the booking form's data, either loading a booking or filling a new one with defaults.
' subDBZugriff loads a booking header and its positions into data sets and binds them through
' binding sources to the controls and the position grid. subDoAction then fills the new header row
' with defaults read from settings, writing each value to the row and to its control. For a new
' booking subDBZugriff has to run first: it reserves the ident and builds bsBuchungenSng, while
' subDoAction writes into bsBuchungenSng.Current and changes strAktion from "NEW" to "EDIT", which
' subDBZugriff tests. Because of Option Compare Text, every string comparison below ignores case,
' so "new" matches "NEW" and "ns" matches "NS". Both methods show errors in a message box instead
' of passing them on.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    ' Deklaration der Datadapter


    ''' <summary>
    ''' Initialisierung des Formulares für die Neuerfassung bzw. der Korrektur (dateninitialisierung)
    ''' </summary>
    Public Sub subDoAction()

        Try
            ' Both branches of IIf give strAktion, so this keeps the action as it was on entry,
            ' before the NEW branch below overwrites strAktion with "EDIT".
            strAktion_MultiUpdate = IIf(strAktion = "NEW", "NEW", strAktion)
            ' Only "NEW" does any work; "EDIT" and "DEL" leave at once and "COPY" falls through to
            ' the end, so those actions keep the row exactly as loaded.
            Select Case strAktion
                Case Is = "EDIT"
                    Exit Sub

                Case Is = "NEW"
                    '----------------------------------------------------------------------------------------------------
                    ' 1. Stammdaten - Intialisierung der Textboxen und der Kombos
                    '----------------------------------------------------------------------------------------------------
                    strAktion = "EDIT"

                    ' Writes go to whatever row is current, so bsBuchungenSng must already be
                    ' bound to a loaded row, as subDBZugriff arranges.
                    bsBuchungenSng.Current("DelFlag") = False
                    bsBuchungenSng.Current("BuchungsartIdent") = byteBuchungsArt
                    bsBuchungenSng.Current("AdressenIdent") = 0
                    bsBuchungenSng.Current("AlternativadressenIdent") = 0
                    ' Each default is written both to the row and to its control, and changing
                    ' only one of them lets the two disagree. Booking types other than 2, 3, 4, 6,
                    ' 8 and 10 keep whatever the loaded row holds for status, Skonto and
                    ' Buchungsbasis.
                    ' The lists hold Byte idents, and Mono finds a SelectedValue only of that type (CByte).
                    Select Case byteBuchungsArt
                        ' Case 2 is the only type that takes all four values, including the
                        ' status, from settings.
                        Case Is = 2
                            'Aufträge
                            bsBuchungenSng.Current("BuchungsstatusIdent") = fctReadByte("DefBuchungsstatusIdent", "A", Nothing)
                            cbBuchungsStatus.SelectedValue = fctReadByte("DefBuchungsstatusIdent", "A", Nothing)
                            bsBuchungenSng.Current("SkontobasisIdent") = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            cbSkontoBasis.SelectedValue = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            bsBuchungenSng.Current("SkontoIdent") = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            bsBuchungenSng.Current("BuchungsbasisIdent") = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                            cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                        ' Case 3 sets all four values to 255 and locks the Skonto combo, so the
                        ' user cannot pick a discount for this type.
                        Case Is = 3
                            'Vormerkungen
                            bsBuchungenSng.Current("BuchungsstatusIdent") = 255
                            cbBuchungsStatus.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontobasisIdent") = 255
                            cbSkontoBasis.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontoIdent") = 255
                            cbSkonto.SelectedValue = CByte(255)
                            cbSkonto.Enabled = False
                            bsBuchungenSng.Current("BuchungsbasisIdent") = 255
                            cbBuchungsBasis.SelectedValue = CByte(255)
                        ' Case 4 matches case 3 except that Buchungsbasis still comes from its
                        ' setting.
                        Case Is = 4
                            'Anfragen
                            bsBuchungenSng.Current("BuchungsstatusIdent") = 255
                            cbBuchungsStatus.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontobasisIdent") = 255
                            cbSkontoBasis.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontoIdent") = 255
                            cbSkonto.SelectedValue = CByte(255)
                            cbSkonto.Enabled = False
                            bsBuchungenSng.Current("BuchungsbasisIdent") = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                            cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                        Case Is = 6
                            'Lieferscheine
                            bsBuchungenSng.Current("BuchungsstatusIdent") = 255
                            cbBuchungsStatus.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontobasisIdent") = 255
                            cbSkontoBasis.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontoIdent") = 255
                            cbSkonto.SelectedValue = CByte(255)
                            cbSkonto.Enabled = False
                            bsBuchungenSng.Current("BuchungsbasisIdent") = 255
                            cbBuchungsBasis.SelectedValue = CByte(255)
                        ' Cases 8 and 10 set only the status to 255 and take Skontobasis, Skonto
                        ' and Buchungsbasis from settings, leaving the Skonto combo enabled.
                        Case Is = 8
                            'Rechnungen
                            bsBuchungenSng.Current("BuchungsstatusIdent") = 255
                            cbBuchungsStatus.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontobasisIdent") = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            cbSkontoBasis.SelectedValue = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            bsBuchungenSng.Current("SkontoIdent") = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            bsBuchungenSng.Current("BuchungsbasisIdent") = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                            cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                        Case Is = 10
                            'Gutschriften
                            bsBuchungenSng.Current("BuchungsstatusIdent") = 255
                            cbBuchungsStatus.SelectedValue = CByte(255)
                            bsBuchungenSng.Current("SkontobasisIdent") = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            cbSkontoBasis.SelectedValue = fctReadByte("DefSkontobasisIdent", "A", Nothing)
                            bsBuchungenSng.Current("SkontoIdent") = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent", "A", Nothing)
                            bsBuchungenSng.Current("BuchungsbasisIdent") = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                            cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A", Nothing)
                    End Select
                    ' Runs after the type-specific block, so it sees the Skonto and Skontobasis
                    ' values just set for this booking type.
                    subSetSkontodaten()

                    bsBuchungenSng.Current("UmsatzsteuerBefreit") = subReadBoolean("DefAdresseUmsatzsteuerBefreit", "A", Nothing)
                    Me.chbUmsatzsteuerBefreit.Checked = subReadBoolean("DefAdresseUmsatzsteuerBefreit", "A", Nothing)
                    bsBuchungenSng.Current("SummenBild") = subReadBoolean("DefSummenBild", "A", Nothing)
                    Me.chbSummenBild.Checked = subReadBoolean("DefSummenBild", "A", Nothing)

                    '----------------------------------------------------------------------------------------------------
                    ' Druckkennzeichen Pos-Spalte 
                    '----------------------------------------------------------------------------------------------------
                    If subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S", Nothing) = False Then
                        bsBuchungenSng.Current("PosSpalteDrucken") = subReadBoolean("DefDruckPosSpalteDruckenSys", "S", Nothing)
                        Me.chbPosDrucken.Checked = subReadBoolean("DefDruckPosSpalteDruckenSys", "S", Nothing)
                    Else
                        bsBuchungenSng.Current("PosSpalteDrucken") = subReadBoolean("DefDruckPosSpalteDrucken", "A", Nothing)
                        Me.chbPosDrucken.Checked = subReadBoolean("DefDruckPosSpalteDrucken", "A", Nothing)
                    End If

                    ' The row keeps the full date and time, while the text box gets the same
                    ' moment converted to a string; the two calls read the clock separately.
                    bsBuchungenSng.Current("BuchungsDatum") = Date.Now
                    Me.dtxbBuchungsDatum.Text = Date.Now

                    bsBuchungenSng.Current("RabattartIdent") = fctReadByte("DefSummenrabattartIdent", "A", Nothing)
                    Me.cbRabattArt.SelectedValue = fctReadByte("DefSummenrabattartIdent", "A", Nothing)

                    bsBuchungenSng.Current("SachbearbeiterIdent") = fctReadInt16("DefSachbearbeiterIdent", "A", Nothing)
                    Me.cbSachbearbeiter.SelectedValue = fctReadInt16("DefSachbearbeiterIdent", "A", Nothing)

                    bsBuchungenSng.Current("SummenRabatt") = 0
                    ' The text uses a comma as the decimal separator with three places, matching
                    ' the zero written to the row.
                    Me._03nbSummenRabatt.Text = "0,000"
                    bsBuchungenSng.Current("Umsatz") = 0
                    Me._03nbUmsatz.Text = "0,000"
                    ' These digit counts come from "S" settings and go only to the row; no control
                    ' is set here.
                    bsBuchungenSng.Current("ADSPreisNetto") = fctReadByte("DefAnzDezPreisNetto", "S", Nothing)
                    bsBuchungenSng.Current("ADSPreisBrutto") = fctReadByte("DefAnzDezPreisBrutto", "S", Nothing)
                    bsBuchungenSng.Current("ADSSumPreisNetto") = fctReadByte("DefAnzDezSumPreisNetto", "S", Nothing)
                    bsBuchungenSng.Current("ADSSumPreisBrutto") = fctReadByte("DefAnzDezSumPreisBrutto", "S", Nothing)
                    bsBuchungenSng.Current("ADSMenge") = fctReadByte("DefAnzDezBestandMenge", "S", Nothing)
                    bsBuchungenSng.Current("ADSUStProz") = fctReadByte("DefAnzDezMwst", "S", Nothing)
                    '----------------------------------------------------------------------------------------------------
                    Dim dvUSt As New DataView(dsCrossRefArtikel.Tables("Umsatzsteuer"))
                    Dim drvUSt As DataRowView
                    '----------------------------------------------------------------------------------------------------
                    For Each drvUSt In dvUSt
                        '----------------------------------------------------------------------------------------------------
                        If drvUSt("SatzArt").trim = "NS" Then
                            ' SatzArt is trimmed before comparing, so "NS " with padding matches.
                            ' If several rows share a SatzArt, the last one read wins, and if none
                            ' matches, the row keeps its loaded value.
                            bsBuchungenSng.Current("UStSatzNS") = drvUSt("UmsatzsteuerSatz")
                        ElseIf drvUSt("SatzArt").trim = "ES" Then
                            bsBuchungenSng.Current("UStSatzES") = drvUSt("UmsatzsteuerSatz")
                        End If
                        '----------------------------------------------------------------------------------------------------
                    Next
                ' Deletion needs no defaults, so the row stays as loaded.
                Case Is = "DEL"
                    Exit Sub

                Case Is = "COPY"
            End Select
        Catch ex As Exception
            ' An exception anywhere above ends the defaults at that point; values already written
            ' stay in the row and its controls.
            Dim strMessage(4), strCaption As String
            strCaption = "Aktionen ausführen"
            ' Err is filled from the caught exception, so its number and description describe ex.
            strMessage(0) = Me.Name : strMessage(1) = "subDoAction" : strMessage(2) = Err.Number : strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' db-Zugriff aocnamed für neue
    ''' </summary>
    Public Sub subDBZugriff()
        '----------------------------------------------------------------------------------------------------
        ' Datenbank für die Stammdatensuche auf Live schalten 
        '----------------------------------------------------------------------------------------------------
        subAktuelleDatenbank()

        ' subAktuelleDatenbank is called before this Try, so an error there is not reported by
        ' this handler.
        Try
            ' A new booking reserves its ident first, and the select then runs with that ident and
            ' a DelFlag of True instead of the form's previous values.
            If strAktion = "NEW" Then
                intBuchungsIdent = fctIdentityNewBuchungen()
                bolDelFlag = True
            End If

            Dim strConnectionString_Temp As String

            strConnectionString_Temp = strConnectionString

            ' The connection is never opened here; each Fill opens it and closes it again, and
            ' both commands share it.
            con = New SqlConnection
            con.ConnectionString = strConnectionString_Temp

            '------------------------------------------------------------------------------------------------------------------------
            ' 1. Stammdaten
            '------------------------------------------------------------------------------------------------------------------------
            dsBuchungenSng = New DataSet
            ' The command is built fresh because daBuchungenSng keeps it as its select command;
            ' reusing the variable later does not change this adapter.
            cmd = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungenSng"
            With cmd.Parameters
                .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With
            daBuchungenSng = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the table, which the command builder and row
            ' lookups need.
            daBuchungenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' The builder derives insert, update and delete commands from the select of
            ' daBuchungenSng only; the detail adapter below gets no builder.
            cmb = New SqlCommandBuilder(daBuchungenSng)


            ' Constraints stay off during the fill and are checked when switched back on, so rows
            ' that break a key or constraint raise an error there and land in the handler.
            dsBuchungenSng.EnforceConstraints = False
            ' The number of rows returned is kept in intAnzahlBuchungen for other code on the
            ' form.
            intAnzahlBuchungen = daBuchungenSng.Fill(dsBuchungenSng, "Buchungen")
            dsBuchungenSng.EnforceConstraints = True

            bsBuchungenSng = New BindingSource
            bsBuchungenSng.DataMember = "Buchungen"
            bsBuchungenSng.DataSource = dsBuchungenSng

            '------------------------------------------------------------------------------------------------------------------------
            ' 1. Daten der Detaildatenbank
            '------------------------------------------------------------------------------------------------------------------------
            dsBuchDetailsMulti = New DataSet
            cmd = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungsDetailsMulti"

            With cmd.Parameters
                .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
                ' Both position values come from "S" settings; @TZ is sent as three fixed
                ' characters.
                .Add("@Stellen", SqlDbType.TinyInt).Value = fctReadByte("DefPosStellen", "S", Nothing)
                .Add("@TZ", SqlDbType.Char, 3).Value = fctReadString("DefPosTZ", "S", Nothing)
            End With
            daBuchDetailsMulti = New SqlDataAdapter(cmd)
            daBuchDetailsMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

            Dim intAnzahlBuchDetails As Integer

            ' Same fill pattern as the header: constraints are checked only after all positions
            ' are loaded.
            dsBuchDetailsMulti.EnforceConstraints = False
            intAnzahlBuchDetails = daBuchDetailsMulti.Fill(dsBuchDetailsMulti, "BuchDetails")
            dsBuchDetailsMulti.EnforceConstraints = True
            '----------------------------------------------------------------------------------------------------
            Dim dcStamm As DataColumn
            '----------------------------------------------------------------------------------------------------
            For Each dcStamm In dsBuchDetailsMulti.Tables("BuchDetails").Columns
                '----------------------------------------------------------------------------------------------------
                dcStamm.ReadOnly = False
                ' The following limits cap how many characters a user can enter in these text
                ' columns.
                If dcStamm.ColumnName = "Lieferant" Then
                    dcStamm.MaxLength = 43
                End If
                If dcStamm.ColumnName = "HG_POS" Then
                    dcStamm.MaxLength = 13
                End If
                If dcStamm.ColumnName = "HG_POS_SORT" Then
                    dcStamm.MaxLength = 13
                End If
                If dcStamm.ColumnName = "HGKennung" Then
                    dcStamm.MaxLength = 5
                End If
                '----------------------------------------------------------------------------------------------------
            Next

            ' The grid is bound to the positions only through this binding source, so its position
            ' follows the grid's current row.
            bsBuchDetailsMulti = New BindingSource

            bsBuchDetailsMulti.DataSource = dsBuchDetailsMulti
            bsBuchDetailsMulti.DataMember = "BuchDetails"

            With Me.dgvPositionen
                .DataSource = bsBuchDetailsMulti
                ' Full-row selection makes the grid select whole position rows rather than single
                ' cells.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            ' Any failure while loading ends the method here, and data sets or binding sources
            ' already replaced keep their new, partly filled state.
            Dim strMessage(4), strCaption As String

            strCaption = "Datenbankzugriff"
            strMessage(0) = Me.Name : strMessage(1) = "subDBZugriff" : strMessage(2) = Err.Number : strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
