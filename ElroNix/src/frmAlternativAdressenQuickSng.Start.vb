' Loads one alternative address into a quick single-record dialog and prepares it for the
' requested action (new, edit, copy or delete). On load, the form copies the shared AAQuickSng_
' start values into its own fields. It then fills the DataSet through a stored procedure, binds
' the controls and applies the action to the bound row. The order matters: subDBZugriff must fill
' dsAlternativAdressenSng before subDatenBindung and subDoAction work on bsAlternativAdressenSng.
' Option Compare Text makes string comparisons such as strAktion = "NEW" and the Select Case
' checks case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmAlternativAdressenQuickSng
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    'Für die Adressen-Pool-Datenbankverbindung 

#End Region

#Region "Überschriebene Prozeduren"

    ''' <summary>
    ''' Settings and start values are read first, because subDBZugriff queries by
    ''' intAlternativAdressenIdent, which subLesenStartwerte sets.
    ''' </summary>
    Private Sub frmAlternativAdressen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MakeDatenPool(False)
        subLesenSettings()

        subLesenStartwerte()

        subDBZugriff()

        ' For NEW, the ident was forced to 0, so an empty result is expected and subDoAction adds
        ' the row later. For any other action, an empty result closes the form before binding.
        If intAnzahlAlternativAdressen = 0 And Not strAktion = "NEW" Then
            Close()
            Return
        End If

        subDatenBindung()

        ' New records start as private addresses. Loaded records keep the type taken from the
        ' bound data.
        If strAktion = "NEW" Then
            rbPrivat.Checked = True
        End If

        '//// Stammadr => alle Adr-Arten -> Start - CB Stamm / Stamm - CB Alternativ - CB Stamm
        '//// CB Alternativ steuern / CB Ansprechpartner steuern
        subTypSteuerung(False)

        '//// LastClickedTabPage initialisieren und FormText auffüllen
        If rbPrivat.Checked Then
            strLastClickedField = "Privat"
        Else
            strLastClickedField = "Firma"
        End If

        ' A title or job title value of 0 or 255 counts as no entry and is passed as an empty
        ' string. For example, cbTitel.SelectedValue = 255 passes "" instead of the combo text.
        ' The greeting call below passes the town text as its last argument, where this call
        ' passes "".
        subBriefanredenChange(True, "AdresseAA",
                               txbName.Text.ToString,
                               txbName2.Text.ToString,
                               If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                               If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                               "")

        subBriefgruesseChange(True, "AdresseAA",
                              txbName.Text.ToString,
                              txbName2.Text.ToString,
                              If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                              If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                              cbOrt.Text.ToString)

        ' Runs only after binding, because every action except EDIT works on the binding source's
        ' current row.
        subDoAction()

        '//// Tooltip Nach unten (Bottom) positionieren (frmAlternativAdressen_Load)
        subControlStyle(Me, False, False)

        'Projektinfo ausblenden
        If Not cbAdressArt.SelectedValue = 3 Then
            ' The project info tab stays only when the address type value is 3. That value is the
            ' one subDoAction writes for project addresses.
            tcAlternativAdressen.TabPages.Remove(tpProjektinfo)
        End If

        'Bei Lieferanten die Stammdaten der Lieferanten
        If intBuchungsArt = eSysBuchart.Bestellung Then
            gbStammadresse.Text = "Haupt- / Stamm-Adresse der Lieferanten"
        Else     'sonst Stammdaten der Kunden
            gbStammadresse.Text = "Haupt- / Stamm-Adresse der Kunden"
        End If

        ' Set to 1 only after all the loading steps above have run.
        Start = 1
    End Sub

#End Region

#Region "sub-Prozeduren (alphabetisch)"
    ''' <summary>
    ''' Copies the shared start parameters into the form's fields and builds the caption from the
    ''' action. Because of Option Compare Text, "new" also matches "NEW". Unknown actions get the
    ''' same caption as EDIT.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim Text As String

        Try
            strAktion = AAQuickSng_Aktion
            intAdressenIdent = AAQuickSng_AdressenIdent
            intAlternativAdressenIdent = AAQuickSng_AlternativAdressenIdent

            Text = "Alternative Adresse (Quick)"

            Select Case strAktion
                Case "NEW"
                    Me.Text = Text & " neu anlegen"
                    ' Forcing the ident to 0 makes the later query look up ident 0 instead of an
                    ' existing record.
                    intAlternativAdressenIdent = 0
                Case "DEL"
                    Me.Text = Text & " - löschen"
                Case "COPY"
                    Me.Text = Text & " - kopieren"
                Case "EDIT"
                    Me.Text = Text & " - anzeigen / bearbeiten"
                Case Else                       '//// das ist der default falls es sonst noch was gibt
                    Me.Text = Text & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            Dim strSheetText As String
            ' Five message slots (indices 0 to 4) are filled with the form, procedure, error
            ' number, description and a text for fctShowMessageError.
            Dim strmeldung(4) As String

            strSheetText = "Start-Parameter"
            strmeldung(0) = Me.Name
            strmeldung(1) = "subLesenStartwerte"
            strmeldung(2) = Err.Number
            strmeldung(3) = Err.Description
            strmeldung(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strmeldung, strSheetText, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subDoAction()
        Dim strMeldung(4) As String
        Dim strSheetText As String

        Try
            Select Case strAktion

                ' EDIT changes nothing; the record is shown as loaded.
                Case "EDIT"                     '//// sind nur zum
                    Return                      '//// zur Info hier !!!

                Case "NEW"                      '//// gem. Info:> alle TBs
                    ' AddNew appends a row and makes it Current, so all of the following
                    ' Current(...) assignments fill the new row.
                    bsAlternativAdressenSng.AddNew() 'Neue Adresse anfügen

                    ' Must run after AddNew, because subLfdNummer writes the number into the
                    ' current row.
                    subLfdNummer()

                    ' The owning address ident goes into LieferantenIdent for purchase orders and
                    ' into AdressenIdent otherwise. The other column gets 0.
                    If intBuchungsArt <> eSysBuchart.Bestellung Then   'Wenn nicht als Lieferant, sondern als  Kunde
                        'Hierarchie füllen
                        bsAlternativAdressenSng.Current("AdressenIdent") = AAQuickSng_AdressenIdent
                        bsAlternativAdressenSng.Current("LieferantenIdent") = 0

                    Else             'Als Lieferant
                        bsAlternativAdressenSng.Current("AdressenIdent") = 0
                        bsAlternativAdressenSng.Current("LieferantenIdent") = AAQuickSng_AdressenIdent
                    End If

                    bsAlternativAdressenSng.Current("PFPrivileg") = 0

                    bsAlternativAdressenSng.Current("AdressTyp") = 1

                    If AAQuickSng_Projekt Then      'Wenn die Adresse als Projekt angelegt wird
                        bsAlternativAdressenSng.Current("AdressartIdent") = 3     'Adress-Art Projekt
                        cbAdressArt.SelectedValue = 3     'Projekt
                    End If

                    ' Each default is written both to the row and to its combo. The row takes the
                    ' Int32 as read, while the combo gets a cast that matches the list type.
                    bsAlternativAdressenSng.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing)
                    ' Mono findet einen Listenwert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
                    cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing))

                    bsAlternativAdressenSng.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing)
                    cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing))

                    bsAlternativAdressenSng.Current("BerufsbezeichnungsIdent") = 0
                    cbBB.SelectedValue = CShort(0)

                    ' The postcode, town and country combos are all set from the same
                    ' DefAdresseOrtIdent default.
                    cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    bsAlternativAdressenSng.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)

                    cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)

                    _05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)

                    bsAlternativAdressenSng.Current("PFOrtIdent") = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)
                    cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)

                    bsAlternativAdressenSng.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing)
                    cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing))

                    bsAlternativAdressenSng.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing)
                    cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing))

                    cbAdressArt.SelectedValue = CByte(0)     'Alternativ Privatadresse
                    ' The main address combo points to the owning address when its ident is
                    ' positive; otherwise it is set to 0.
                    If intAdressenIdent > 0 Then
                        cbStammadresse.SelectedValue = intAdressenIdent
                    Else
                        cbStammadresse.SelectedValue = 0
                    End If

                Case "DEL"                      '//// setzen vom Delete-Flag

                    ' Delete only sets the flag and commits the edit to the DataSet. Nothing in
                    ' this method removes the row or writes to the database.
                    bsAlternativAdressenSng.Current("DelFlag") = True
                    bsAlternativAdressenSng.EndEdit()

                ' COPY has no steps here, so the loaded record stays unchanged.
                Case "COPY"
            End Select

        Catch ex As Exception
            strSheetText = "Aktionen ausführen"
            strMeldung(0) = Me.Name
            strMeldung(1) = "subDoAction"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strMeldung, strSheetText, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The next running number is the last number for this owner plus one. For example, a last
    ''' number of 4 gives 5. "L" is used for purchase orders and "A" otherwise. When
    ''' intAdressenIdent is 0 or less, nothing is set.
    ''' </summary>
    Public Sub subLfdNummer()
        If intAdressenIdent > 0 Then
            Dim intLfdNummer As Integer = 0

            If intBuchungsArt <> eSysBuchart.Bestellung Then
                intLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "A") + 1
            Else
                intLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "L") + 1
            End If

            bsAlternativAdressenSng.Current("LfdNummer") = intLfdNummer
            txbLfdNummer.Text = intLfdNummer.ToString
            ' The same number goes to the row, the text box and the shared counter.
            AAQuickSng_Counter = intLfdNummer
        End If
    End Sub

    ''' <summary>
    ''' Opens the current database connection settings and loads at most the record selected by
    ''' intAlternativAdressenIdent into the "AlternativAdressen" table.
    ''' </summary>
    Public Sub subDBZugriff()
        'Connection zur aktuellen Datenbank
        subAktuelleDatenbank()

        Try
            '//////////////////////////////////////////////
            '   Alternative Adressen
            '//////////////////////////////////////////////

            con = New SqlConnection
            con.ConnectionString = strConnectionString

            dsAlternativAdressenSng = New DataSet

            cmd = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAlternativAdressenSng"
            With cmd.Parameters
                .Add("@AlternativAdressenIdent", SqlDbType.Int).Value = intAlternativAdressenIdent
            End With

            daAlternativAdressenSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads primary key information, which SqlCommandBuilder needs to generate
            ' update and delete commands for this adapter.
            daAlternativAdressenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlCommandBuilder(daAlternativAdressenSng)

            ' Constraints are switched off only while filling and switched back on afterwards.
            ' Switching them back on checks the loaded rows.
            dsAlternativAdressenSng.EnforceConstraints = False

            ' Fill opens and closes the connection itself and returns the number of rows added.
            ' Form Load uses this count to decide whether to close the form.
            intAnzahlAlternativAdressen = daAlternativAdressenSng.Fill(dsAlternativAdressenSng, "AlternativAdressen")

            dsAlternativAdressenSng.EnforceConstraints = True

        Catch ex As Exception
            Dim strSheetText As String
            Dim strmeldung(4) As String

            strSheetText = "Datenbankzugriff"
            strmeldung(0) = "frmAlternativAdressenSng"
            strmeldung(1) = "subDBZugriff"
            strmeldung(2) = Err.Number
            strmeldung(3) = Err.Description
            strmeldung(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strmeldung, strSheetText, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)  'Dialoge
        End Try
    End Sub

#End Region

End Class
