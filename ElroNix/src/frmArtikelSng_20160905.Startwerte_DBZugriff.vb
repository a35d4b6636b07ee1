' Prepares the single-article form: subLesenStartwerte copies the incoming action, ident and
' number into working fields and sets the caption, subDBZugriff loads the article row through a
' stored procedure, and subDoAction applies per-action values to the current bound row. All three
' share strAktion, intArtikelIdent and bolDelFlag, so subLesenStartwerte has to run before the
' other two. subDoAction writes into bsArtikel.Current, so it needs a current row to exist. Option
' Compare Text makes the string comparisons in the Select Case blocks case-insensitive, so "new"
' also matches "NEW". Each routine catches any exception and reports it through
' fctShowMessageError instead of passing it on.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region    'Declarations

#Region "Variablen"

#End Region    'Variablen

#Region "Sub's und Function's"

    ''' <summary>
    ''' Applies the action to the loaded record. EDIT and COPY change nothing, and an unknown action
    ''' falls through all cases.
    ''' </summary>
    Sub subDoAction()
        Dim Fehlermeldung() As String
        Dim Fehlerquelle As String

        Try

            Select Case strAktion

                Case Is = "EDIT"

                ' Each default is read from the settings store under category "A"c and written
                ' twice: once into the visible control and once into the matching column of the
                ' current row.
                Case Is = "NEW"
                    ' A new row starts with DelFlag False, even though subDBZugriff queried with
                    ' @DelFlag True for NEW.
                    bsArtikel.Current("DelFlag") = False
                    rbOriginal.Checked = subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)
                    bsArtikel.Current("InfoBasis") = subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)
                    cbArtikelStatus.SelectedValue = fctReadInt32("DefArtikelArtikelstatusIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelstatusIdent") = fctReadInt32("DefArtikelArtikelstatusIdent", "A"c, Nothing)
                    cbFENBETO.SelectedValue = fctReadInt32("DefArtikelFENBETOIdent", "A"c, Nothing)
                    bsArtikel.Current("FENBETOIdent") = fctReadInt32("DefArtikelFENBETOIdent", "A"c, Nothing)
                    cbWarenGruppe.SelectedValue = fctReadInt32("DefArtikelWarengruppenIdent", "A"c, Nothing)
                    bsArtikel.Current("WarengruppenIdent") = fctReadInt32("DefArtikelWarengruppenIdent", "A"c, Nothing)
                    cbVKMe.SelectedValue = fctReadInt32("DefArtikelVKMEIdent", "A"c, Nothing)
                    bsArtikel.Current("VKMeIdent") = fctReadInt32("DefArtikelVKMEIdent", "A"c, Nothing)
                    cbEKMe.SelectedValue = fctReadInt32("DefArtikelEKMEIdent", "A"c, Nothing)
                    bsArtikel.Current("EKMeIdent") = fctReadInt32("DefArtikelEKMEIdent", "A"c, Nothing)
                    cbLagerMe.SelectedValue = fctReadInt32("DefArtikelLagerMEIdent", "A"c, Nothing)
                    bsArtikel.Current("LagerMeIdent") = fctReadInt32("DefArtikelLagerMEIdent", "A"c, Nothing)
                    cbRabattBasis.SelectedValue = fctReadInt32("DefArtikelRabattbasisIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattBasis") = fctReadInt32("DefArtikelRabattbasisIdent", "A"c, Nothing)
                    cbRabattArt.SelectedValue = fctReadInt32("DefArtikelRabattartIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattArt") = fctReadInt32("DefArtikelRabattartIdent", "A"c, Nothing)
                    cbRabattVerfahren.SelectedValue = fctReadInt32("DefArtikelRabattverfahrenIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattVerfahren") = fctReadInt32("DefArtikelRabattverfahrenIdent", "A"c, Nothing)
                    chbRabatt.Checked = subReadBoolean("DefArtikelRabatttierbar", "A"c, Nothing)
                    bsArtikel.Current("Artikelrabatt") = subReadBoolean("DefArtikelRabatttierbar", "A"c, Nothing)
                    chbSkonto.Checked = subReadBoolean("DefArtikelSkontierbar", "A"c, Nothing)
                    bsArtikel.Current("Skonto") = subReadBoolean("DefArtikelSkontierbar", "A"c, Nothing)
                    chbProvision.Checked = subReadBoolean("DefArtikelProvisionierbar", "A"c, Nothing)
                    bsArtikel.Current("Provision") = subReadBoolean("DefArtikelProvisionierbar", "A"c, Nothing)
                    chbLagerhaltig.Checked = subReadBoolean("DefArtikelLagerhaltig", "A"c, Nothing)
                    bsArtikel.Current("Lagerhaltig") = subReadBoolean("DefArtikelLagerhaltig", "A"c, Nothing)
                    chbAutoBestellung.Checked = subReadBoolean("DefArtikelAutoBestellung", "A"c, Nothing)
                    bsArtikel.Current("AutoBestellung") = subReadBoolean("DefArtikelAutoBestellung", "A"c, Nothing)
                    chbAutoBestandsanpassung.Checked = subReadBoolean("DefArtikelAutoBestandsanpassung", "A"c, Nothing)
                    bsArtikel.Current("AutoBestandsanpassung") = subReadBoolean("DefArtikelAutoBestandsanpassung", "A"c, Nothing)
                    chbBuchungUnterbestand.Checked = subReadBoolean("DefArtikelBuchungUnterbestand", "A"c, Nothing)
                    bsArtikel.Current("BuchungUnterbestand") = subReadBoolean("DefArtikelBuchungUnterbestand", "A"c, Nothing)

                    ' Both radio buttons get opposite values from the same setting, so exactly one
                    ' of them ends up checked. subMeStaffelAktiv is called after both are set, so
                    ' it sees the final choice.
                    rbMeStaffelAktiv_Standard.Checked = subReadBoolean("DefArtikelEinheiten", "A"c, Nothing)
                    rbMeStaffelAktiv_Staffel.Checked = Not (subReadBoolean("DefArtikelEinheiten", "A"c, Nothing))
                    subMeStaffelAktiv()

                Case Is = "DEL"
                    ' Deleting only marks the row through DelFlag and commits the pending edit
                    ' with EndEdit. Nothing is written to the database here.
                    bsArtikel.Current("DelFlag") = True
                    bsArtikel.EndEdit()

                Case Is = "COPY"

            End Select

        Catch ex As Exception

            Fehlerquelle = "Aktionen ausführen"
            ' The error array holds, in order: form name, routine name, error number, description
            ' and a context text.
            Fehlermeldung = {Me.Name, "subDoAction", CStr(Err.Number), Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(Fehlermeldung, Fehlerquelle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Copies the start parameters into working fields and sets the window caption to match the
    ''' action. Any unknown action gets the same caption as EDIT.
    ''' </summary>
    Sub subLesenStartwerte()

        Dim strArtikelText As String
        Dim Fehlermeldung() As String
        Dim Fehlerquelle As String

        Try

            ' Reset to False on every start. subDBZugriff switches it to True only for NEW, before
            ' passing it as @DelFlag.
            bolDelFlag = False

            strAktion = Aktion
            intArtikelIdent = ArtikelIdent
            strArtikelNummer = ArtikelNummer

            '#######################################################################################
            'Vorbelegung der Formular Beschriftung
            strArtikelText = "Artikel"
            Select Case strAktion
                Case Is = "NEW"
                    Me.Text = strArtikelText & " neu anlegen"
                Case Is = "DEL"
                    Me.Text = strArtikelText & " - löschen"
                Case Is = "COPY"
                    Me.Text = strArtikelText & " - kopieren"
                Case Is = "EDIT"
                    Me.Text = strArtikelText & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strArtikelText & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception

            Fehlerquelle = "Start-Parameter"
            Fehlermeldung = {Me.Name, "subLesenStartwerte", CStr(Err.Number), Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(Fehlermeldung, Fehlerquelle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the article and its dependent data. subAktuelleDatenbank runs outside the Try, so its
    ''' exceptions are not caught by this handler.
    ''' </summary>
    Sub subDBZugriff()

        subAktuelleDatenbank()

        Dim intStatus As Integer
        Dim strConnectionString As String
        Dim Fehlermeldung() As String
        Dim Fehlerquelle As String

        Try

            'Funktion gibt den Schlüsselwert des letzten Datensatzes wieder. Benötigt wird der Wert 
            'für einen Neuanlage.
            If strAktion = "NEW" Then
                ' For NEW, the ident comes from fctIdentityNewArtikel and the query runs with
                ' @DelFlag True. Other actions use the ident set by subLesenStartwerte.
                intArtikelIdent = fctIdentityNewArtikel()
                bolDelFlag = True
            End If

            strConnectionString = modDB.strConnectionString

            ' The connection, command, adapter and builder are stored in form-level fields, so
            ' later calls can use the same adapter to write changes back.
            con = New SqlConnection
            con.ConnectionString = strConnectionString

            'DataSet
            dsArtikelSng = New DataSet

            'Command
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikelSng"

            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            'DataAdapter
            daArtikelSng = New SqlDataAdapter(cmd)
            ' AddWithKey also brings the primary key into the "Artikel" table schema, so rows can
            ' be located by key.
            daArtikelSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'CommandBuilder
            cmb = New SqlCommandBuilder(daArtikelSng)

            'DataSet füllen
            dsArtikelSng.EnforceConstraints = False
            ' Constraints are switched off while filling, so the load does not stop part-way on a
            ' violation. Switching them back on checks all rows, and a ConstraintException there
            ' ends up in the Catch.
            intStatus = daArtikelSng.Fill(dsArtikelSng, "Artikel")
            dsArtikelSng.EnforceConstraints = True

            'Zusatztabellen / Listboxen lesen und binden
            subZusatzdatenLaden(intArtikelIdent)
            ' The additional tables and list boxes are loaded with the same ident as the main row.
            subListBoxen(intArtikelIdent)

            ' VB's And evaluates both operands, so fctdsArtikelSngFill runs for every action.
            ' Example: EDIT with an ident that finds no row gives 0 And True, so the form reports
            ' "no record" and closes. NEW with 0 gives 0 And False, so the form stays open.
            If fctdsArtikelSngFill() = 0 And Not (strAktion = "NEW") Then
                Call fctNoRecordMonitoring(0)
                Me.Close()
            End If

        Catch ex As Exception

            Fehlerquelle = "Datenbankzugriff"
            Fehlermeldung = {"frmArtikelSng", "subDBZugriff", CStr(Err.Number), Err.Description, "Fehler beim Datenbankzugriff"}
            Call fctShowMessageError(Fehlermeldung, Fehlerquelle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region    'Sub's und Function's

End Class
