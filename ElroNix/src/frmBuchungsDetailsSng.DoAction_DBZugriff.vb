' Sets up the single booking-detail line that the form edits and loads the data it needs.
' subDBZugriff_Details fills dsDetailsSng from the database with the one detail row for
' intBuchDetailIdent. subDBZugriff_HG fills the booking's Hauptgruppen for intBuchungsIdent.
' subDoAction then acts on the current row of bsDetailsSng according to strAktion. For NEW it
' appends a row and writes default values both to the controls and to the matching columns. The
' loading methods share the con, cmd and cmb fields, so each call replaces the objects the
' previous one left there.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmBuchungsDetailsSng
    Inherits Form

    ''' <summary>
    ''' Steuert die Aktionen beim einfügen neuer Datensätze
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDoAction()

        ' Any exception in an action shows a message and returns; after AddNew this leaves the new
        ' row holding only the columns written up to that point.
        Try

            ' strAktion is compared as text, and Option Compare Text makes the comparison
            ' case-insensitive, so "new" also selects the NEW branch.
            Select Case strAktion

                Case "EDIT"
                    ' EDIT leaves the loaded row exactly as the fill produced it.
                    Exit Sub

                Case "NEW"

                    ' AddNew makes the appended row the Current item, so every Current(...) write
                    ' below goes to the new row and not to a loaded one.
                    bsDetailsSng.AddNew()
                    bsDetailsSng.Current("DelFlag") = False
                    bsDetailsSng.Current("BuchungsIdent") = intBuchungsIdent
                    bsDetailsSng.Current("ArtikelIdent") = 0
                    bsDetailsSng.Current("LagerIdent") = 0
                    bsDetailsSng.Current("ArtikelNummer") = " "
                    bsDetailsSng.Current("AlternativProdukt") = False

                    ' Each control is set next to its column so the screen and the row start from
                    ' the same defaults.
                    cbHG.SelectedValue = 0
                    bsDetailsSng.Current("BuchungsDetailHGIdent") = 0

                    'Positionsnummer automatisch vorbesetzen
                    If modSettings.subReadBoolean("DefPosNumericOnly", "S", Nothing) And modSettings.subReadBoolean("DefPosAutoNum", "S", Nothing) Then
                        ' The next position is one step above the highest numeric position already
                        ' on the booking; positions that are not numeric are ignored.
                        Dim strPos As String
                        Dim intPos As Integer = 0

                        Dim dvPositionen As DataView
                        dvPositionen = New DataView(dtPositionen)

                        ' With no existing positions, the configured start value is used directly.
                        If dvPositionen.Count > 0 Then
                            For Each dv As DataRowView In dvPositionen
                                If IsNumeric(dv.Item("PositionsNummer")) Then
                                    If CInt(dv.Item("PositionsNummer")) > intPos Then
                                        intPos = CInt(dv.Item("PositionsNummer"))
                                    End If
                                End If
                            Next
                            ' Worked example with a step of 10 and a highest position of 25: 25 +
                            ' 10 gives 35.
                            intPos = intPos + modSettings.fctReadByte("DefPosNumericStufung", "S", Nothing)

                            'Positionsnummer in Stufung bringen
                            If intPos Mod modSettings.fctReadByte("DefPosNumericStufung", "S", Nothing) <> 0 Then

                                ' Continuing the example, 35 Mod 10 is 5, so the value is rounded
                                ' down to 10 * (35 \ 10) = 30. This puts it back on the step grid.
                                intPos = modSettings.fctReadByte("DefPosNumericStufung", "S", Nothing) * (intPos \ modSettings.fctReadByte("DefPosNumericStufung", "S", Nothing))

                            End If

                            'Falls oben "0" rausgekommen wäre, Startwert nehmen
                            If intPos = 0 Then
                                ' If the calculation yields 0, the configured start value is used
                                ' instead.
                                intPos = modSettings.fctReadInt16("DefPosStartwert", "S", Nothing)
                            End If
                            strPos = CStr(intPos)
                        Else
                            'Startwert übertragen
                            strPos = CStr(modSettings.fctReadInt16("DefPosStartwert", "S", Nothing))
                        End If

                        ' The same formatted string goes to the textbox and to the row, so both
                        ' show the identical position number.
                        txbPosition.Text = fctFormatPositionsnummer(strPos)
                        bsDetailsSng.Current("PositionsNummer") = fctFormatPositionsnummer(strPos)

                    End If

                    '-------------------------
                    'Numeric-Box Decimalstellen setzen
                    nbAktuellerBestand.Decimale = ADSMenge
                    ' Quantity boxes use the quantity decimals, price boxes use the net-price
                    ' decimals, and the VAT box uses the VAT-percent decimals.
                    nbBuchMenge.Decimale = ADSMenge

                    nbPreisSTD.Decimale = ADSPreisNetto
                    nbRabatt.Decimale = ADSPreisNetto
                    nbVerkaufsPreis.Decimale = ADSPreisNetto
                    nbMwstSatz.Decimale = ADSUStProz
                    'Abhängig von Buchungs-Basis
                    If BuchungsBasisIdent = 2 Then
                        ' With a booking basis of 2 the total is shown with gross-price decimals;
                        ' any other basis uses net-price decimals.
                        _02nbPreisGesamt.Decimale = ADSPreisBrutto
                    Else
                        _02nbPreisGesamt.Decimale = ADSPreisNetto
                    End If

                    ' The zero texts use a comma as the decimal separator and match the decimal
                    ' counts set just above.
                    nbAktuellerBestand.Text = "0,000"

                    cbLagerMe.SelectedValue = 0

                    nbBuchMenge.Text = "0,000"
                    bsDetailsSng.Current("Menge") = 0

                    cbVKMe.SelectedValue = 0
                    bsDetailsSng.Current("MeIdent") = 0

                    nbPreisSTD.Text = "0,0000"
                    bsDetailsSng.Current("PreisSTD") = 0
                    nbRabatt.Text = "0,0000"
                    bsDetailsSng.Current("DirektRabatt") = 0
                    ' The discount type starts at ident 2 rather than 0, in both the combo box and
                    ' the row.
                    cbRabattArt.SelectedValue = 2
                    bsDetailsSng.Current("DirektrabattartIdent") = 2
                    cbPEGruppe.SelectedValue = 0
                    bsDetailsSng.Current("PEGruppenIdent") = 0
                    cbPEVerfahren.SelectedValue = 0
                    bsDetailsSng.Current("PEVerfahrenIdent") = 0
                    nbMwstSatz.Text = "0,0"
                    bsDetailsSng.Current("UmsatzsteuerSatz") = 0
                    nbVerkaufsPreis.Text = "0,0000"
                    bsDetailsSng.Current("Preis") = 0
                    _02nbPreisGesamt.Text = "0,00"
                    bsDetailsSng.Current("PreisGesamt") = 0

                    bsDetailsSng.Current("BestandAngepasst") = False
                    bsDetailsSng.Current("AlternativProdukt") = False
                    chbDruckenBeschreibung.Checked = False
                    bsDetailsSng.Current("DruckenBeschreibung") = False
                    chbDruckenMerkmale.Checked = True
                    bsDetailsSng.Current("DruckenMerkmale") = True
                    chbAutoBestellung.Checked = False
                    bsDetailsSng.Current("AutoBestellung") = False
                    chbBuchungUnterbestand.Checked = True
                    bsDetailsSng.Current("BuchungUnterbestand") = True
                    chbAutoBestandsanpassung.Checked = True
                    bsDetailsSng.Current("AutoBestandsanpassung") = True
                    chbLagerhaltig.Checked = False
                    bsDetailsSng.Current("Lagerhaltig") = False

                    chbSkonto.Checked = False
                    bsDetailsSng.Current("Skonto") = False
                    chbProvision.Checked = False
                    bsDetailsSng.Current("Provision") = False
                    chbArtikelRabatt.Checked = True
                    bsDetailsSng.Current("ArtikelRabatt") = True
                    chbKundenRabatt.Checked = False
                    bsDetailsSng.Current("KundenRabatt") = False
                    chbKategorieRabatt.Checked = False
                    bsDetailsSng.Current("KategorieRabatt") = False
                    chbWarengruppenRabatt.Checked = False
                    bsDetailsSng.Current("WarenGrpRabatt") = False
                    chbAktionsRabatt.Checked = False
                    bsDetailsSng.Current("AktionsRabatt") = False

                    Dim blnSonderPreis As Boolean = False
                    Dim blnKatPreis As Boolean = False
                    Dim blnKunPreis As Boolean = False

                    ' The three price flags are used as they stand after subKB_Preisgestaltung
                    ' runs for intAdressenIdent. They start out False.
                    subKB_Preisgestaltung(intAdressenIdent, False, blnSonderPreis, blnKatPreis, blnKunPreis)

                    chbSonderPreis.Checked = blnSonderPreis
                    bsDetailsSng.Current("Sonderpreis") = blnSonderPreis
                    chbKundenPreis.Checked = blnKunPreis
                    bsDetailsSng.Current("Kundenpreis") = blnKunPreis
                    chbKategoriePreis.Checked = blnKatPreis
                    bsDetailsSng.Current("Kategoriepreis") = blnKatPreis

                    'Steuerzeichen-Boxen zurücksetzen
                    'Code 39
                    chbSW.Checked = False
                    bsDetailsSng.Current("StrgSW") = False
                    ' The position flags of the control-character fields start True, while their
                    ' on/off flags start False.
                    bsDetailsSng.Current("StrgSWPosition") = True
                    ' Code 128
                    chbZS.Checked = False
                    bsDetailsSng.Current("StrgZS") = False
                    bsDetailsSng.Current("StrgZSText") = ""
                    bsDetailsSng.Current("StrgZSPosition") = True
                    chbTL.Checked = False
                    bsDetailsSng.Current("StrgTL") = False
                    bsDetailsSng.Current("StrgTLDicke") = 1
                    bsDetailsSng.Current("StrgTLPosition") = True
                    'Falzmarke
                    chbFT.Checked = False
                    bsDetailsSng.Current("StrgFT") = False
                    bsDetailsSng.Current("StrgFTBeschreibung") = ""
                    bsDetailsSng.Current("StrgFTPosition") = True
                    'Adresse
                    chbAS.Checked = False
                    bsDetailsSng.Current("StrgAS") = False
                    bsDetailsSng.Current("StrgASPosition") = True
                    bsDetailsSng.Current("StrgASHoehe") = 1

                    ' Every column of the Details table is made writable so values can be written
                    ' to the new row. This includes columns that the key-aware fill may have
                    ' marked read-only.
                    For Each dc As DataColumn In dsDetailsSng.Tables("Details").Columns
                        dc.ReadOnly = False
                    Next

                    ' This branch must come after the general defaults. For orders and delivery
                    ' notes it switches off the discount, stock and Code 128 flags, including
                    ' ArtikelRabatt, which defaults to True otherwise.
                    If byteBuchungsArtIdent = eSysBuchart.Bestellung Or byteBuchungsArtIdent = eSysBuchart.Lieferschein Then

                        chbSkonto.Checked = False
                        bsDetailsSng.Current("Skonto") = False
                        chbProvision.Checked = False
                        bsDetailsSng.Current("Provision") = False
                        chbArtikelRabatt.Checked = False
                        bsDetailsSng.Current("ArtikelRabatt") = False
                        chbKundenRabatt.Checked = False
                        bsDetailsSng.Current("KundenRabatt") = False
                        chbKategorieRabatt.Checked = False
                        bsDetailsSng.Current("KategorieRabatt") = False
                        chbWarengruppenRabatt.Checked = False
                        bsDetailsSng.Current("WarenGrpRabatt") = False
                        chbAktionsRabatt.Checked = False
                        bsDetailsSng.Current("AktionsRabatt") = False
                        chbLagerhaltig.Checked = False
                        bsDetailsSng.Current("Lagerhaltig") = False
                        chbAutoBestellung.Checked = False
                        bsDetailsSng.Current("AutoBestellung") = False
                        chbBuchungUnterbestand.Checked = False
                        bsDetailsSng.Current("BuchungUnterbestand") = False
                        chbAutoBestandsanpassung.Checked = False
                        bsDetailsSng.Current("AutoBestandsanpassung") = False

                        'Steuerzeichen-Boxen zurücksetzen
                        'Code 128
                        chbZS.Checked = False
                        bsDetailsSng.Current("StrgZS") = False
                        txbZSText.Text = ""
                        bsDetailsSng.Current("StrgZSText") = ""

                    End If

                    ' The article selection is cleared last, after all row defaults are in place.
                    cbArtikelIdent.SelectedValue = 0

                    Exit Sub

                Case "DEL"

                    ' Deleting only sets DelFlag on the row, which stays in the table. EndEdit
                    ' commits the pending edit into the underlying DataRow.
                    bsDetailsSng.Current("DelFlag") = True
                    bsDetailsSng.EndEdit()

                    Exit Sub

                ' Copy keeps the loaded line; fctIncludeRecord saves it as a new one and writes its
                ' ident back, so the key column must be writable as for NEW.
                Case "COPY"
                    For Each dc As DataColumn In dsDetailsSng.Tables("Details").Columns
                        dc.ReadOnly = False
                    Next
            End Select

        Catch ex As System.Exception
            ' The error array holds the form name, the method name, the error number, the error
            ' text and the message shown to the user.
            Dim arrError() As String = {Me.Name, "subDoAction", CStr(Err.Number), Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(arrError, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Datenbankstruktur anlegen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDBZugriff_Details()

        'Datenbankstruktur anlegen
        subAktuelleDatenbank()

        Try

            ' subAktuelleDatenbank runs before this Try, so errors raised there are not handled by
            ' this method.
            Dim conString As String = strConnectionString

            ' A new connection is created on each call and is never opened here. Fill opens a
            ' closed connection itself and closes it again afterwards.
            con = New SqlConnection()
            con.ConnectionString = conString

            dsDetailsSng = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "usp_SelectBuchungsDetailsSng"

            With cmd.Parameters
                ' Only the detail row with intBuchDetailIdent is requested, so a successful fill
                ' returns at most the rows for that one detail ident.
                .Add("@BuchDetailIdent", SqlDbType.Int).Value = intBuchDetailIdent
            End With

            daDetailsSng = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the schema. The command builder needs that
            ' key to generate update and delete commands for this adapter.
            daDetailsSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' cmb is also assigned in subDBZugriff_HG, so after both methods run it refers to the
            ' builder of whichever ran last. Each builder still stays tied to its own adapter.
            cmb = New SqlCommandBuilder(daDetailsSng)


            ' Constraints are off during the fill. Switching them back on afterwards checks the
            ' loaded rows, and a violation lands in the Catch.
            dsDetailsSng.EnforceConstraints = False

            ' Fill returns the number of rows loaded, for example 0 when no detail row exists yet.
            intAnzahlDetailsSng = daDetailsSng.Fill(dsDetailsSng, "Details")

            dsDetailsSng.EnforceConstraints = True

        Catch ex As System.Exception
            ' A failure is marked with -1 only while the count is still 0. A count that a
            ' successful Fill already wrote is left unchanged.
            If intAnzahlDetailsSng = 0 Then intAnzahlDetailsSng = -1

            Dim arrError() As String = {Me.Name, "subDBZugriff Details", CStr(Err.Number), Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(arrError, "Datenbankzugriff Details", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Datenbankstruktur für die Hauptgruppen anlegen 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDBZugriff_HG()

        'Datenbankstruktur anlegen
        subAktuelleDatenbank()

        Try

            Dim conString As String = strConnectionString

            con = New SqlConnection()
            con.ConnectionString = conString

            dsBuchungsDetailsHGMulti = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "usp_SelectBuchungsDetailsHGMulti_Option"

            With cmd.Parameters
                ' The main groups are loaded for the whole booking, not for a single detail line.
                .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
            End With

            daBuchungsDetailsHGMulti = New SqlDataAdapter(cmd)
            daBuchungsDetailsHGMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlCommandBuilder(daBuchungsDetailsHGMulti)

            ' Constraints are handled the same way as in subDBZugriff_Details, but a failure here
            ' leaves intAnzahlBuchungsDetailsHGMulti unchanged rather than setting it to -1.
            dsBuchungsDetailsHGMulti.EnforceConstraints = False

            intAnzahlBuchungsDetailsHGMulti = daBuchungsDetailsHGMulti.Fill(dsBuchungsDetailsHGMulti, "Hauptgruppen")

            dsBuchungsDetailsHGMulti.EnforceConstraints = True

        Catch ex As System.Exception

            Dim arrError() As String = {Me.Name, "subDBZugriff HG", CStr(Err.Number), Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(arrError, "Datenbankzugriff HG", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        End Try

    End Sub

End Class
