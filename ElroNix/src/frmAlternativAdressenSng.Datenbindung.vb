' Binds the dialog's controls to one row of the AlternativAdressen table, checks the input, and
' decides on closing whether and how the row is written back. subDatenBindung builds a
' BindingSource over dsAlternativAdressenSng and binds lookup combo boxes, fed from
' dsCrossRefAdressen, and the text fields to it. The OK and Cancel buttons only set strClose and
' close, so all saving happens in FormClosing. FormClosing branches on strAktion and strClose,
' asks through the monitoring functions, then calls fctValidierung and either
' fctDatenaktualisierung or fctIncludeRecord, and keeps the dialog open through e.Cancel when one
' of them reports a problem. On a concurrency conflict fctDatenaktualisierung reloads through
' fctdsAlternativAdressenSngFill, whose row count in intAnzahlAlternativAdressen is the value
' FormClosing tests first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the controls to the BindingSource. An empty field name builds the BindingSource and
    ''' binds everything. A field name jumps to that control's block and binds it again to the same
    ''' BindingSource, whose Current is still the record being edited or the new one of AddNew.
    ''' </summary>
    Public Sub subDatenBindung(Optional strFeldname As String = "")

        ' An exception in any block lands in the Catch at the end, and the blocks that ran before
        ' it keep their bindings.
        Try
            '==================================================
            'Steuerung des BindingSource-Objekts
            '==================================================
            If strFeldname = "" Then
                ' Only the full run with an empty name creates a new BindingSource, so a rebind of
                ' one field attaches to the same object and the same Current row as the controls
                ' bound earlier.
                bsAlternativAdressenSng = New BindingSource
                bsAlternativAdressenSng.DataMember = "AlternativAdressen"
                bsAlternativAdressenSng.DataSource = dsAlternativAdressenSng
            End If

            ' Each listed name jumps to its label and then binds only that block, because every
            ' block ends with an Exit Try for its own name. ADRESSART has no GoTo and falls
            ' through to the Adressart block directly below. An unlisted name matches nothing, so
            ' everything from Adressart to the end runs. Example: "Ort" becomes "ORT" and jumps to
            ' O, and under Option Compare Text the later test "Ort" = "ORT" is true, so it leaves
            ' after cbOrt.
            Select Case strFeldname.ToUpper
                Case "ADRESSART"
                Case "ANREDE"
                    GoTo A
                Case "BB"
                    GoTo B
                Case "TITEL"
                    GoTo T
                Case "POSTLEITZAHL"
                    GoTo P
                Case "ORT"
                    GoTo O
                Case "LAND"
                    GoTo L
                Case "PFPOSTLEITZAHL"
                    GoTo MP
                Case "BRIEFANREDE"
                    GoTo BA
                Case "BRIEFGRUSS"
                    GoTo BG
            End Select

            Dim dvAdressarten As DataView = Nothing
            ' A local view is used, so this filter does not change how other code sees the shared
            ' Adressarten table.
            dvAdressarten = New DataView(dsCrossRefAdressen.Tables("Adressarten"))
            ' Groups Adressen and Kunde hide rows locked through AdressenSperre. Any other
            ' AAGruppe value, including an empty one, filters on LieferantenSperre instead.
            If AAGruppe = "Adressen" Or AAGruppe = "Kunde" Then
                dvAdressarten.RowFilter = "AdressenSperre = False"
            Else
                dvAdressarten.RowFilter = "LieferantenSperre = False"
            End If
            With cbAdressArt
                ' Only this combo clears its bindings first, so binding it again for ADRESSART
                ' replaces its SelectedValue binding rather than adding one more.
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "Adressart"
                .ValueMember = "AdressartIdent"
                .DataSource = dvAdressarten
                .EndUpdate()
                ' The binding is added after the list is set, so the row's AdressartIdent can be
                ' matched against the ValueMember column.
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "AdressartIdent")
            End With
            ' When the row's value matches no list entry, nothing is selected and index 0 shows
            ' the first filtered entry. An empty list makes this assignment throw, and the Catch
            ' below reports it.
            If cbAdressArt.SelectedIndex = -1 Then cbAdressArt.SelectedIndex = 0
            If strFeldname = "ADRESSART" Then
                Exit Try
            End If

            '-----------------------------------------------
            'cbAnrede
            '-----------------------------------------------
A:          With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "AnredeIdent")
            End With
            If cbAnrede.SelectedIndex = -1 Then cbAnrede.SelectedIndex = 0
            If strFeldname = "ANREDE" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cbBB
            '-----------------------------------------------
B:          dvBB = New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            ' NEW rows, and rows whose Adresstyp is True (the column rbPrivat edits), see only
            ' idents below 255, while other rows see all of them. Example: ident 300 is offered
            ' only when editing a row with Adresstyp False.
            If strAktion = "NEW" Then
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
            Else
                ' Current is read late-bound under Option Strict Off, so this line needs the
                ' BindingSource to have a current row.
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
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BerufsBezeichnungsIdent")
            End With
            If cbBB.SelectedIndex = -1 Then cbBB.SelectedIndex = 0
            If strFeldname = "BB" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cbTitel
            '-----------------------------------------------
T:          dvTitel = New DataView(dsCrossRefAdressen.Tables("Titel"))
            ' Uses the same rule as the cbBB filter above: NEW and Adresstyp True rows see only
            ' idents below 255.
            If strAktion = "NEW" Then
                dvTitel.RowFilter = "TitelIdent < 255"
            Else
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
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "TitelIdent")
            End With
            If cbTitel.SelectedIndex = -1 Then cbTitel.SelectedIndex = 0
            If strFeldname = "TITEL" Then
                Exit Try
            End If

            '-----------------------------------------------
            'cbPostleitzahl (AdressenOrteStammdaten)
            '-----------------------------------------------
P:          With cbPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            If cbPostleitzahl.SelectedIndex = -1 Then cbPostleitzahl.SelectedIndex = 0
            If strFeldname = "POSTLEITZAHL" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cbOrt
            '-----------------------------------------------
O:          With cbOrt
                .BeginUpdate()
                .DisplayMember = "LongOrt"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            If cbOrt.SelectedIndex = -1 Then cbOrt.SelectedIndex = 0
            If strFeldname = "ORT" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cb05Land
            '-----------------------------------------------
L:          With _05cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "OrtIdent")
            End With
            If _05cbLand.SelectedIndex = -1 Then _05cbLand.SelectedIndex = 0
            If strFeldname = "LAND" Then
                Exit Try
            End If

            '-----------------------------------------------
            'cbPfPostleitzahl
            '-----------------------------------------------
MP:         With cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "PFOrtIdent")
            End With
            If cbPFPostleitzahl.SelectedIndex = -1 Then cbPFPostleitzahl.SelectedIndex = 0
            If strFeldname = "PFPOSTLEITZAHL" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cbBriefanrede
            '-----------------------------------------------
BA:         With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanredenAA")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BriefanredeIdent")
            End With
            If cbBriefanrede.SelectedIndex = -1 Then cbBriefanrede.SelectedIndex = 0
            If strFeldname = "BRIEFANREDE" Then
                Exit Try
            End If
            '-----------------------------------------------
            'cbBriefgruss
            '-----------------------------------------------
BG:         With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesseAA")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAlternativAdressenSng, "BriefgrussIdent")
            End With
            If cbBriefgruss.SelectedIndex = -1 Then cbBriefgruss.SelectedIndex = 0
            If strFeldname = "BRIEFGRUSS" Then
                Exit Try
            End If

            '-----------------------------------------------
            'txbLfdnummer
            '-----------------------------------------------
            txbLfdNummer.DataBindings.Add("Text", bsAlternativAdressenSng, "LfdNummer")

            '-----------------------------------------------
            'TextBoxen
            '-----------------------------------------------
            txbName.DataBindings.Add("Text", bsAlternativAdressenSng, "Adresse")        'Adresse
            txbName2.DataBindings.Add("Text", bsAlternativAdressenSng, "Adresse2")       'Adresse2
            txbAdressenzusatz.DataBindings.Add("Text", bsAlternativAdressenSng, "Adressenzusatz")    'Adressenzusatz
            txbStrasse.DataBindings.Add("Text", bsAlternativAdressenSng, "Strasse")      'Strasse
            txbPostfach.DataBindings.Add("Text", bsAlternativAdressenSng, "Postfach")    'Postfach
            chbPFPrivileg.DataBindings.Add("Checked", bsAlternativAdressenSng, "PFPrivileg")    'PFPrivileg
            ' rbPrivat's Checked state writes Adresstyp, the column the BB and Titel filters read
            ' the next time they are bound.
            rbPrivat.DataBindings.Add("Checked", bsAlternativAdressenSng, "Adresstyp") 'Adresstyp

            '-----------------------------------------------
            'TextBoxen
            '-----------------------------------------------
            _10txbBemerkung.DataBindings.Add("Text", bsAlternativAdressenSng, "Bemerkung")
            txbProjektNr.DataBindings.Add("Text", bsAlternativAdressenSng, "ProjektNr")
            ' Binding Rtf rather than Text keeps the formatting, so the column holds RTF markup.
            rtbProjektBeschreibung.DataBindings.Add("Rtf", bsAlternativAdressenSng, "ProjektBeschreibung")

        Catch ex As Exception
            ' The full exception text is shown first, and then the standard error dialog, so the
            ' user gets two messages.
            MessageBox.Show(ex.ToString)
            Dim strProcedure As String = "Datenbindung"
            ' The Catch fills the Err object, and Option Strict Off lets Err.Number go into the
            ' string array.
            Dim strError() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strError, strProcedure, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subObjekteigenschaften()

    End Sub
    ''' <summary>
    ''' FormClosing reads strClose to choose the OK path. The button handlers save nothing
    ''' themselves.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True when a check fails or an exception is reported, and the caller then keeps the
    ''' dialog open. Returns False when both checks pass. Focus moves to the first failing control.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        ' When neither check fails, control leaves the Try without a Return, and the function
        ' yields its default value False.
        Try
            ' The checks stop at the first failure, so each call shows one message, and the
            ' address type is checked before the name.
            If cbAdressArt.SelectedValue = 0 Then
                MessageBox.Show("Die Adress-Art darf nicht leer sein!" & vbCrLf & vbCrLf &
                                "Bitte den Eintrag kontrollieren!",
                                "Kontrolle Adress-Art",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                cbAdressArt.Focus()
                Return True
            End If

            ' Trim makes a name of only spaces count as empty. For example, "   " gives length 0.
            If txbName.Text.Trim.Length = 0 Then
                MessageBox.Show("Der Nachname darf nicht leer sein!" & vbCrLf & vbCrLf &
                                "Bitte den Eintrag kontrollieren!",
                                "Kontrolle Nachname",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                txbName.Focus()
                Return True
            End If
        Catch ex As Exception
            Dim strProcedure As String = "Validierung"
            Dim strError() As String = {"frmAlternativAdressen", "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strError, strProcedure, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' An exception counts as a failed check, so FormClosing keeps the dialog open.
            Return True
        End Try
    End Function

    Private Sub frmAlternativAdressenSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With no rows loaded outside NEW, the record no longer exists. The dialog reports
            ' this and closes without saving settings; after a failed read (-1) it only closes.
            If intAnzahlAlternativAdressen < 0 And strAktion <> "NEW" Then Exit Sub
            ' Only NEW is exempt, so a COPY with zero loaded rows takes this branch too. This is
            ' the path that passes "DEL" to subUpdateMulti.
            If intAnzahlAlternativAdressen = 0 And strAktion <> "NEW" Then
                Call fctNoRecordMonitoring(0)
                Call subUpdateMulti("DEL")
                Exit Sub
            Else
                ' A strClose value other than OK or CANCEL matches no inner branch and goes
                ' straight on to saving the settings.
                Select Case strAktion
                    Case "EDIT", "DEL"
                        If strClose = "CANCEL" Then
                            ' EndEdit commits the value still pending in a control before
                            ' fctHatGeaendert inspects the DataSet. Without it, a row being edited
                            ' would not yet show as modified.
                            bsAlternativAdressenSng.EndEdit()
                            If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") Then
                                ' On Cancel, Yes discards the edit, and any other answer validates
                                ' and saves as OK would.
                                If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    bsAlternativAdressenSng.CancelEdit()
                                Else
                                    ' Both checks return True on a problem. e.Cancel keeps the
                                    ' dialog open, and Exit Sub also skips subSchreibenSettings.
                                    If fctValidierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        ElseIf strClose = "OK" Then
                            bsAlternativAdressenSng.EndEdit()
                            If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") Then
                                ' On OK the answers are mirrored: Yes validates and saves, and any
                                ' other answer discards.
                                If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    If fctValidierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                Else
                                    bsAlternativAdressenSng.CancelEdit()
                                End If
                            End If
                        End If

                    ' NEW and COPY skip EndEdit and fctHatGeaendert and always ask the user.
                    Case "NEW", "COPY"
                        If strClose = "CANCEL" Then
                            ' The Yes branch is empty, so the dialog closes without adding the
                            ' row.
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ' fctIncludeRecord is read the other way round from the two
                                ' functions above: True means success. In this one-line If, both
                                ' e.Cancel = True and Exit Sub belong to the Then part.
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        ElseIf strClose = "OK" Then
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        End If

                End Select
            End If

            ' This line is reached only when no branch kept the dialog open or left early.
            Call subSchreibenSettings()

        Catch ex As Exception
            Dim strProcedure As String = "FormClosing"
            Dim strError() As String = {"frmAlternativAdressen", "FormClosing", Err.Number, Err.Description, "Fehler beim Schliessen"}
            fctShowMessageError(strError, strProcedure, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' An error while closing keeps the dialog open.
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Writes changed rows through the adapter and then calls subUpdateMulti. Returns True when the
    ''' dialog must stay open after a concurrency conflict or a failed save. Otherwise it returns
    ''' False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            ' When fctHatGeaendert finds no change, nothing is written and the function yields its
            ' default False.
            If fctHatGeaendert(dsAlternativAdressenSng, "AlternativAdressen", strAktion, "") Then
                ' Update throws DBConcurrencyException when a command affects no rows, for example
                ' when the stored row was changed or deleted after it was loaded.
                daAlternativAdressenSng.Update(dsAlternativAdressenSng, "AlternativAdressen")
                ' Every listed action calls subUpdateMulti(""). Any other strAktion still writes
                ' the rows but skips that call.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        Call subUpdateMulti("")
                    Case "COPY"
                        Call subUpdateMulti("")
                    Case "DEL"
                        Call subUpdateMulti("")
                End Select
            End If
        Catch ex As DBConcurrencyException
            ' An exception thrown inside this Catch, such as one from the reload, is not taken by
            ' the Catch below. It passes to the caller, where FormClosing reports it and stays
            ' open.
            Select Case strAktion
                ' For NEW the conflict is only reported, and the function returns False.
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' The reload replaces the user's rows with the stored state. A count of 0
                    ' means the record is gone, and any other count means it was changed.
                    If fctdsAlternativAdressenSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        Call subUpdateMulti("")
                    Else
                        ' Both answers call subUpdateMulti("EDIT"), but only Yes returns True,
                        ' which keeps the dialog open on the reloaded row.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            Call subUpdateMulti("EDIT")
                            Return True
                        Else
                            Call subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    If fctdsAlternativAdressenSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        Call subUpdateMulti("")
                    Else
                        ' Yes keeps the dialog open on the reloaded data without calling
                        ' subUpdateMulti. Any other answer calls it and lets the dialog close.
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            Call subUpdateMulti("")
                        End If
                    End If
            End Select

        Catch ex As Exception
            Dim strProcedure As String = "Datenaktualisierung"
            Dim strError() As String = {"frmAlternativAdressen", "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strError, strProcedure, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any other error also keeps the dialog open.
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Reloads the adapter's rows and stores the count in intAnzahlAlternativAdressen, which
    ''' FormClosing checks. If an exception occurs, constraints are switched back on and the
    ''' exception passes to the caller.
    ''' </summary>
    Public Function fctdsAlternativAdressenSngFill() As Integer
        Try
            ' Clear runs first, so the table then holds only what Fill loads. A row deleted in the
            ' meantime leaves 0 rows.
            dsAlternativAdressenSng.Clear()
            ' Constraints are off while filling and checked again when switched back on. A
            ' violation then throws ConstraintException, which passes to the caller.
            dsAlternativAdressenSng.EnforceConstraints = False
            ' If Fill throws, intAnzahlAlternativAdressen keeps its earlier value although the
            ' rows are already cleared. If re-enabling the constraints throws, the new count has
            ' already been stored.
            intAnzahlAlternativAdressen = daAlternativAdressenSng.Fill(dsAlternativAdressenSng, "AlternativAdressen")
            dsAlternativAdressenSng.EnforceConstraints = True

            Return intAnzahlAlternativAdressen

        Catch ex As Exception
            dsAlternativAdressenSng.EnforceConstraints = True
            ' Throw with no argument keeps the original stack trace for the caller.
            Throw
        End Try
    End Function
End Class
