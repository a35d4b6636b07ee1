' Determines the sales price for the current booking detail row by calling the stored procedure
' usp_CompVKPreisErmittlung, after checking the article number and the booking quantity. The
' procedure's output prices are rounded and shown in the price, discount and total fields, and
' PreisGesamt, PEGruppenIdent and PEVerfahrenIdent are written into bsDetailsSng.Current. The
' group and procedure codes it returns are looked up in dsCrossRefArtikel to select the matching
' combo box entries. PECountLoop lets the work run at most once while it stays at 1 or more.
' Option Compare Text makes string comparisons such as strAktion = "NEW" and the "Leer" check
' case-insensitive.
Option Compare Text
Imports System.Windows
Imports System.Data.SqlClient
Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Runs only when intStart is 1. Any exception, including a non-numeric quantity text failing
    ''' CDec, is reported through fctShowMessageError and is not rethrown.
    ''' </summary>
    Public Sub subPreisermittlung()

        If intStart = 1 Then ' 1 tritt automatisch nach dem Oeffnen des Formulars auf

            Dim myConnection As New SqlClient.SqlConnection

            ' The guard comes before Try, so nothing needs closing here. The counter is raised
            ' before any check, so a validation exit further down still blocks later calls.
            If PECountLoop >= 1 Then Exit Sub
            PECountLoop += 1
            Try

                Me.strWerDarf = Nothing

                ' New bookings check the selected article ident in the combo box. Other bookings
                ' check the article number text, where an empty text or the placeholder "Leer"
                ' counts as missing.
                If strAktion = "NEW" Then ' Preisermittlung obwohl ArtikelNr bleer ist
                    If Me.cbArtikelIdent.SelectedValue <= 0 Then
                        MessageBox.Show("Für die Preisermittlung darf die Artikelnummer " & vbCrLf _
                                      & "nicht leer sein!" & vbCrLf & vbCrLf _
                                      & "Bitte den Eintrag kontrollieren!", _
                                       "Kontrolle Artikelnummer xx", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.cbArtikelIdent.Focus()
                        Exit Sub
                    End If

                Else
                    If txbArtikelnummer.Text.Length <= 0 Or txbArtikelnummer.Text = "Leer" Then
                        MessageBox.Show("Für die Preisermittlung darf die Artikelnummer " & vbCrLf _
                                 & "nicht leer sein!" & vbCrLf & vbCrLf _
                                 & "Bitte den Eintrag kontrollieren!", _
                                  "Kontrolle Artikelnummer", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txbArtikelnummer.Focus()
                        Exit Sub
                    End If
                End If

                ' A quantity of zero is allowed only if the user confirms. The default button is
                ' No, so pressing Enter cancels and returns focus to the quantity field.
                If CDec(Me.nbBuchMenge.Text) = 0 Then
                    If MessageBox.Show("Die Buchungsmenge sollte ungleich 0,000 sein!" & vbCrLf & vbCrLf _
                                & "Möchten Sie trotzdem mit der Buchung fortfahren?", _
                                 "Kontrolle Buchungsmenge", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) _
                            <> Windows.Forms.DialogResult.Yes Then
                        Me.nbBuchMenge.Focus()
                        Exit Sub
                    End If
                End If

                ' A negative quantity needs confirmation unless the booking type is a credit note
                ' (Gutschrift).
                If CDec(Me.nbBuchMenge.Text) < 0 And Me.byteBuchungsArtIdent <> eSysBuchart.Gutschrift Then
                    If MessageBox.Show("Die Buchungsmenge sollte nur bei einer" & vbCrLf _
                                & "Gutschrift negativ sein!" & vbCrLf & vbCrLf _
                                & "Möchten Sie mit der Buchung trotzdem fortfahren?", _
                                "Kontrolle Buchungsmenge", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) _
                    <> Windows.Forms.DialogResult.Yes Then
                        Me.nbBuchMenge.Focus()
                        Exit Sub
                    End If
                End If

                ' A fresh BindingSource over the "Buchungen" table of dsBuchungsStammSng supplies
                ' the AdressenIdent of the booking header through its Current row.
                bsBuchungsStamm = New BindingSource
                bsBuchungsStamm.DataMember = "Buchungen"
                bsBuchungsStamm.DataSource = dsBuchungsStammSng

                myConnection.ConnectionString = modDB.strConnectionString

                Dim myCommand As New SqlClient.SqlCommand()
                With myCommand
                    .Connection = myConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_CompVKPreisErmittlung"


                    With .Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = bsDetailsSng.Current("ArtikelIdent")
                        .Add("@AdressenIdent", SqlDbType.Int).Value = bsBuchungsStamm.Current("AdressenIdent")
                        .Add("@QualID1", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID1")
                        .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID2")
                        ' The procedure always receives the absolute quantity. The sign comes back
                        ' when the total is computed from nbBuchMenge.Text, so a quantity of -3 is
                        ' priced as 3 and then totalled as price times -3.
                        .Add("@Menge", SqlDbType.Decimal).Value = Math.Abs(CDec(Me.nbBuchMenge.Text))
                        .Add("@MEIdent", SqlDbType.TinyInt).Value = bsDetailsSng.Current("MEIdent")
                        .Add("@SON_Preis", SqlDbType.Bit).Value = bsDetailsSng.Current("Sonderpreis")
                        .Add("@KND_Preis", SqlDbType.Bit).Value = bsDetailsSng.Current("Kundenpreis")
                        .Add("@KAT_Preis", SqlDbType.Bit).Value = bsDetailsSng.Current("Kategoriepreis")
                        .Add("@ART_Rabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("ArtikelRabatt")
                        .Add("@KND_Rabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KundenRabatt")
                        .Add("@KAT_Rabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KategorieRabatt")
                        .Add("@WRG_Rabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("WarengrpRabatt")
                        .Add("@AKT_Rabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("AktionsRabatt")
                        ' The two quality-ID switches and the number of net price decimals come
                        ' from stored settings, not from the detail row.
                        .Add("@QualID1_Aktiv", SqlDbType.Bit).Value = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                        .Add("@QualID2_Aktiv", SqlDbType.Bit).Value = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                        .Add("@AnzDezPreisNetto", SqlDbType.TinyInt).Value = fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
                        ' The prices, codes and error text come back only through these output
                        ' parameters, and the procedure's return value lands in @RetValue.
                        .Add("@VKPreisStd", SqlDbType.SmallMoney).Direction = ParameterDirection.Output
                        .Add("@VKPreis", SqlDbType.SmallMoney).Direction = ParameterDirection.Output
                        .Add("@VKPreisGesamt", SqlDbType.Money).Direction = ParameterDirection.Output
                        .Add("@VKGruppe", SqlDbType.Char, 5).Direction = ParameterDirection.Output
                        .Add("@VKVerfahren", SqlDbType.Char, 5).Direction = ParameterDirection.Output
                        .Add("@VKError", SqlDbType.Char, 100).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With
                End With

                If myConnection.State = ConnectionState.Closed Then myConnection.Open()

                myCommand.ExecuteNonQuery()

                ' Variablen zuweisen und die Ausgabeparamter
                ' prüfen ob NULL, -> falls ja, muss folgende Zuweisung vorgenommen werden

                Dim decPreisStd, decPreis, decPreisGesamt As Decimal
                Dim strVKGruppe, strVKVerfahren, strVKError As String
                Dim VKPENummer As Integer

                ' DBNull outputs are replaced: prices become 0, the codes and error text become a
                ' single space, and a missing return value becomes 2.
                decPreisStd = IIf(IsDBNull(myCommand.Parameters("@VKPreisStd").Value) = True, 0, myCommand.Parameters("@VKPreisStd").Value)
                decPreis = IIf(IsDBNull(myCommand.Parameters("@VKPreis").Value) = True, 0, myCommand.Parameters("@VKPreis").Value)
                decPreisGesamt = IIf(IsDBNull(myCommand.Parameters("@VKPreisGesamt").Value) = True, 0, myCommand.Parameters("@VKPreisGesamt").Value)
                strVKGruppe = IIf(IsDBNull(myCommand.Parameters("@VKGruppe").Value) = True, " ", myCommand.Parameters("@VKGruppe").Value)
                strVKVerfahren = IIf(IsDBNull(myCommand.Parameters("@VKVerfahren").Value) = True, " ", myCommand.Parameters("@VKVerfahren").Value)
                strVKError = IIf(IsDBNull(myCommand.Parameters("@VKError").Value) = True, " ", myCommand.Parameters("@VKError").Value)
                VKPENummer = IIf(IsDBNull(myCommand.Parameters("@RetValue").Value) = True, 2, myCommand.Parameters("@RetValue").Value)

                Me.nbRabatt.Text = 0.ToString("N" & ADSPreisNetto)
                ' A missing standard price falls back to the sales price, so no discount appears.
                ' The result is rounded with Math.Round's default midpoint-to-even rule, so with
                ' ADSPreisNetto = 2 the value 12.345 becomes 12.34.
                If decPreisStd = 0 Then decPreisStd = decPreis
                decPreisStd = Math.Round(decPreisStd, ADSPreisNetto)
                decPreis = Math.Round(decPreis, ADSPreisNetto)

                ' Kurzeinschub!! Und Preisgruppe nach holen
                ' um die ComboBox zu Selektieren
                ' 2014-01-21

                Dim dvPEGruppe = New DataView(dsCrossRefArtikel.Tables("PEGruppen"))
                ' Find needs the view to be sorted on the searched column. It returns -1 when the
                ' code is not present, and then the combo box and the row ident are set to 0.
                dvPEGruppe.Sort = "PEGruppenKK"
                Dim iPE As Integer = dvPEGruppe.Find(strVKGruppe)
                If iPE <> -1 Then
                    cbPEGruppe.SelectedValue = dvPEGruppe(iPE)("PEGruppenIdent")
                    bsDetailsSng.Current("PEGruppenIdent") = dvPEGruppe(iPE)("PEGruppenIdent")
                Else
                    cbPEGruppe.SelectedValue = 0
                    bsDetailsSng.Current("PEGruppenIdent") = 0
                End If

                ' Same lookup as for the price group, this time mapping the returned procedure
                ' code to a RabattVerfahren ident.
                Dim dvPEVerfahren = New DataView(dsCrossRefArtikel.Tables("RabattVerfahren"))
                dvPEVerfahren.Sort = "RabattVerfahrenKK"
                Dim iVF As Integer = dvPEVerfahren.Find(strVKVerfahren)
                If iVF <> -1 Then
                    cbPEVerfahren.SelectedValue = dvPEVerfahren(iVF)("RabattVerfahrenIdent")
                    bsDetailsSng.Current("PEVerfahrenIdent") = dvPEVerfahren(iVF)("RabattVerfahrenIdent")
                Else
                    cbPEVerfahren.SelectedValue = 0
                    bsDetailsSng.Current("PEVerfahrenIdent") = 0
                End If

                ' Ende des Einschubs

                nbPreisSTD.Text = decPreisStd.ToString("N" & ADSPreisNetto)
                nbVerkaufsPreis.Text = decPreis.ToString("N" & ADSPreisNetto)

                ' 2013-01-15
                ' Prüfung den eventuell ermittelten Rabatte

                If CDec(Me.nbPreisSTD.Text) - CDec(Me.nbVerkaufsPreis.Text) <> 0 Then  ' 2013-01-15
                    Me.nbRabatt.Text = (CDbl(Me.nbPreisSTD.Text) - CDbl(Me.nbVerkaufsPreis.Text)).ToString("N" & ADSPreisNetto) ' 2013-01-15
                End If

                ' For booking basis 2, the displayed total uses the gross unit price. With a sales
                ' price of 10.00, 19 % VAT and a quantity of 3, the gross price is 11.90 and 35.70
                ' is shown. The row's PreisGesamt receives the sales price times quantity, 30.00,
                ' rounded to ADSPreisBrutto decimals.
                If BuchungsBasisIdent = 2 Then
                    Dim decPreisGesamtBrutto As Decimal = Math.Round(CDbl(Me.nbVerkaufsPreis.Text) * CDbl(Me.nbBuchMenge.Text), ADSPreisBrutto)

                    Dim decBruttoVK As New Decimal
                    decBruttoVK = Math.Round(CDbl(CDec(Me.nbVerkaufsPreis.Text)) * (1 + (CDbl(Me.nbMwstSatz.Text) / 100)), ADSPreisBrutto)
                    Me._02nbPreisGesamt.Text = (decBruttoVK * CDec(Me.nbBuchMenge.Text)).ToString("N" & ADSPreisBrutto)
                    Me.bsDetailsSng.Current("PreisGesamt") = Math.Round(decPreisGesamtBrutto, ADSPreisBrutto)
                Else
                    ' Otherwise the total is the net price times the signed quantity. The row
                    ' stores the displayed text parsed back and rounded to ADSPreisNetto decimals.
                    Me._02nbPreisGesamt.Text = (CDec(Me.nbVerkaufsPreis.Text) * CDec(Me.nbBuchMenge.Text)).ToString("N" & ADSPreisNetto)
                    Me.bsDetailsSng.Current("PreisGesamt") = Math.Round(CDec(Me._02nbPreisGesamt.Text), ADSPreisNetto)
                End If

                ' A discount type of 1 is switched to 2 after pricing, and any other value is left
                ' as it is.
                If cbRabattArt.SelectedValue = 1 Then
                    cbRabattArt.SelectedValue = 2
                End If
                ' A return value of 5 means no price could be found at any level. The standard
                ' price field is unlocked for manual entry, the counter is raised again and the OK
                ' button stays as it was.
                If VKPENummer = 5 Then ' Preisermittlung Stufe 5
                    cbPEGruppe.SelectedValue = 0
                    MessageBox.Show("Das System konnte weder einen besonderen" & vbCrLf _
                         & "Preis wie Sonder- oder Kundenpreis, " & vbCrLf _
                         & "noch einen Standard-Preis ermitteln!" & vbCrLf & vbCrLf _
                         & "Bitte tragen Sie einen Standardpreis ein!", _
                         "Fehlender Preis", _
                         MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.nbPreisSTD.Enabled = True
                    Me.nbPreisSTD.Focus()
                    PECountLoop += 1
                    Exit Sub
                End If

                ' The OK button is enabled only when pricing reached this point without any early
                ' exit.
                btnOK.Enabled = True

            Catch ex As Exception
                ' Err.Number and Err.Description hold the data of the caught exception, and the
                ' form name and method name are passed along for the error message.
                Dim strMeldung As String = "Preisermittlung"
                fctShowMessageError({Me.Name, "subPreisermittlung", Err.Number, Err.Description, _
                                     "Fehler bei der Preisermittlung"}, _
                                    strMeldung, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            Finally
                ' Runs on every exit inside Try, including the validation exits, so the connection
                ' is closed even when it was never opened. Close on an already closed
                ' SqlConnection does not throw.
                myConnection.Close()
            End Try

        End If
    End Sub

End Class
