' Saves and restores the supplier form's layout: window size and position, eleven splitter
' distances, and the column order and widths of three grids. It also keeps a one-line address
' summary and the private/company field rules in step with the input, copies the edited record
' into the Lieferanten table of dsDatenPool, and checks the input. subSchreibenSettings and
' subLesenSettings share the same setting keys and the Name:DisplayIndex:Width text format.
' bolSizeReset links the two, so a failed restore stops the following save. Option Compare Text
' makes every string comparison here case-insensitive, including the action codes and
' strLastClickedField.
Option Compare Text

Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel

Partial Public Class frmLieferantenSng
    Inherits System.Windows.Forms.Form

#Region "Subfunktionen (round 1) mit Einstellungen"

    ''' <summary>
    ''' Writes the layout under fixed keys that subLesenSettings reads back; the splitter keys must
    ''' match the ones read there exactly, or the stored value is never found.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            ' subLesenSettings sets bolSizeReset after a failed restore; skipping the write keeps
            ' the zero size it stored, so the next restore falls back to the designer layout.
            If bolSizeReset = True Then Exit Sub
            subWriteSize("frmLieferantenSng_Size", Me.Size)
            ' The location key is spelled the same way in subLesenSettings; both places must
            ' change together or the saved position is lost.
            subWritePoint("frmLieferentenSng_Location", Me.Location)
            subWriteInt32("frmLieferantenSng_scPlzOrt_SD", scPlzOrt.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scTelMobilFax_SD", scTelMobilFax.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scAnrede__BB_SD", scAnrede__BB.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scBB__Titel_SD", scBB__Titel.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scKlassifizierung_SD", scKlassifizierung.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scKlassGruppenFelder_SD", scKlassGruppenFelder.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scKlassifizierungSteuerung_SD", scKlassifizierungSteuerung.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scAdresseTabControls_SD", scAdresseTabcontrols.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scAdressnrMatchCode_SD", scAdressnrMatchcode.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scKopfdaten_SD", scKopfdaten.SplitterDistance)
            subWriteInt32("frmLieferantenSng_scBasisdaten_SD", scBasisdaten.SplitterDistance)

            ' n only tells the first column of each grid apart, so the semicolon goes between
            ' entries and never in front of the first one.
            Dim n As Integer = 0 ' Hilfszähler 
            Dim sbAnsprechpartner As New Text.StringBuilder(2000)
            n = 0
            For Each Spalte As DataGridViewColumn In dgvAnsprechpartner.Columns
                n += 1
                If n <> 1 Then sbAnsprechpartner.Append(";")
                ' Each column becomes Name:DisplayIndex:Width, so two columns give e.g.
                ' colName:0:150;colTelefon:1:90, the text subLesenSettings splits on ';' and then
                ' ':'.
                sbAnsprechpartner.Append(Spalte.Name.ToString & ":" & Spalte.DisplayIndex.ToString & ":" & Spalte.Width.ToString)
            Next
            subWriteString("frmLieferantenSng_dgvAnsprechpartner_SI", sbAnsprechpartner.ToString, "A")

            Dim sbNotizen As New Text.StringBuilder(2000)
            n = 0
            For Each Spalte As DataGridViewColumn In dgvNotizen.Columns
                n += 1
                If n <> 1 Then sbNotizen.Append(";")
                sbNotizen.Append(Spalte.Name.ToString & ":" & Spalte.DisplayIndex.ToString & ":" & Spalte.Width.ToString)
            Next
            subWriteString("frmLieferantenSng_dgvNotizen_SI", sbNotizen.ToString, "A")

            Dim sbAdressen As New Text.StringBuilder(2000)
            n = 0
            For Each Spalte As DataGridViewColumn In dgvAlternativAdressen.Columns
                n += 1
                If n <> 1 Then sbAdressen.Append(";")
                sbAdressen.Append(Spalte.Name.ToString & ":" & Spalte.DisplayIndex.ToString & ":" & Spalte.Width.ToString)
            Next
            subWriteString("frmLieferantenSng_dgvAlternativAdressen_SI", sbAdressen.ToString, "A")

        Catch ex As Exception
            ' A failure ends the save at that step; keys already written keep their new values.
            fctShowMessageError(New String() {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen")
        End Try
    End Sub

    ''' <summary>
    ''' Restores what subSchreibenSettings stored; when the stored size is empty nothing at all is
    ''' restored and the designer layout stays.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim strWert As String ' Aufnahme Sring der Spaltenparameter
            Dim arrItem() As String
            Dim arrSpalte() As String

            If fctReadSize("frmLieferantenSng_Size").IsEmpty Then
            Else
                Me.Size = fctReadSize("frmLieferantenSng_Size")
                Me.Location = fctReadPoint("frmLieferentenSng_Location")
                'Splitcontainer
                scKopfdaten.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scKopfdaten_SD") = 0, scKopfdaten.SplitterDistance, fctReadInt32("frmLieferantenSng_scKopfdaten_SD"))
                ' Here and in the neighbouring lines a stored distance of 0 means nothing was
                ' saved, so the current splitter distance is kept; each key is read twice, once
                ' for the test and once for the value.
                scAdressnrMatchcode.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scAdressnrMatchCode_SD") = 0, scAdressnrMatchcode.SplitterDistance, fctReadInt32("frmLieferantenSng_scAdressnrMatchCode_SD"))
                scKlassifizierung.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scKlassifizierung_SD") = 0, scKlassifizierung.SplitterDistance, fctReadInt32("frmLieferantenSng_scKlassifizierung_SD"))
                scKlassGruppenFelder.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scKlassGruppenFelder_SD") = 0, scKlassGruppenFelder.SplitterDistance, fctReadInt32("frmLieferantenSng_scKlassGruppenFelder_SD"))
                scKlassifizierungSteuerung.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scKlassifizierungSteuerung_SD") = 0, scKlassifizierungSteuerung.SplitterDistance, fctReadInt32("frmLieferantenSng_scKlassifizierungSteuerung_SD"))
                scAdresseTabcontrols.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scAdresseTabControls_SD") = 0, scAdresseTabcontrols.SplitterDistance, fctReadInt32("frmLieferantenSng_scAdresseTabControls_SD"))
                scBasisdaten.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scBasisdaten_SD") = 0, scBasisdaten.SplitterDistance, fctReadInt32("frmLieferantenSng_scBasisdaten_SD"))
                scPlzOrt.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scPlzOrt_SD") = 0, scPlzOrt.SplitterDistance, fctReadInt32("frmLieferantenSng_scPlzOrt_SD"))
                scTelMobilFax.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scTelMobilFax_SD") = 0, scTelMobilFax.SplitterDistance, fctReadInt32("frmLieferantenSng_scTelMobilFax_SD"))
                scAnrede__BB.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scAnrede__BB_SD") = 0, scAnrede__BB.SplitterDistance, fctReadInt32("frmLieferantenSng_scAnrede__BB_SD"))
                scBB__Titel.SplitterDistance = If(fctReadInt32("frmLieferantenSng_scBB__Titel_SD") = 0, scBB__Titel.SplitterDistance, fctReadInt32("frmLieferantenSng_scBB__Titel_SD"))

                ' 1. DataGridView Ansprechpartner
                strWert = Nothing
                strWert = fctReadString("frmLieferantenSng_dgvAnsprechpartner_SI")
                ' Each entry is Name:DisplayIndex:Width; an entry naming no column of the grid, or
                ' with fewer than three parts, raises an exception that ends in the Catch below.
                arrItem = strWert.Split(New Char() {";"c})

                Dim itm As String
                For Each itm In arrItem
                    arrSpalte = itm.Split(New Char() {":"c})

                    With dgvAnsprechpartner.Columns(arrSpalte(0))
                        ' The text parts reach DisplayIndex and Width by implicit conversion, so
                        ' "2" becomes 2.
                        .DisplayIndex = arrSpalte(1)
                        ' Width is set only for columns whose own AutoSizeMode is NotSet or None;
                        ' other modes size the column themselves.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = arrSpalte(2)
                    End With
                Next

                ' 2. DataGridView Adressen
                strWert = fctReadString("frmLieferantenSng_dgvAlternativAdressen_SI")
                ' Same format and handling as the Ansprechpartner grid.
                arrItem = strWert.Split(New Char() {";"c})

                Dim itmAdressen As String
                For Each itmAdressen In arrItem
                    arrSpalte = itmAdressen.Split(New Char() {":"c})

                    With dgvAlternativAdressen.Columns(arrSpalte(0))
                        .DisplayIndex = arrSpalte(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = arrSpalte(2)
                    End With
                Next

                ' 3. DataGridView Notizen
                strWert = fctReadString("frmLieferantenSng_dgvNotizen_SI")
                ' Same format and handling as the Ansprechpartner grid.
                arrItem = strWert.Split(New Char() {";"c})

                Dim itmNotizen As String
                For Each itmNotizen In arrItem
                    arrSpalte = itmNotizen.Split(New Char() {":"c})

                    With dgvNotizen.Columns(arrSpalte(0))
                        .DisplayIndex = arrSpalte(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = arrSpalte(2)
                    End With
                Next
            End If

        Catch ex As Exception
            ' After a failed restore an empty size is stored and bolSizeReset is set: the next
            ' restore is skipped by the IsEmpty test, and subSchreibenSettings will not overwrite
            ' that empty size.
            fctShowMessageError(New String() {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen")
            subWriteSize("frmLieferantenSng_Size", New System.Drawing.Size(0, 0))
            bolSizeReset = True
        End Try
    End Sub

#End Region

#Region "Subfunktionen (round 2) verschiedene Funktionen"
    ''' <summary>
    ''' Joins only the filled fields into one line; the title is left out for value 0 or 255 (255 is
    ''' the entry subTypSteuerung selects for companies), postcode and town for value 0. Example:
    ''' Muster, Dr., Max, Hauptstr. 1, 12345, Ulm gives "Muster Dr., Max, Hauptstr. 1, 12345 Ulm".
    ''' </summary>
    Public Sub subGrossschrift()
        lblGrossschrift.Text = IIf(txbName.Text.Length > 0, txbName.Text, "") & _
           IIf(cbTitel.Text.Length > 0 And Not (cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255), " " & cbTitel.Text & ",", "") & _
           IIf(txbName2.Text.Length > 0, " " & txbName2.Text, "") & _
           IIf(txbStrasse.Text.Length > 0, ", " & txbStrasse.Text, "") & _
           IIf(cbPostleitzahl.Text.Length > 0 And Not (cbPostleitzahl.SelectedValue = 0), ", " & cbPostleitzahl.Text, "") & _
           IIf(cbOrt.Text.Length > 0 And Not (cbOrt.SelectedValue = 0), " " & cbOrt.Text, "")
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub Grossschrift_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbName.TextChanged, txbName2.TextChanged, txbStrasse.TextChanged,
        cbTitel.SelectedIndexChanged, cbBB.SelectedIndexChanged, cbOrt.SelectedIndexChanged, cbPostleitzahl.SelectedIndexChanged
        ' The summary is built only once both combo boxes display the Ort and Postleitzahl
        ' columns; events raised before that leave the label as it is.
        If cbOrt.DisplayMember = "Ort" And cbPostleitzahl.DisplayMember = "Postleitzahl" Then
            subGrossschrift()
        End If

        ' Anrede auch setzen
        subBriefanredenChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString))
        ' As with the salutation call above, the closing is refreshed on every one of these
        ' events, with title and job title passed as empty text when their value is 0 or 255.
        subBriefgruesseChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString))
    End Sub

    Private Sub rbTyp_Click(sender As System.Object, e As System.EventArgs) Handles rbPrivat.Click, rbFirma.Click
        ' True lets subTypSteuerung save or restore the title, salutation and job title
        ' selections.
        subTypSteuerung(True)
    End Sub

    ''' <summary>
    ''' Switches between private person and company. Going to company stores the current title,
    ''' salutation and job title indices (when bolWert is True), clears the filters so the 255
    ''' entries appear, selects them and locks the boxes. Going back to private hides the 255
    ''' entries and restores the stored indices. strLastClickedField stops the same mode from
    ''' running twice, so a repeated click cannot overwrite the stored indices.
    ''' </summary>
    Public Sub subTypSteuerung(bolWert As Boolean)
        Try
            If rbPrivat.Checked = True Then
                rbFirma.Checked = False
                If strLastClickedField = "Privat" Then Exit Sub ' wenn schon selektiert, dann bitte Abbruch
                lblName.Text = "Nachname"
                lblName2.Text = "Vorname"
                If bolWert = True Then
                    cbTitel.SelectedIndex = intTitelOld
                    cbAnrede.SelectedIndex = intAnredeOld
                    cbBB.SelectedIndex = intBBOld
                End If
                ' Filter aktivieren 
                cbTitel.Enabled = True
                dvTitel.RowFilter = "TitelIdent < 255"
                btnTitel.Enabled = True
                cbBB.Enabled = True
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                btnBB.Enabled = True

                strLastClickedField = "Privat" ' Aktuellen Wert anmelden 
            Else
                ' Any state other than Privat checked is treated as company, and rbFirma is ticked
                ' to match.
                rbFirma.Checked = True
                If strLastClickedField = "Firma" Then Exit Sub ' wenn schon selektiert, dann bitte Abbruch
                lblName.Text = "Firmenname"
                lblName2.Text = "Firmenname 2"
                If bolWert = True Then
                    ' Saved before the 255 entries are selected below, so a later switch back to
                    ' private can restore the earlier choice.
                    intTitelOld = cbTitel.SelectedIndex
                    intAnredeOld = cbAnrede.SelectedIndex
                    intBBOld = cbBB.SelectedIndex
                End If
                ' Filter deaktivieren; Mono findet den Wert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
                dvTitel.RowFilter = Nothing
                cbTitel.SelectedValue = CByte(255)
                cbTitel.Enabled = False
                btnTitel.Enabled = False
                cbAnrede.SelectedIndex = 1
                dvBB.RowFilter = Nothing
                cbBB.SelectedValue = CShort(255)
                cbBB.Enabled = False
                btnBB.Enabled = False

                strLastClickedField = "Firma"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub subBriefanredeSteuerung()
        Try
            Dim dtQuelle As DataTable = dsCrossRefAdressen.Tables("Briefanreden")
            Dim dtZiel As DataTable = dsCrossRefAdressen.Tables("CopyOfBriefanreden")
            Dim intZeile As Integer
            For intZeile = 0 To dtQuelle.Rows.Count - 1

            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Subfunktionen (round 3) mit DB Dialogen"
    ' Update Datenübersicht Lieferanten
    '##################
    Public Sub subUpdateAdressenMulti(Optional strWert As String = "")
        ' Copies the form's current record into the Lieferanten table of dsDatenPool for the
        ' action in strWert, or in strAktion when strWert is empty. NEW and COPY add a row, EDIT
        ' overwrites the row whose LieferantenIdent equals intAdressenIdent, DEL deletes it, and
        ' any other action code changes nothing.
        Try
            ' temp. Hilfsvariablen
            Dim strAktionGewaehlt As String = IIf(strWert.Length > 0, strWert, strAktion) ' Indikator was zu machen ist
            ' Postcode and town are stored as empty text when the selected value is 0.
            Dim strPostleitzahl As String = IIf(cbPostleitzahl.SelectedValue = 0, "", cbPostleitzahl.Text)
            Dim strOrt As String = IIf(cbOrt.SelectedValue = 0, "", cbOrt.Text)
            ' Also updates the form-level strAdressenNummer, not just a local copy.
            strAdressenNummer = _01txbAdressennummer.Text
            Dim strMatchCode As String = _01txbMatchcode.Text
            Dim strName As String = txbName.Text
            Dim strName2 As String = txbName2.Text
            Dim strStrasse As String = txbStrasse.Text
            Dim strTelefon As String = txbTelefon.Text
            Dim strFax As String = txbFax.Text
            Dim strSoundexID As String = fctSoundexServer(strName)
            Dim strStatus As String = ""

            ' Ermittlung Adressstatus Text
            Dim dvAdressstatus As New DataView(dsCrossRefAdressen.Tables("Adressstatus"))
            ' With no match the status stays empty.
            dvAdressstatus.RowFilter = "AdressstatusIdent = " & CInt(cbAdressStatus.SelectedValue)
            ' If several status rows match, the last one read wins.
            For Each rowView As DataRowView In dvAdressstatus
                strStatus = rowView("Adressstatus")
            Next

            Select Case strAktionGewaehlt
                Case "NEW", "COPY"
                    Dim dvAdress As New DataView(dsDatenPool.Tables("Lieferanten"))
                    ' Neuaufnahme Datensatz 
                    Dim drvAdressen As DataRowView = dvAdress.AddNew
                    With drvAdressen
                        !LieferantenIdent = intAdressenIdent
                        !Lieferantennummer = strAdressenNummer
                        !DelFlag = False
                        !Adresse = strName
                        !Adresse2 = strName2
                        !Matchcode = strMatchCode
                        !Postleitzahl = strPostleitzahl
                        !Ort = strOrt
                        !Strasse = strStrasse
                        !Telefon = strTelefon
                        !Fax = strFax
                        !SoundexID = strSoundexID
                        !Status = strStatus
                        .EndEdit()
                    End With
                    ' AcceptChanges marks every pending change in the whole table as unchanged,
                    ' not only the new row.
                    dsDatenPool.Tables("Lieferanten").AcceptChanges()

                Case "EDIT"
                    Dim dvAdress As New DataView(dsDatenPool.Tables("Lieferanten"))
                    dvAdress.Sort = "LieferantenIdent"
                    ' Find depends on the sort by LieferantenIdent set just above; it returns -1
                    ' when the ident is not present, and the table is then left alone.
                    Dim n As Integer = dvAdress.Find(intAdressenIdent)
                    If n <> -1 Then
                        ' Veränderung Datenfelder Adressen lt. Eingabe
                        dvAdress(n).BeginEdit()
                        dvAdress(n)("Lieferantennummer") = strAdressenNummer
                        dvAdress(n)("MatchCode") = strMatchCode
                        dvAdress(n)("Adresse") = strName
                        dvAdress(n)("Adresse2") = strName2
                        dvAdress(n)("strasse") = strStrasse
                        dvAdress(n)("Postleitzahl") = strPostleitzahl
                        dvAdress(n)("Ort") = strOrt
                        dvAdress(n)("Telefon") = strTelefon
                        dvAdress(n)("Fax") = strFax
                        dvAdress(n)("SoundexID") = strSoundexID
                        dvAdress(n)("Status") = strStatus
                        dvAdress(n).EndEdit()
                    End If
                Case "DEL"
                    Dim dvAdress As New DataView(dsDatenPool.Tables("Lieferanten"))
                    dvAdress.Sort = "LieferantenIdent"
                    ' Same lookup as EDIT; an ident that is not present deletes nothing.
                    Dim n As Integer = dvAdress.Find(intAdressenIdent)
                    If n <> -1 Then
                        ' Löschen Datensatz in Datenübersicht Adressen
                        dvAdress(n).Delete()
                    End If
            End Select
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Subfunktionen (round 3) Validierung"

    ''' <summary>
    ''' Returns True when a check fails and False when all pass; only the first failure is reported,
    ''' and focus moves to the field concerned.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        ' Adressennummer muss gegeben sein
        Try
            ' The checks run in this order: empty number, duplicate number, empty name. The
            ' duplicate test runs only when the number differs from strAdressennummerOld or the
            ' action is NEW, so an edit that keeps its number never finds its own record. Any
            ' result above 0 from fctSearchLieferantenNummer counts as taken, and the name test is
            ' skipped for DEL.
            If _01txbAdressennummer.Text.Trim.Length = 0 Then
                System.Windows.Forms.MessageBox.Show("Die Adressennummer hat keinen Inhalt!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Adressennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbAdressennummer.Focus()
                Return True
            ElseIf (strAdressennummerOld <> _01txbAdressennummer.Text Or strAktion = "NEW") AndAlso fctSearchLieferantenNummer(_01txbAdressennummer.Text) > 0 Then
                ' Adressennummer schon im Bestand vorhanden
                System.Windows.Forms.MessageBox.Show("Die Adressennummer ist nicht eindeutig!" & vbNewLine & vbNewLine & "Bitte den Eintrag überprüfen!", "Kontrolle Adressennummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbAdressennummer.Focus()
                Return True
            ElseIf strAktion <> "DEL" AndAlso txbName.Text.Trim.Length = 0 Then
                ' Abfrage ob vorhandener Name
                System.Windows.Forms.MessageBox.Show("Das Feld Nachname bzw. Firmenname hat keinen Inhalt!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname / Firmenname", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbName.Focus()
                Return True
            End If
            Return False

        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

#End Region

End Class
