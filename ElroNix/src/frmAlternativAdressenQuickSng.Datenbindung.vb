' Binds the controls of the single alternative-address dialog to one row of the AlternativAdressen
' table, and runs the dialog's close, validation and save sequence. subDatenBindung creates
' bsAlternativAdressenSng and attaches the combo boxes, text boxes and check controls to it, and
' intBuchungsArt chooses between the Adressen and Lieferanten master tables. OK and Abbrechen only
' record strClose and close the form. The FormClosing handler then combines strClose with
' strAktion to ask the user, call fctValidierung, and save through fctDatenaktualisierung or
' fctIncludeRecord, cancelling the close when one of them reports a problem. After a concurrency
' conflict, fctdsAlternativAdressenQuickSngFill reloads the table, and its row count decides the
' follow-up. Option Compare Text makes every string comparison here case-insensitive, for example
' strAktion = "NEW".
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class frmAlternativAdressenQuickSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run after dsAlternativAdressenSng, dsDatenPool and dsCrossRefAdressen are filled. Each
    ''' call adds new DataBindings to the controls, so it is meant to run once per form instance. A
    ''' second binding on the same property would throw.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            ' Every control binding below goes through this BindingSource. Its Current row is the
            ' record that the dialog edits, and EndEdit and CancelEdit in FormClosing act on it.
            bsAlternativAdressenSng = New BindingSource
            With bsAlternativAdressenSng
                .DataMember = "AlternativAdressen"
                .DataSource = dsAlternativAdressenSng
            End With

            Dim dvAdressenProjekt As DataView
            Dim dtAdressen As DataTable = Nothing
            ' Any booking type other than Bestellung uses customer addresses. Bestellung uses
            ' suppliers, and later the ident column (AdressenIdent or LieferantenIdent) switches
            ' in the same way.
            If intBuchungsArt <> eSysBuchart.Bestellung Then
                dtAdressen = dsDatenPool.Tables("Adressen")
            Else
                dtAdressen = dsDatenPool.Tables("Lieferanten")
            End If

            Dim blnIstSpalte As Boolean = False
            Dim objspalte As DataColumn
            ' The master table lives in the shared dsDatenPool, so an earlier form may already
            ' have added FullName. Adding it a second time would raise a duplicate column name
            ' error.
            For Each objspalte In dtAdressen.Columns
                If objspalte.ColumnName.ToString = "FullName" Then
                    blnIstSpalte = True
                End If
            Next

            If Not blnIstSpalte Then
                With dtAdressen
                    'FullName-Spalte hinzufügen
                    Dim col As New DataColumn
                    'Eigenschaften festlegen
                    With col
                        .DataType = Type.GetType("System.String")
                        .ColumnName = "FullName"
                        'Expression auf die neue Spalte
                        If intBuchungsArt <> eSysBuchart.Bestellung Then
                            ' The row with ident 0 shows the placeholder text. Other rows
                            ' concatenate the name, street, postcode and city, and ISNULL turns
                            ' missing parts into empty strings. Example: Adresse "Muster",
                            ' Adresse2 null, Strasse "Weg 1", Postleitzahl "8000", Ort "Stadt"
                            ' gives "Muster , Weg 1, 8000 Stadt".
                            .Expression = "iif (AdressenIdent = 0, '--- Bitte auswählen ---', Adresse + ' ' + ISNULL(Adresse2,'') + ', ' + ISNULL(Strasse,'') + ', ' + ISNULL(Postleitzahl,'') + ' ' + ISNULL(Ort,''))"
                        Else
                            ' Same expression as above, but keyed on LieferantenIdent for the
                            ' supplier table.
                            .Expression = "iif (LieferantenIdent = 0, '--- Bitte auswählen ---', Adresse + ' ' + ISNULL(Adresse2,'') + ', ' + ISNULL(Strasse,'') + ', ' + ISNULL(Postleitzahl,'') + ' ' + ISNULL(Ort,''))"
                        End If
                    End With
                    'Spalte hinzufügen
                    .Columns.Add(col)
                End With
            End If

            dvAdressenProjekt = Nothing
            If intBuchungsArt <> eSysBuchart.Bestellung Then
                ' A new DataView over the master table, so that sorting or filtering this combo
                ' does not affect other consumers of dsDatenPool.
                dvAdressenProjekt = New DataView(dsDatenPool.Tables("Adressen"))
            Else
                dvAdressenProjekt = New DataView(dsDatenPool.Tables("Lieferanten"))
            End If

            With cbStammadresse
                ' BeginUpdate and EndUpdate suppress repainting while the list is rebuilt.
                ' DisplayMember and ValueMember are set before DataSource so the list is never
                ' filled with default ToString text.
                .BeginUpdate()
                .DisplayMember = "FullName"
                .ValueMember = If(intBuchungsArt <> eSysBuchart.Bestellung, "AdressenIdent", "LieferantenIdent")
                .DataSource = dvAdressenProjekt
                .EndUpdate()

                'DatenBindung                
                If intBuchungsArt <> eSysBuchart.Bestellung Then
                    ' Binding SelectedValue writes the chosen master ident into the
                    ' alternative-address row. fctValidierung rejects a value of 0 or less, which
                    ' the placeholder row produces.
                    .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "AdressenIdent")
                Else
                    .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "LieferantenIdent")
                End If
            End With

            ' strField holds "x", so no case matches, and control runs through every binding
            ' section below in order. A matching name would jump to that field's label, bind the
            ' sections from there on, and leave through its own test to line9.
            Dim strField As String = "x"
            Select Case strField.ToUpper
                Case "ADRESSART"
                Case "ANREDE"
                    GoTo Line0
                Case "BB"
                    GoTo Line1
                Case "TITEL"
                    GoTo Line2
                Case "POSTLEITZAHL"
                    GoTo Line3
                Case "ORT"
                    GoTo Line4
                Case "LAND"
                    GoTo Line5
                Case "PFPOSTLEITZAHL"
                    GoTo Line6
                Case "BRIEFANREDE"
                    GoTo Line7
                Case "BRIEFGRUSS"
                    GoTo Line8

            End Select
            'Adressarten DataView
            Dim dvAdressart As New DataView(dsCrossRefAdressen.Tables("Adressarten"))
            If intBuchungsArt <> eSysBuchart.Bestellung Then
                ' Address types marked as locked for customers, or for suppliers in Bestellung
                ' mode, are filtered out of the choice.
                dvAdressart.RowFilter = "AdressenSperre = False"
            Else
                dvAdressart.RowFilter = "LieferantenSperre = False"
            End If

            With cbAdressArt
                .BeginUpdate()
                .DisplayMember = "Adressart"
                .ValueMember = "AdressartIdent"
                .DataSource = dvAdressart
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "AdressartIdent")
            End With
            ' When no entry, or only the first one, is selected, the value is forced to Byte 0.
            ' fctValidierung then refuses to close with value 0, so the user must pick a real
            ' type.
            If Me.cbAdressArt.SelectedIndex <= 0 Then
                Me.cbAdressArt.SelectedValue = CByte(0)
            End If
            If strField = "ADRESSART" Then GoTo line9

            'Anreden
Line0:
            ' Salutations come straight from the lookup table, without a separate DataView.
            With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "AnredeIdent")
            End With
            'Wegen DatenBindung Anrede ins ComboBox static eintragen
            If Me.cbAnrede.SelectedIndex = -1 Then
                ' If the bound AnredeIdent matches no list item, the combo shows nothing. Index 0
                ' makes it display the first entry instead.
                Me.cbAnrede.SelectedIndex = 0
            End If
            If strField = "ANREDE" Then GoTo line9

            'Berufsbezeichnungen
Line1:
            dvBB = New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            ' New records, and existing records whose Adresstyp is True, may only choose job
            ' titles with an ident below 255. Example: ident 255 is hidden for them, while other
            ' records see the whole table.
            If strAktion = "NEW" Then
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
            Else
                'wegen Adressen sperren bei Adresstyp = True
                If bsAlternativAdressenSng.Current("Adresstyp") = True Then
                    dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                Else
                    dvBB.RowFilter = Nothing
                End If
            End If
            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dvBB
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BerufsbezeichnungsIdent")
            End With
            If Me.cbBB.SelectedIndex = -1 Then
                ' Same fallback as for the salutation: an unmatched bound value shows the first
                ' list entry.
                Me.cbBB.SelectedIndex = 0
            End If
            If strField = "BB" Then GoTo line9

            'Titel
Line2:
            dvTitel = New DataView(dsCrossRefAdressen.Tables("Titel"))
            ' Same ident-below-255 rule as for the job titles, applied to the Titel table.
            If strAktion = "NEW" Then
                dvTitel.RowFilter = "TitelIdent < 255"
            Else
                'wegen Adressen sperren bei Adresstyp = True
                If bsAlternativAdressenSng.Current("Adresstyp") = True Then
                    dvTitel.RowFilter = "TitelIdent < 255"
                Else
                    dvTitel.RowFilter = Nothing
                End If
            End If
            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dvTitel
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "TitelIdent")
            End With
            If Me.cbTitel.SelectedIndex = -1 Then
                ' An unmatched TitelIdent falls back to displaying the first title.
                Me.cbTitel.SelectedIndex = 0
            End If
            If strField = "TITEL" Then GoTo line9


            'DatenBindung
            'Laufende Nummer
            Me.txbLfdNummer.DataBindings.Add("Text", bsAlternativAdressenSng, "LfdNummer")
            'Name
            Me.txbName.DataBindings.Add("Text", bsAlternativAdressenSng, "Adresse")
            'Name2
            Me.txbName2.DataBindings.Add("Text", bsAlternativAdressenSng, "Adresse2")
            'Adresszusatz
            Me.txbAdressenzusatz.DataBindings.Add("Text", bsAlternativAdressenSng, "Adressenzusatz")
            'Strasse
            Me.txbStrasse.DataBindings.Add("Text", bsAlternativAdressenSng, "Strasse")
            '---------------------------------------------------   letzte Position ----------------------------------------------
Line3:
            'Postleitzahl
            With cbPostleitzahl
                ' Postleitzahl, Ort and Land are all bound to the same OrtIdent column. Picking a
                ' postcode changes OrtIdent, and through the binding the city and country combos
                ' move to the row with that ident.
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            If Me.cbPostleitzahl.SelectedIndex = -1 Then
                ' An unmatched OrtIdent makes the postcode combo show its first entry.
                Me.cbPostleitzahl.SelectedIndex = 0
            End If
            If strField = "POSTLEITZAHL" Then GoTo line9

            'Orte
Line4:
            With cbOrt
                .BeginUpdate()
                ' The city combo reads the Orte table and shows LongOrt. Its value is the same
                ' OrtIdent that the postcode combo writes.
                .DisplayMember = "LongOrt"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            If Me.cbOrt.SelectedIndex = -1 Then
                Me.cbOrt.SelectedIndex = 0
            End If
            If strField = "ORT" Then GoTo line9

            'Land
Line5:
            ' The country combo shares the Orte table with the city combo but displays Land.
            ' Because the value is OrtIdent, the country follows the chosen city row.
            With _05cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            ' Index -1 or 0 both end at index 0, so the country always shows the first entry when
            ' the bound ident has no match.
            If Me._05cbLand.SelectedIndex < 1 Then
                Me._05cbLand.SelectedIndex = 0
            End If
            If strField = "LAND" Then GoTo line9

            'PFPostleitzahlen
Line6:
            ' The post-office-box postcode has its own lookup table and is bound to the separate
            ' PFOrtIdent column, independent of the street address's OrtIdent.
            With Me.cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "PFOrtIdent")
            End With
            If Me.cbPFPostleitzahl.SelectedIndex = -1 Then
                ' An unmatched PFOrtIdent makes the combo show the first PF postcode.
                Me.cbPFPostleitzahl.SelectedIndex = 0
            End If
            If strField = "PFPOSTLEITZAHL" Then GoTo line9

            'Postfach
            Me.txbPostfach.DataBindings.Add("Text", bsAlternativAdressenSng, "Postfach")

            'Postfach-Privileg
            Me.chbPFPrivileg.DataBindings.Add("Checked", bsAlternativAdressenSng, "PFPrivileg")

            'Briefanreden
Line7:
            ' Letter salutations are read from the CopyOfBriefanredenAA table in
            ' dsCrossRefAdressen.
            With Me.cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanredenAA")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BriefanredeIdent")
            End With
            If Me.cbBriefanrede.SelectedIndex = -1 Then
                ' An unmatched BriefanredeIdent falls back to the first entry.
                Me.cbBriefanrede.SelectedIndex = 0
            End If
            If strField = "BRIEFANREDE" Then GoTo line9

            'Briefgrüsse
Line8:
            ' Letter closings are read from the CopyOfBriefgruesseAA table in dsCrossRefAdressen.
            With Me.cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesseAA")
                .EndUpdate()

                'DatenBindung
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BriefgrussIdent")
            End With
            If Me.cbBriefgruss.SelectedIndex = -1 Then
                ' An unmatched BriefgrussIdent falls back to the first entry.
                Me.cbBriefgruss.SelectedIndex = 0
            End If
            If strField = "BRIEFGRUSS" Then GoTo line9
' Every path ends here, so the Adresstyp radio button, the remark and the project description are
' always bound. Adresstyp is the same column that decides the job title and title filters above.
line9:
            'Private Alternativadresse
            Me.rbPrivat.DataBindings.Add("Checked", bsAlternativAdressenSng, "Adresstyp")

            'Bemerkung
            Me._10txbBemerkung.DataBindings.Add("Text", bsAlternativAdressenSng, "Bemerkung")

            'Projektbeschreibung
            Me.rtbProjektbeschreibung.DataBindings.Add("Rtf", bsAlternativAdressenSng, "ProjektBeschreibung")

        Catch ex As Exception
            ' Any failure stops the binding sequence at that step, so controls further down stay
            ' unbound. The details go to fctShowMessageError.
            Dim strMethode As String = "Datenbindung"
            ' Err.Number is converted into a string element of the array that fctShowMessageError
            ' receives.
            Dim strError() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strError, strMethode, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "Navigation und Abschluss"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOK.Click
        ' FormClosing reads strClose to choose the OK path. It must be set before Close raises
        ' that event.
        strClose = "OK"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnAbbrechen.Click
        ' Marks the close as a cancel, which FormClosing evaluates together with strAktion.
        strClose = "CANCEL"
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True when a check fails or an exception is reported. Callers treat True as "keep
    ''' the form open". It returns False when every check passes.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Try
            ' SelectedValue is compared late-bound. Value 0 is the Byte 0 that subDatenBindung
            ' forces when no real type was chosen.
            If Me.cbAdressArt.SelectedValue = 0 Then
                MessageBox.Show("Die Adress-Art darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Adress-Art", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cbAdressArt.Focus()
                Return True
            End If
            ' Leading and trailing blanks are removed, so a name made only of spaces counts as
            ' empty.
            If Me.txbName.Text.Trim.Length = 0 Then
                MessageBox.Show("Der Nachname darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txbName.Focus()
                Return True
            End If

            ' A value of 0 or less means the placeholder row of the master-address combo, or
            ' nothing, is selected.
            If Me.cbStammadresse.SelectedValue <= 0 Then
                MessageBox.Show("Die Haupt- / Stamm-Adresse darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle alternative Adresse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cbStammadresse.Focus()
                Return True
            End If

            ' A form flagged with AAQuickSng_Projekt requires address type 3. Otherwise type 3 is
            ' rejected. Each failing check moves focus to the offending control.
            If Me.AAQuickSng_Projekt Then
                If Me.cbAdressArt.SelectedValue <> 3 Then
                    MessageBox.Show("Die Adressart ist ungleich Projekt!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Adressen-Art", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.cbAdressArt.Focus()
                    Return True
                End If
            Else
                If Me.cbAdressArt.SelectedValue = 3 Then
                    MessageBox.Show("Die Adressart muss ungleich Projekt sein !" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Adressen-Art", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.cbAdressArt.Focus()
                    Return True
                End If
            End If

        Catch ex As Exception
            Dim strMethode As String = "Validierung"
            Dim strError() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strError, strMethode, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' An exception during the checks is treated as a failure, so the caller keeps the form
            ' open. When every check passes, the function reaches its end and returns the default
            ' False.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Setting e.Cancel to True keeps the dialog open. Every such assignment is followed by Exit
    ''' Sub, so subSchreibenSettings runs only when the close proceeds.
    ''' </summary>
    Private Sub frmAlternativAdressenQuickSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Kontrolle ob Record vorhanden
        If intAnzahlAlternativAdressen = 0 And Not strAktion = "NEW" Then
            fctNoRecordMonitoring(0)
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        'prüfen ob editiert wurde
                        Me.bsAlternativAdressenSng.EndEdit()
                        If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") = True Then
                            ' On Cancel, a Yes answer leads to CancelEdit on the binding source.
                            ' Any other answer validates and saves as if OK had been pressed.
                            If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                bsAlternativAdressenSng.CancelEdit()
                            Else
                                'Validierung
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                'Datenaktualisierung
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        'prüfen ob editiert wurde
                        Me.bsAlternativAdressenSng.EndEdit()
                        If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") = True Then
                            ' On OK, a Yes answer validates and saves. Any other answer calls
                            ' CancelEdit instead. Nothing is asked when fctHatGeaendert finds no
                            ' change.
                            If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                'Datenaktualisierung
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                bsAlternativAdressenSng.CancelEdit()
                            End If
                        End If
                    End If
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' NEW and COPY skip the change check and always ask. A non-Yes answer on
                        ' Cancel still validates and inserts through fctIncludeRecord, and a False
                        ' result from it keeps the form open.
                        If fctCancelMonitoring(strAktion, False, False) <> Windows.Forms.DialogResult.Yes Then
                            If Me.fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                        End If
                    ElseIf strClose = "OK" Then
                        ' On OK, only a Yes answer leads to validation and insertion. Any other
                        ' answer lets the form close without inserting.
                        If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            If Me.fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                        End If
                    End If
            End Select

        End If
        Call subSchreibenSettings()
    End Sub
    ''' <summary>
    ''' Returns True after an update conflict where the user answered Yes, or after any other
    ''' update error. The caller then keeps the dialog open. A normal save returns False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            ' The adapter writes only when fctHatGeaendert reports changes. After a successful
            ' Update, EDIT and NEW also call subUpdateMulti, and the function returns the default
            ' False.
            If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") Then
                daAlternativAdressenSng.Update(dsAlternativAdressenSng, "AlternativAdressen")
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti("")
                    Case "COPY"
                        'Database-Server Aktualisierungen
                    Case "DEL"
                        'Database-Server Aktualisierungen
                End Select
            End If
        Catch ex As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' The reload replaces the local table. A count of 0 means no record is left to
                    ' delete, which is reported and ends with False.
                    If fctdsAlternativAdressenQuickSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                    Else
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then

                            ' True makes FormClosing cancel the close so the user can look at the
                            ' reloaded data.
                            Return True
                        End If
                    End If
                Case "EDIT"
                    ' For EDIT, a vanished record is reported, and subUpdateMulti still runs
                    ' before returning False.
                    If fctdsAlternativAdressenQuickSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("")
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then

                            Return True
                        Else
                            ' Declining the offer to review the changed record continues with
                            ' subUpdateMulti and closes normally.
                            subUpdateMulti("")
                        End If
                    End If
            End Select

        Catch ex As Exception
            Dim strMethode As String = "Datenaktualisierung"
            Dim strError() As String = {"frmAlternativAdressen", "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strError, strMethode, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any other error is reported and returns True, so the dialog stays open with its
            ' unsaved data.
            Return True
        End Try
    End Function

    Public Function fctdsAlternativAdressenQuickSngFill() As Integer
        ' Clearing first keeps Fill from merging old rows with the reloaded ones.
        dsAlternativAdressenSng.Clear()
        ' Constraints are off during Fill so the rows load without checks. Turning them back on
        ' validates the whole table and throws if a constraint is broken.
        dsAlternativAdressenSng.EnforceConstraints = False
        ' Fill returns the number of rows added. The count is kept in intAnzahlAlternativAdressen,
        ' which FormClosing reads to detect a missing record.
        intAnzahlAlternativAdressen = daAlternativAdressenSng.Fill(dsAlternativAdressenSng, "AlternativAdressen")
        dsAlternativAdressenSng.EnforceConstraints = True
        Return intAnzahlAlternativAdressen
    End Function

#End Region


End Class
