' Handles the events of a form that edits an alternative address: postcode boxes, salutation text,
' person/company switching, picking a project lead and picking a master address. Several handlers
' act only when the shared flag Start equals 1. The person/company switch also relies on
' strLastClickedField and the three saved indexes intTitelOld, intAnredeOld and intBBOld, which
' persist between calls. Most handlers swallow exceptions, so a failure leaves the form as it was.
' Option Compare Text makes string comparisons such as the DisplayMember and strLastClickedField
' checks ignore case.
Option Compare Text

Partial Public Class frmAlternativAdressenQuickSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A right-click switches the displayed column between "Postleitzahl" and "LongPlz" and widens
    ''' the drop-down to 200 for the long form. The selected value is read before the switch and
    ''' written back afterwards, so the same record stays selected.
    ''' </summary>
    Private Sub cbPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPostleitzahl.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                cbPostleitzahl.Focus()
                ' SelectedValue is an Object converted implicitly here; with no selection it
                ' becomes 0.
                Dim intSelectedValue As Integer = cbPostleitzahl.SelectedValue
                If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPostleitzahl.DisplayMember = "LongPlz"
                    cbPostleitzahl.DropDownWidth = 200
                    cbPostleitzahl.SelectedValue = intSelectedValue
                Else
                    cbPostleitzahl.DisplayMember = "Postleitzahl"
                    ' Going back to the short form, the drop-down width returns to the box's own
                    ' width.
                    cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
                End If
                cbPostleitzahl.SelectedValue = intSelectedValue
            End If
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "cbPostleitzahl_MouseDown"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Mausbetätigung beim Feld Postleitzahl"
            ' The five array entries are form name, handler name, error number, error text and a
            ' context description, in that order.
            fctShowMessageError(strErrorText, "Rechte Maustaste", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.SelectedValueChanged
        Try
            ' Only numeric selections are copied on to the other two boxes.
            If IsNumeric(cbPostleitzahl.SelectedValue) Then
                Dim intPostleitzahlIdent As Integer = CType(cbPostleitzahl.SelectedValue, Integer)
                ' City and country boxes are keyed by the same ident as the postcode, so ident 42
                ' selects row 42 in all three.
                cbOrt.SelectedValue = intPostleitzahlIdent
                _05cbLand.SelectedValue = intPostleitzahlIdent
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the field always restores the short display, so the long form shows only until focus
    ''' moves away after a right-click.
    ''' </summary>
    Private Sub cbPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.LostFocus
        Try
            cbPostleitzahl.DisplayMember = "Postleitzahl"
            cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the cbPostleitzahl right-click toggle, applied to cbPFPostleitzahl.
    ''' </summary>
    Private Sub cbPFPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                cbPFPostleitzahl.Focus()
                Dim intSelectedValue As Integer = cbPFPostleitzahl.SelectedValue
                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPFPostleitzahl.DisplayMember = "LongPlz"
                    cbPFPostleitzahl.DropDownWidth = 200
                    cbPFPostleitzahl.SelectedValue = intSelectedValue
                Else
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
                    cbPFPostleitzahl.SelectedValue = intSelectedValue
                End If
            End If
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "cbPFPostleitzahl_MouseDown"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Mausbetätigung beim Feld Postleitzahl"
            fctShowMessageError(strErrorText, "Rechte Maustaste", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPFPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged
        Try
            If IsNumeric(cbPFPostleitzahl.SelectedValue) Then
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbPFPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.LostFocus
        Try
            cbPFPostleitzahl.DisplayMember = "Postleitzahl"
            cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
        Catch ex As Exception
        End Try
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub BriefanredeAnpassung(sender As Object, e As System.EventArgs) Handles txbName.TextChanged, txbName2.TextChanged, cbTitel.SelectedIndexChanged, cbBB.SelectedIndexChanged, cbOrt.SelectedIndexChanged

        Try
            ' A title or job title whose value is 0 or 255 is passed as an empty string. 255 is
            ' the value subTypSteuerung assigns for companies. The salutation call gets an empty
            ' last argument, while the greeting call below gets the city text.
            Call subBriefanredenChange(True, "AdresseAA", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), "")
            Call subBriefgruesseChange(True, "AdresseAA", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), cbOrt.Text.ToString)
        Catch ex As System.Exception
        End Try

    End Sub

    Private Sub rbTyp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPrivat.Click, rbFirma.Click
        ' True makes subTypSteuerung save or restore the title, salutation and job-title indexes.
        Call subTypSteuerung(True)
    End Sub

    ''' <summary>
    ''' Switches labels and combo states between person and company. bolWert decides whether indexes
    ''' are saved (company) or restored (person). strLastClickedField stops a repeat choice of the
    ''' same type. Without it, a second company click would overwrite the saved indexes with the
    ''' company defaults.
    ''' </summary>
    Public Sub subTypSteuerung(ByVal bolWert As Boolean)
        Try

            If rbPrivat.Checked = True Then
                rbFirma.Checked = False
                If strLastClickedField = "Privat" Then Exit Sub
                lblName.Text = "Nachname"
                lblName2.Text = "Vorname"

                If bolWert = True Then
                    cbTitel.SelectedIndex = intTitelOld
                    cbAnrede.SelectedIndex = intAnredeOld
                    cbBB.SelectedIndex = intBBOld
                End If

                ' For persons, the 255 entries are hidden from the title and job-title lists.
                dvTitel.RowFilter = "TitelIdent < 255"
                cbTitel.Enabled = True

                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                cbBB.Enabled = True

                strLastClickedField = "Privat"
            Else
                rbFirma.Checked = True
                If strLastClickedField = "Firma" Then Exit Sub
                lblName.Text = "Firmenname"
                lblName2.Text = "Firmenname 2"

                If bolWert = True Then
                    intTitelOld = cbTitel.SelectedIndex
                    intAnredeOld = cbAnrede.SelectedIndex
                    intBBOld = cbBB.SelectedIndex
                End If

                ' The filter is cleared before the value 255 is selected; the filtered view would
                ' not contain that row.
                dvTitel.RowFilter = Nothing
                cbTitel.SelectedValue = CByte(255)
                cbTitel.Enabled = False

                dvBB.RowFilter = Nothing
                cbBB.SelectedValue = CShort(255)
                cbBB.Enabled = False

                ' Companies always get the salutation at index 1.
                cbAnrede.SelectedIndex = 1

                strLastClickedField = "Firma"
            End If
        Catch myException As System.Exception
            MessageBox.Show(myException.Message)
        End Try
    End Sub

    Private Sub llblAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llblAuswahl.Click
        Try
            ' The picker dialog is disposed by Using. Only an OK result writes the chosen ident.
            Using frmAuswahl As New frmAnsprechpartnerSMMulti
                If frmAuswahl.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call RCAnsprechpartner(frmAuswahl.ProjektleiterIdent, 1)
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With Strg = 1, the ident is written into the current record. Any other value only refreshes
    ''' the label from the ident.
    ''' </summary>
    Sub RCAnsprechpartner(ByVal ProjektleiterIdent As Integer, ByVal Strg As Integer)
        Try
            If Strg = 1 Then
                bsAlternativAdressenSng.Current("ProjektleiterIdent") = ProjektleiterIdent
            End If
            ' The index from the binding source's Find is used directly as a row number of table
            ' 0, so both must list rows in the same order. Column 2 supplies the label text. When
            ' the ident is not found (-1), the label keeps its previous text.
            Dim intRow As Integer = frmAdressenSng.bsAnsprechpartnerMulti.Find("AnsprechpartnerIdent", ProjektleiterIdent)
            If intRow >= 0 Then
                lblPLAdresse.Text = frmAdressenSng.dsAnsprechpartnerMulti.Tables(0).Rows(intRow).Item(2).ToString
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub llblAuswahLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llblAuswahLoeschen.Click
        Try
            lblPLAdresse.Text = "Kein Projektleiter eingetragen!"
            ' An ident of 0 stands for "no project lead" and matches the label text set above.
            bsAlternativAdressenSng.Current("ProjektleiterIdent") = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbAdressArt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAdressArt.SelectedValueChanged
        Try
            ' Address kind 3 inserts the project-info tab at position 1; any other kind removes
            ' it. The new tab copies the first tab's background colour.
            If Start = 1 Then
                If cbAdressArt.SelectedValue <> 3 Then
                    tcAlternativAdressen.TabPages.Remove(tpProjektinfo)
                Else
                    tcAlternativAdressen.TabPages.Insert(1, tpProjektinfo)
                    tcAlternativAdressen.TabPages(1).BackColor = tcAlternativAdressen.TabPages(0).BackColor
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "Auswahl Stammadresse"

    ''' <summary>
    ''' A right-click opens a supplier picker when the booking type is an order, otherwise an
    ''' address picker. The chosen ident is assigned as SelectedValue, which in turn runs
    ''' cbStammadresse_SelectedValueChanged.
    ''' </summary>
    Private Sub cbStammadresse_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbStammadresse.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                Try
                    If intBuchungsArt = eSysBuchart.Bestellung Then
                        Using frmAuswahl As New frmLieferantenSMMulti
                            If frmAuswahl.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                cbStammadresse.SelectedValue = frmAuswahl.LieferantenSMMulti_LieferantenIdent
                            End If
                        End Using
                    Else
                        Using frmAuswahl As New frmAdressenSMMulti
                            If frmAuswahl.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                cbStammadresse.SelectedValue = frmAuswahl.AdressIdent
                            End If
                        End Using
                    End If

                Catch ex As Exception
                    Dim strCaption As String = "Adressen-Auswahl"
                    Dim strErrorText(4) As String
                    strErrorText(0) = Me.Name
                    strErrorText(1) = "subFiltern"
                    strErrorText(2) = Err.Number
                    strErrorText(3) = Err.Description
                    strErrorText(4) = "Fehler beim Selektieren der Stammadresse"
                    ' This inner handler reports picker errors. The outer Catch only swallows
                    ' errors raised outside it.
                    fctShowMessageError(strErrorText, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbStammadresse_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbStammadresse.SelectedValueChanged
        Try
            If Start = 1 Then
                ' The field is set before subLfdNummer is called.
                intAdressenIdent = cbStammadresse.SelectedValue
                subLfdNummer()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub frmAlternativAdressenQuickSng_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When AdressTyp is False, this disables the same two combos that the company branch of
        ' subTypSteuerung disables.
        If bsAlternativAdressenSng.Current("AdressTyp") = False Then
            cbBB.Enabled = False
            cbTitel.Enabled = False
        End If

    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAnrede.SelectedIndexChanged
        Try
            If Start = 1 Then
                ' A salutation value of 0 resets letter salutation and greeting to 0. Any other
                ' value looks up that salutation's default salutation and greeting.
                If cbAnrede.SelectedValue <> 0 Then
                    Dim dvAnreden As New DataView(dsCrossRefAdressen.Tables("Anreden"))
                    ' DataView.Find searches the Sort column, so the sort must be set first or
                    ' Find throws.
                    dvAnreden.Sort = "AnredeIdent"
                    Dim intRow As Integer
                    intRow = dvAnreden.Find(cbAnrede.SelectedValue)
                    If intRow <> -1 Then
                        ' Defaults only fill boxes still at 0, so a salutation or greeting already
                        ' chosen is kept. For example, if the greeting is 0 and the found row has
                        ' StdBriefgrussIdent 5, cbBriefgruss becomes 5.
                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue() = dvAnreden(intRow)("StdBriefanredeIdent")
                        End If
                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue() = dvAnreden(intRow)("StdBriefgrussIdent")
                        End If
                    End If
                Else
                    cbBriefanrede.SelectedValue = CByte(0)
                    cbBriefgruss.SelectedValue = CByte(0)
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Fehler bei der Zuweisung der" & vbCrLf & "Standard-Briefanrede und -Briefgruss")
        End Try
    End Sub

End Class
