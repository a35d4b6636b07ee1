' Recomputes a booking's line prices, net and displayed totals, VAT per rate, overall discount and
' cash-discount text, and writes the results to the current record of bsBuchungenSng and to the
' form's boxes. Each line's displayed prices are rebuilt from its *Copy columns, so running the
' routine again does not apply VAT or rounding twice. Some boxes are written and then parsed back
' later in the routine, so the step order matters. The VAT boxes are filled before the non-invoice
' percentage discount reads them, and the grand-total box is filled before the final VAT recompute
' parses it. Option Compare Text makes string comparisons such as the "Error" check
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports ElroNix.modFunktionen
Imports ElroNix.modDialoge
Imports ElroNix.modGlobalVariables
Imports ElroNix.modLanguage

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole calculation from the current rows of dsBuchDetailsMulti and the current
    ''' header record. Any exception is caught at the end and shown to the user rather than passed
    ''' to the caller.
    ''' </summary>
    Public Sub subComputePositionen()

        Try
            Dim sngSumPreisNetto As Decimal = 0
            Dim sngSkontoGew As Decimal = 0
            Dim sngGesamtSumme As Decimal = 0
            Dim decUmsatzSteuer As Decimal = 0
            Dim decUmsatzSteuerAnteil As Decimal
            Dim sngSumPreisBrutto As Decimal = 0
            Dim shortAnzPosOhneSkonto As Short = 0
            Dim shortAnzAufSkonto As Short = 0
            Dim sngSkontoPreisNettoSum As Decimal = 0
            Dim strSkontoText As String
            Dim decSumUSte_ES As Decimal
            Dim decSumUSte_NS As Decimal
            Dim decPreisBruttoWerte As Decimal
            Dim decSumUSte_NS_Brutto As Decimal

            'Positionen durchgehen und summieren
            '------------------------------------

            Select Case bsBuchungenSng.Current.Item("BuchungsBasisIdent")
                ' Basis 2 shows prices with VAT included; every other basis shows them net.
                Case 2 'Rechnung | Abschlagsrechnung | Angebot | Auftragsbestätigung | Schlussrechnung
                    _lblUmsatz.Text = "Umsatz (Brutto)"
                Case Else 'Bestellungen | Lagerbuchungen
                    _lblUmsatz.Text = "Umsatz (Netto)"
            End Select

            ' Every row is visited, alternative products included, so their displayed prices are
            ' also refreshed even though they are left out of the sums below.
            For Each roPos As DataRow In dsBuchDetailsMulti.Tables("BuchDetails").Rows

                Select Case bsBuchungenSng.Current.Item("BuchungsBasisIdent")
                    Case 2 'Rechnung | Abschlagsrechnung | Angebot | Auftragsbestätigung | Schlussrechnung

                        ' The gross prices are rounded to the ADSPreisBrutto decimal places.
                        ' PreisGesamt is rebuilt from the already rounded unit price times
                        ' quantity, not from PreisGesamtCopy, so it can differ from the gross of
                        ' the net line total by rounding.
                        roPos("PreisSTD") = Math.Round(fctBrutto(roPos("PreisSTDCopy"), roPos("UmsatzsteuerSatz")), bsBuchungenSng.Current.Item("ADSPreisBrutto"))
                        roPos("Preis") = Math.Round(fctBrutto(roPos("PreisCopy"), roPos("UmsatzsteuerSatz")), bsBuchungenSng.Current.Item("ADSPreisBrutto"))
                        roPos("PreisGesamt") = Math.Round(roPos("Preis") * roPos("Menge"), bsBuchungenSng.Current.Item("ADSPreisBrutto"))

                    Case Else 'Bestellungen | Lagerbuchungen
                        ' For non-gross bases, the displayed columns are plain copies of the
                        ' stored net values.
                        roPos("PreisSTD") = roPos("PreisSTDCopy")
                        roPos("Preis") = roPos("PreisCopy")
                        roPos("PreisGesamt") = roPos("PreisGesamtCopy")

                End Select

                ' Runs for every row except alternative products. It sums the values per rate
                ' for the discount split further down. A rate matching neither UStSatzES nor
                ' UStSatzNS adds nothing here.
                If Not (roPos("AlternativProdukt") = True) AndAlso bsBuchungenSng.Current.Item("UStSatzES") = roPos("UmsatzsteuerSatz") Then
                    decPreisBruttoWerte = Math.Round(fctBrutto(roPos("PreisCopy"), roPos("UmsatzsteuerSatz")), 2)
                    decSumUSte_ES += CDec(Math.Round(decPreisBruttoWerte * roPos("Menge"), 2))
                Else
                    If Not (roPos("AlternativProdukt") = True) AndAlso bsBuchungenSng.Current.Item("UStSatzNS") = roPos("UmsatzsteuerSatz") Then
                        decPreisBruttoWerte = Math.Round(fctBrutto(roPos("PreisCopy"), roPos("UmsatzsteuerSatz")), 2)
                        decSumUSte_NS_Brutto += CDec(Math.Round(decPreisBruttoWerte * roPos("Menge"), 2))
                    End If
                End If

                ' The empty Then branch makes alternative products add nothing to any total, tax
                ' or cash-discount count.
                If roPos("AlternativProdukt") = True Then
                Else
                    ' The net sum always comes from the *Copy column. The second sum takes the
                    ' displayed value, which is gross for basis 2 and net otherwise, even though
                    ' the variable name suggests gross.
                    sngSumPreisNetto += roPos("PreisGesamtCopy") 'Preis_Gesamt
                    sngSumPreisBrutto += roPos("PreisGesamt")
                    ' VAT is taken per line from the net line total and rounded to cents before
                    ' summing. For example, 33.33 at 19 gives 6.3327, which rounds to 6.33.
                    decUmsatzSteuerAnteil = Math.Round(roPos("PreisGesamtCopy") * roPos("UmsatzsteuerSatz") / 100, 2)

                    ' Any rate that differs from UStSatzES, 0 included, is added to the NS tax
                    ' total.
                    If roPos("UmsatzsteuerSatz") = bsBuchungenSng.Current.Item("UStSatzES") Then
                        decUmsatzSteuer += decUmsatzSteuerAnteil
                    Else
                        decSumUSte_NS += decUmsatzSteuerAnteil
                    End If

                    ' Each counted line falls into exactly one of the two counters, so their sum
                    ' is the number of non-alternative lines passed to fctSkontoText.
                    If roPos("Skonto") = True Then

                        shortAnzAufSkonto += 1

                        ' When SkontobasisIdent is 2, the cash-discount base is the gross line
                        ' total rounded to ADSPreisBrutto places; otherwise it is the net line
                        ' total.
                        If bsBuchungenSng.Current.Item("SkontobasisIdent") = 2 Then
                            sngSkontoGew += Math.Round(fctBrutto(roPos("PreisGesamtCopy"), roPos("UmsatzsteuerSatz")), bsBuchungenSng.Current.Item("ADSPreisBrutto"))
                        Else
                            sngSkontoGew += roPos("PreisGesamtCopy")
                        End If

                    Else
                        shortAnzPosOhneSkonto += 1

                    End If

                End If
            Next

            ' Umsatz always stores the net sum, whatever the basis.
            bsBuchungenSng.Current.Item("Umsatz") = sngSumPreisNetto

            ' The format string is built from the decimal count, for example 2 gives "N2".
            If bsBuchungenSng.Current.Item("BuchungsBasisIdent") = 1 Then
                _03nbUmsatz.Text = sngSumPreisBrutto.ToString("N" & bsBuchungenSng.Current.Item("ADSSumPreisNetto"))
            Else
                _03nbUmsatz.Text = sngSumPreisBrutto.ToString("N" & bsBuchungenSng.Current.Item("ADSSumPreisBrutto"))
            End If

            ' Exemption zeroes both tax totals before they are stored, so the record and the boxes
            ' then show no VAT.
            If chbUmsatzsteuerBefreit.Checked = True Then
                decUmsatzSteuer = 0
                decSumUSte_NS = 0
            End If

            bsBuchungenSng.Current.Item("UmsatzsteuerES") = decUmsatzSteuer
            bsBuchungenSng.Current.Item("UmsatzsteuerNS") = decSumUSte_NS
            _03nbUmsatzsteuerES.Text = CDec(bsBuchungenSng.Current.Item("UmsatzsteuerES")).ToString("N2")
            _03nbUmsatzsteuerNS.Text = CDec(bsBuchungenSng.Current.Item("UmsatzsteuerNS")).ToString("N2")

            Dim sngSumRabatte As Decimal = 0


            ' A RabattArt of 2 takes the box value as a fixed amount. Any other value treats it as
            ' a percentage.
            If bsBuchungenSng.Current.Item("BuchungsBasisIdent") = 2 Then 'Ausgangsrechnung
                If cbRabattArt.SelectedValue = 2 Then
                    sngSumRabatte = _03nbSummenRabatt.Text
                Else
                    ' For basis 2 the sum is already gross, so the percentage applies to it
                    ' directly.
                    sngSumRabatte = Math.Round(sngSumPreisBrutto * CDec(_03nbSummenRabatt.Text) / 100, 2)
                End If
            Else
                If cbRabattArt.SelectedValue = 2 Then
                    sngSumRabatte = _03nbSummenRabatt.Text
                Else
                    ' For other bases the percentage applies to net plus the VAT boxes just
                    ' filled. For example, 100 net plus 19 VAT at 10 gives 11.90.
                    sngSumRabatte = Math.Round((sngSumPreisBrutto + CDec(_03nbUmsatzsteuerES.Text) + CDec(_03nbUmsatzsteuerNS.Text)) * CDec(_03nbSummenRabatt.Text) / 100, 2)
                End If

            End If

            ' Only basis 1 adds the tax totals here. For other bases the displayed sum is used as
            ' it stands, minus the discount.
            If bsBuchungenSng.Current.Item("BuchungsBasisIdent") = 1 Then
                bsBuchungenSng.Current.Item("GesamtUmsatz") = Math.Round(sngSumPreisBrutto + decUmsatzSteuer + decSumUSte_NS - sngSumRabatte, 2)
                _04nbGesamtUmsatz.Text = (sngSumPreisBrutto + decUmsatzSteuer + decSumUSte_NS - sngSumRabatte).ToString("N2")
            Else
                bsBuchungenSng.Current.Item("GesamtUmsatz") = Math.Round(sngSumPreisBrutto - sngSumRabatte, 2)
                _04nbGesamtUmsatz.Text = (sngSumPreisBrutto - sngSumRabatte).ToString("N2")
            End If

            ' Cash-discount text is built only for these three booking types. For every other type
            ' the label keeps its previous text.
            If byteBuchungsArt = eSysBuchart.Rechnung Or byteBuchungsArt = eSysBuchart.Angebot Or byteBuchungsArt = eSysBuchart.Auftragsbestaetigung Then 'Skontoverarbeitung

                If bsBuchungenSng.Current.Item("SkontoIdent") > 0 Then

                    ' A zero grand total skips the call to fctSkontoText, and the label is not
                    ' updated.
                    If bsBuchungenSng.Current.Item("GesamtUmsatz") <> 0 Then
                        ' The arguments passed are the discount ident, its basis, the grand total,
                        ' the eligible amount, the eligible line count, the total line count, the
                        ' booking date and 15.
                        strSkontoText = fctSkontoText(bsBuchungenSng.Current.Item("SkontoIdent"), bsBuchungenSng.Current.Item("SkontobasisIdent"),
                                                      bsBuchungenSng.Current.Item("GesamtUmsatz"), sngSkontoGew, shortAnzAufSkonto, (shortAnzAufSkonto + shortAnzPosOhneSkonto), bsBuchungenSng.Current.Item("BuchungsDatum"), 15)

                        ' fctSkontoText signals failure through the returned text instead of
                        ' throwing.
                        If strSkontoText = "Error" Then

                            MessageBox.Show("Es ist ein Fehler bei der Vergabe des Skontos aufgetreten" & vbCrLf &
                                            "Evtl. ist die AbrundungsGrenze größer als die Gesamtsumme" & vbCrLf &
                                            "Bitte kontrollieren Sie unter " & vbCrLf &
                                            "   --> Referenztabellen --> Skontos" & vbCrLf &
                                            "ob eine Abrundungs-Grenze eingetragen ist!" & vbCrLf & vbCrLf &
                                            "Skonto wird komplett zurückgesetzt!",
                                            "Fehler in Skonto-Daten?",
                                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                            ' The combo box, the record field and the label are all reset
                            ' together, so no partial cash discount remains.
                            cbSkonto.SelectedValue = CByte(0)
                            bsBuchungenSng.Current.Item("SkontoIdent") = 0
                            _lblSkontoText.Text = "Kein Skonto eingetragen!"
                        Else
                            _lblSkontoText.Text = strSkontoText
                        End If

                    End If
                Else

                    _lblSkontoText.Text = "Kein Skonto eingetragen!"

                End If
            End If

            ' With an overall discount and no VAT exemption, the VAT boxes are recomputed from the discounted grand
            ' total as total × rate / (100 + rate), e.g. 119 at 19 gives 19.00. Only the text
            ' boxes change; UmsatzsteuerES/NS keep the undiscounted values.
            If chbUmsatzsteuerBefreit.Checked = True Then
            ElseIf bsBuchungenSng.Current.Item("UStSatzES") <> 0 And bsBuchungenSng.Current.Item("UStSatzNS") <> 0 Then
                If CDec(_03nbSummenRabatt.Text) <> 0 Then
                    Dim decESSatzAnteil As Decimal = 0
                    Dim decNSSatzAnteil As Decimal = 0

                    ' A Decimal used as a condition is True when it is non-zero, which guards the
                    ' division. For example, ES gross 119 and NS gross 107 give shares of 119/226
                    ' and 107/226.
                    If (decSumUSte_ES + decSumUSte_NS_Brutto) Then decESSatzAnteil = decSumUSte_ES / (decSumUSte_ES + decSumUSte_NS_Brutto)
                    If (decSumUSte_ES + decSumUSte_NS_Brutto) Then decNSSatzAnteil = decSumUSte_NS_Brutto / (decSumUSte_ES + decSumUSte_NS_Brutto)

                    ' Each rate's VAT is taken from its gross share of the discounted total. If
                    ' the discount is 0, the boxes keep the undiscounted values set earlier.
                    _03nbUmsatzsteuerES.Text = Math.Round(CDec(_04nbGesamtUmsatz.Text) * (bsBuchungenSng.Current.Item("UStSatzES") / (100 + bsBuchungenSng.Current.Item("UStSatzES"))) * decESSatzAnteil, 2)
                    _03nbUmsatzsteuerNS.Text = Math.Round(CDec(_04nbGesamtUmsatz.Text) * (bsBuchungenSng.Current.Item("UStSatzNS") / (100 + bsBuchungenSng.Current.Item("UStSatzNS"))) * decNSSatzAnteil, 2)
                    Exit Sub
                End If

            ElseIf bsBuchungenSng.Current.Item("UStSatzES") <> 0 And bsBuchungenSng.Current.Item("UStSatzNS") = 0 Then

                ' With only the ES rate set, the whole discounted total is treated as carrying
                ' that rate.
                If CDec(_03nbSummenRabatt.Text) <> 0 Then

                    _03nbUmsatzsteuerES.Text = Math.Round(CDec(_04nbGesamtUmsatz.Text) *
                                                                  (bsBuchungenSng.Current.Item("UStSatzES") /
                                                                  (100 + bsBuchungenSng.Current.Item("UStSatzES"))), 2)
                    Exit Sub
                End If

            ElseIf bsBuchungenSng.Current.Item("UStSatzES") = 0 And bsBuchungenSng.Current.Item("UStSatzNS") <> 0 Then

                ' With only the NS rate set, the whole discounted total is treated as carrying
                ' that rate. If both rates are 0, neither box is recomputed.
                If CDec(_03nbSummenRabatt.Text) <> 0 Then

                    _03nbUmsatzsteuerNS.Text = Math.Round(CDec(_04nbGesamtUmsatz.Text) *
                                                                  (bsBuchungenSng.Current.Item("UStSatzNS") /
                                                                  (100 + bsBuchungenSng.Current.Item("UStSatzNS"))), 2)
                End If
            End If

        Catch ex As Exception
            ' The raw exception text is shown first. After that the standard error dialog receives
            ' the form name, the method name and the Err number and description.
            MessageBox.Show("EX: " & ex.ToString)
            fctShowMessageError({Me.Name, "subComputePositionen", Err.Number, Err.Description,
                                 "Probleme bei der Berechnung der Positionen"},
                                 "Berechnung Positionen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
