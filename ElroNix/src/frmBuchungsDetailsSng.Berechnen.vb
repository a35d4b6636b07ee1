' Part of a booking-detail form that keeps the unit price, list price, discount and total price of
' a booking in step with one another, and loads stock, supplier and article-variant data through
' stored procedures. subBerechnen recomputes the other price fields whenever one of them changes.
' It only acts for the field named in strWerDarf, which subAktivieren sets when the user enters a
' field, so the fields it writes itself do not start further rounds. intStart must be 1 for any
' recalculation; the OK and Cancel buttons set it to 0 before closing. Option Compare Text makes
' the string comparisons against control names case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

#Region "subroutine Berechnen"

    ''' <summary>
    ''' When BuchungsBasisIdent is 2, the displayed total is gross and the net total is written to
    ''' the bound PreisGesamt column; otherwise the displayed total and the stored value are both
    ''' net. Each branch also sets the discount type to 2 (an amount, not a percentage) or keeps it,
    ''' and moves cbPEGruppe to a value that marks which field was edited, unless it is already 15.
    ''' </summary>
    Private Sub subBerechnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbPreisSTD.TextChanged, cbRabattArt.SelectedValueChanged, nbVerkaufsPreis.TextChanged, _02nbPreisGesamt.TextChanged, nbRabatt.TextChanged
        Try
            ' The handler exits without any change unless intStart is 1, so values loaded into the
            ' fields while the form starts or closes are not recalculated.
            If intStart = 1 Then

#Region "Preisermittlung-Aufruf ermöglichen"
                _01btnPreisermittlung.Enabled = True
#End Region

                Select Case sender.name
                    Case "_02nbPreisGesamt"
                        ' Every case checks strWerDarf so that only the field the user entered
                        ' does the work; the fields this handler writes raise TextChanged again,
                        ' and those nested calls end here.
                        If (strWerDarf <> sender.name) Then
                            Exit Sub
                        End If
                        ' If the sign of the total and the sign of the quantity disagree, only the
                        ' quantity's sign is flipped in this call; the unit price, discount and
                        ' bound total are left as they are. A total of -50 with a quantity of 2
                        ' makes the quantity -2.
                        If CDec(_02nbPreisGesamt.Text) < 0 And (CDec(nbBuchMenge.Text) >= 0) Then
                            nbBuchMenge.Text = (CDec(nbBuchMenge.Text) * -1).ToString("N" & ADSMenge)
                            If cbPEGruppe.SelectedValue <> 15 Then
                                cbPEGruppe.SelectedValue = 14
                            End If
                            cbPEVerfahren.SelectedValue = 0
                        ElseIf CDec(_02nbPreisGesamt.Text) >= 0 And (CDec(nbBuchMenge.Text) < 0) Then
                            nbBuchMenge.Text = (CDec(nbBuchMenge.Text) * -1).ToString("N" & ADSMenge)
                            If cbPEGruppe.SelectedValue <> 15 Then
                                cbPEGruppe.SelectedValue = 14
                            End If
                            cbPEVerfahren.SelectedValue = 0
                        Else
                            Dim dblPreisNetto As Decimal

                            If BuchungsBasisIdent = 2 Then
                                ' Gross total to net: a total of 119 at a tax rate of 19 gives 119
                                ' / 1.19 = 100, then a quantity of 4 gives a unit price of 25.
                                dblPreisNetto = Math.Round(CDec(_02nbPreisGesamt.Text) / (1 + ((CDbl(nbMwstSatz.Text) / 100))), ADSPreisNetto)
                                bsDetailsSng.Current("PreisGesamt") = dblPreisNetto
                                nbVerkaufsPreis.Text = (CDbl(dblPreisNetto) / CDbl(nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                            Else
                                ' With decimals, a quantity of zero raises DivideByZeroException,
                                ' which the general handler below shows in a message box.
                                nbVerkaufsPreis.Text = (CDec(_02nbPreisGesamt.Text) / CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                                bsDetailsSng.Current("PreisGesamt") = Math.Round(CDec(_02nbPreisGesamt.Text), ADSPreisNetto)
                            End If
                            ' The discount is recomputed as an amount, the list price minus the
                            ' new unit price; for example, 30 - 25 = 5, with type 2.
                            nbRabatt.Text = (CDbl(nbPreisSTD.Text) - CDbl(nbVerkaufsPreis.Text)).ToString("N" & ADSPreisNetto)
                            cbRabattArt.SelectedValue = 2

                            If cbPEGruppe.SelectedValue <> 15 Then
                                cbPEGruppe.SelectedValue = 14
                            End If
                            cbPEVerfahren.SelectedValue = 0
                        End If
                    Case "nbVerkaufsPreis"
                        If (strWerDarf <> sender.name) Then
                            Exit Sub
                        End If
                        Dim dblPreisBrutto As Decimal
                        Dim dblPreisNetto As Decimal
                        If BuchungsBasisIdent = 2 Then
                            ' For a gross basis, a unit price of 25, a quantity of 4 and a tax
                            ' rate of 19 give a gross unit price of 29.75, a displayed total of
                            ' 119.00 and a stored net total of 100. Both roundings here use
                            ' ADSPreisBrutto places.
                            dblPreisNetto = Math.Round(CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text), ADSPreisBrutto)
                            dblPreisBrutto = Math.Round(CDec(nbVerkaufsPreis.Text) * (1 + ((CDbl(nbMwstSatz.Text) / 100))), ADSPreisBrutto)
                            _02nbPreisGesamt.Text = (dblPreisBrutto * CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisBrutto)
                            bsDetailsSng.Current("PreisGesamt") = dblPreisNetto
                        Else
                            _02nbPreisGesamt.Text = (CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                            bsDetailsSng.Current("PreisGesamt") = Math.Round(CDec(_02nbPreisGesamt.Text), ADSPreisNetto)
                        End If

                        nbRabatt.Text = (CDbl(nbPreisSTD.Text) - CDbl(nbVerkaufsPreis.Text)).ToString("N" & ADSPreisNetto)
                        cbRabattArt.SelectedValue = 2

                        If cbPEGruppe.SelectedValue <> 15 Then
                            cbPEGruppe.SelectedValue = 13
                        End If
                        cbPEVerfahren.SelectedValue = 0
                    Case "nbRabatt", "cbRabattArt"
                        ' SelectedValueChanged and TextChanged can fire without a real change, so
                        ' the values captured on Enter are compared first. If neither the discount
                        ' nor its type differs, nothing is recalculated.
                        If nbRabatt_old = CDec(nbRabatt.Text) And cbRabattArt_Old = cbRabattArt.SelectedIndex Then
                            Exit Sub
                        End If
                        If (strWerDarf <> sender.name) Then
                            Exit Sub
                        End If

                        Dim dblPreisBrutto As Decimal
                        Dim dblPreisNetto As Decimal

                        ' Type 1 is a percentage, and any other type is an amount. With a list
                        ' price of 40 and a discount of 10, type 1 gives 40 - 4 = 36 and type 2
                        ' gives 40 - 10 = 30.
                        If cbRabattArt.SelectedValue = 1 Then
                            nbVerkaufsPreis.Text = (CDec(nbPreisSTD.Text) - ((CDec(nbPreisSTD.Text) * CDec(nbRabatt.Text)) / 100)).ToString("N" & ADSPreisNetto)
                        Else
                            nbVerkaufsPreis.Text = (CDec(nbPreisSTD.Text) - CDec(nbRabatt.Text)).ToString("N" & ADSPreisNetto)
                        End If

                        ' The totals then follow the same net/gross split as in the unit-price
                        ' case, but the net total is rounded to ADSPreisNetto places here.
                        If BuchungsBasisIdent = 2 Then
                            dblPreisNetto = Math.Round(CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text), ADSPreisNetto)
                            dblPreisBrutto = Math.Round(CDec(nbVerkaufsPreis.Text) * (1 + ((CDbl(nbMwstSatz.Text) / 100))), ADSPreisBrutto)
                            _02nbPreisGesamt.Text = (dblPreisBrutto * CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisBrutto)
                            bsDetailsSng.Current("PreisGesamt") = Math.Round((CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)), ADSPreisNetto)
                        Else
                            _02nbPreisGesamt.Text = (CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                            bsDetailsSng.Current("PreisGesamt") = Math.Round((CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)), ADSPreisNetto)
                        End If

                        If cbPEGruppe.SelectedValue <> 15 Then
                            cbPEGruppe.SelectedValue = 12
                        End If
                        cbPEVerfahren.SelectedValue = 0
                    Case "nbPreisSTD"
                        If (strWerDarf <> sender.name) Then
                            Exit Sub
                        End If

#Region "Preisberechnung"
                        Dim dblPreisNetto As Decimal

                        ' Changing the list price resets the unit price to it, so the old discount
                        ' no longer applies and is set to zero below.
                        nbVerkaufsPreis.Text = nbPreisSTD.Text

                        If BuchungsBasisIdent = 2 Then
                            dblPreisNetto = Math.Round(CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text), ADSPreisNetto)
                            ' Here the net total is rounded first and then taxed: a list price of
                            ' 25, a quantity of 4 and a tax rate of 19 give 100 * 1.19 = 119. The
                            ' stored value is rounded to ADSPreisBrutto places.
                            _02nbPreisGesamt.Text = (dblPreisNetto * (1D + CDec(nbMwstSatz.Text) / 100D)).ToString("N" & ADSPreisBrutto)
                            bsDetailsSng.Current("PreisGesamt") = Math.Round((CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)), ADSPreisBrutto)
                        Else
                            _02nbPreisGesamt.Text = (CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                            bsDetailsSng.Current("PreisGesamt") = Math.Round((CDec(nbVerkaufsPreis.Text) * CDec(nbBuchMenge.Text)), ADSPreisNetto)
                        End If
#End Region
                        nbRabatt.Text = (0).ToString("N" & ADSPreisNetto)
                        cbRabattArt.SelectedValue = 2

                        ' Unlike the other cases, this case sets group 15 without any condition.
                        ' The other cases leave 15 in place once it is set.
                        cbPEGruppe.SelectedValue = 15

                        cbPEVerfahren.SelectedValue = 0

                End Select

                'Wenn nbVerkaufspreis geändert wurde, muss nbPreisGesamt neu berechnet werden. 
                'Wenn nbPreisGesamt geändert wurde, muss nbVerkaufspreis neu berechnet werden. 
                'Wird nun nbPreisGesamt neu berechnet, würde sofort auch wieder die neue Berechnung von nbVerkaufspreis ausgelöst, was zu
                'einer Endlosschleife führt. Dies wird mit Hilfe der Variable "strWerDarf" verhindert. 
                'Pro Aufruf der Sub "subBerechnen" wird nur eine Berechnung des Texboxinhaltes vorgenommen, die andere Berechnung 
                'darf nicht anspringen, da sonst eine Endlosschleife entsteht. 

            Else
            End If

        Catch ex As InvalidCastException

        Catch ex As Exception
            ' CDec or CDbl on an empty or partly typed entry raises InvalidCastException, which
            ' the empty handler above ignores silently, so input still being typed causes no
            ' message. Any other failure, such as dividing by a zero quantity, is shown to the
            ' user.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "subroutine Aktivieren"
    ''' <summary>
    ''' Runs when any of the five price fields gets focus. It stores the current discount and
    ''' discount type for the no-change check in subBerechnen, and it names the entered field as the
    ''' only one that may recalculate, but only while bolAktivierenScharf is set.
    ''' </summary>
    Private Sub subAktivieren(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbPreisSTD.Enter, cbRabattArt.Enter, nbVerkaufsPreis.Enter, nbRabatt.Enter, _02nbPreisGesamt.Enter
        nbRabatt_old = nbRabatt.Text
        cbRabattArt_Old = cbRabattArt.SelectedIndex
        If bolAktivierenScharf Then
            strWerDarf = sender.name
        End If
    End Sub
#End Region

#Region "subroutine Aktuellen Lagerbestand einlesen"
    ''' <summary>
    ''' Fills the stock fields for one storage record from the output parameters of a stored
    ''' procedure. Any failure is ignored, so the fields keep their previous contents.
    ''' </summary>
    Private Sub subReadAktuelleLagerInfo(ByVal LagerIdent As Integer)
        Dim cmd As SqlCommand
        Try
            Dim dblBestand As Decimal
            Dim intLagerMeIdent As Integer
            Dim strAdressenKK As String
            Dim strLID1 As String
            Dim strLID2 As String
            Dim strLID3 As String
            Dim strLID4 As String
            Dim strLID5 As String
            ' con is a shared form field. Its connection string can only be set while it is
            ' closed, which holds because every reader closes it in Finally. If it were left open,
            ' the assignment would throw and the empty catch would skip the whole read.
            con.ConnectionString = strConnectionString

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungsDetails_AVLagerSng"

            With cmd.Parameters
                .Add("@LagerIdent", SqlDbType.Int).Value = LagerIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = False
                ' The string and decimal output parameters are given sizes so that their returned
                ' values can be read.
                .Add("@LID1", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                .Add("@LID2", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                .Add("@LID3", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                .Add("@LID4", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                .Add("@LID5", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                .Add("@LagerMeIdent", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                .Add("@LagerBestand", SqlDbType.Decimal, 9).Direction = ParameterDirection.Output
                .Add("@AdressenKK", SqlDbType.VarChar, 43).Direction = ParameterDirection.Output
            End With
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
            strLID1 = If(IsDBNull(cmd.Parameters("@LID1").Value), "", cmd.Parameters("@LID1").Value)
            strLID2 = If(IsDBNull(cmd.Parameters("@LID2").Value), "", cmd.Parameters("@LID2").Value)
            strLID3 = If(IsDBNull(cmd.Parameters("@LID3").Value), "", cmd.Parameters("@LID3").Value)
            strLID4 = If(IsDBNull(cmd.Parameters("@LID4").Value), "", cmd.Parameters("@LID4").Value)
            strLID5 = If(IsDBNull(cmd.Parameters("@LID5").Value), "", cmd.Parameters("@LID5").Value)
            intLagerMeIdent = If(IsDBNull(cmd.Parameters("@LagerMeIdent").Value), 0, cmd.Parameters("@LagerMeIdent").Value)
            ' DBNull outputs become empty strings or zero. The stock value is divided by 1000
            ' before it is shown; a returned 12500 is shown as 12.5, formatted with ADSMenge
            ' decimals.
            dblBestand = If(IsDBNull(cmd.Parameters("@LagerBestand").Value), 0, cmd.Parameters("@LagerBestand").Value / 1000)
            strAdressenKK = If(IsDBNull(cmd.Parameters("@AdressenKK").Value), "", cmd.Parameters("@AdressenKK").Value)

            txbLID1.Text = strLID1
            txbLID2.Text = strLID2
            txbLID3.Text = strLID3
            txbLID4.Text = strLID4
            txbLID5.Text = strLID5
            ' Mono finds a list value only of the list's own type (Int16)
            cbLagerMe.SelectedValue = CShort(intLagerMeIdent)
            nbAktuellerBestand.Text = dblBestand.ToString("N" & ADSMenge)
            txbAdressenKK.Text = strAdressenKK

        Catch ex As Exception

        Finally
            con.Close()
        End Try
    End Sub
#End Region

#Region "subroutine Aktuellen Lieferanten einlesen"
    ''' <summary>
    ''' Reads only the supplier's AdressenKK output into the same text box that the stock read also
    ''' fills, so whichever of the two runs last determines what is shown.
    ''' </summary>
    Private Sub subReadAktuellerLieferant(ByVal LieferantenIdent As Integer)
        Dim cmd As SqlCommand
        Try
            Dim strAdressenKK As String
            con.ConnectionString = strConnectionString

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungsDetails_LieferantenSng"

            With cmd.Parameters
                .Add("@LieferantenIdent", SqlDbType.Int).Value = LieferantenIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = False
                .Add("@AdressenKK", SqlDbType.VarChar, 43).Direction = ParameterDirection.Output
            End With
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
            strAdressenKK = If(IsDBNull(cmd.Parameters("@AdressenKK").Value), "", cmd.Parameters("@AdressenKK").Value)

            txbAdressenKK.Text = strAdressenKK

        Catch ex As Exception

        Finally
            con.Close()
        End Try
    End Sub
#End Region

#Region "subroutine Aktuelle Artikelvariantenident einlesen"
    ''' <summary>
    ''' Looks up the article variant for an article, supplier and quality ID, and writes the result
    ''' to the form field intArtikelvariantenIdent. A DBNull result gives 0; after a failure, the
    ''' field keeps its previous value.
    ''' </summary>
    Private Sub subReadAktuelleArtikelvariantenIdent(ByVal ArtikelIdent As Integer, ByVal LieferantenIdent As Integer, ByVal QualID1 As String)
        Dim cmd As SqlCommand
        Try
            con.ConnectionString = strConnectionString

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungsDetails_AVSng"

            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
                .Add("@LieferantenIdent", SqlDbType.Int).Value = LieferantenIdent
                .Add("@QualID1", SqlDbType.VarChar, 10).Value = QualID1
                .Add("@DelFlag", SqlDbType.Bit).Value = False
                .Add("@ArtikelvariantenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
            End With
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
            intArtikelvariantenIdent = If(IsDBNull(cmd.Parameters("@ArtikelvariantenIdent").Value), 0, cmd.Parameters("@ArtikelvariantenIdent").Value)

        Catch ex As Exception

        Finally
            con.Close()
        End Try
    End Sub
#End Region

#Region "Schaltfläche OK"
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' strClose tells the closing logic which button started the close.
        strClose = "OK"
        ' Setting this to 0 stops any further recalculation from field events while the form
        ' closes. A close that FormClosing cancels (a failed check or save) leaves the form open
        ' for corrections, so the field events recalculate again.
        intStart = 0
        Me.Close()
        If Me.DialogResult = DialogResult.None Then intStart = 1
    End Sub
#End Region

#Region "Schaltfläche Abbrechen"
    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        ' Marks the close as a cancel and switches off recalculation before closing, as OK does.
        ' intStart is not set back to 1 afterwards.
        strClose = "CANCEL"
        intStart = 0
        Me.Close()
    End Sub
#End Region

End Class
