' Builds a row-filter expression from a search text by walking the grid's columns and joining one
' comparison per visible column with OR. A column's type comes from its ValueType or, failing
' that, from the matching property of the bound list. Int32, Decimal and DateTime columns get an
' equality test only when the search text parses as that type, while String columns always get a
' Like test with the masked text. Columns of any other type add nothing, and on an exception a
' message box is shown and a single space is returned.
Option Compare Text

Module modSuchenFiltern
    'Suchtext in Filtertest verwandeln
    Public Function fctCreateFilterText(ByVal DGV As DataGridView, ByVal SuchText As String) As String
        Try
            ' The filter starts as one space, so the first term has a leading space and the result
            ' is " " when no column contributes.
            Dim Filtertext As String = " "
            'Suchtext
            Dim zaehler As Integer = 1
            'Hochkommas, Klammern und Platzhalter im Suchtext maskieren
            Dim SuchTextFilter As String = frmAlternativAdressenSMMulti.fctLikeText(SuchText)
            ' When the data source is not an ITypedList this is Nothing, so a column without a
            ' ValueType gets no type and is skipped.
            Dim quelle = TryCast(DGV.DataSource, System.ComponentModel.ITypedList)
            For Each spalten As DataGridViewColumn In DGV.Columns
                ' Mono gives data-bound columns no ValueType; the type of the bound field stands in.
                Dim typ As Type = If(spalten.ValueType, quelle?.GetItemProperties(Nothing).Find(spalten.DataPropertyName, True)?.PropertyType)

                'Versteckte Spalten nicht berücksichtigen
                If typ Is Nothing Then
                ElseIf spalten.Visible = False Then
                Else
                    ' The match is on the full type name, so types such as Int64, Double, Boolean
                    ' or Nullable(Of Int32) fall to Case Else and add no term.
                    Select Case typ.ToString
                        Case "System.Int32"
                            Dim szahl As Integer = 0
                            ' TryParse uses the current culture, and non-numeric text simply adds
                            ' nothing here. With an Int32 column Nr and a String column Name,
                            ' searching "42" traces to " Nr = 42 OR Name Like '%42%'".
                            If Integer.TryParse(SuchText, szahl) Then
                                ' zaehler stays 1 until the first term is written, so only later
                                ' terms get the " OR " prefix.
                                If zaehler = 1 Then
                                    Filtertext = Filtertext & spalten.DataPropertyName & " = " & szahl
                                    zaehler += 1
                                Else
                                    Filtertext = Filtertext & " OR " & spalten.DataPropertyName & " = " & szahl
                                    zaehler += 1
                                End If
                            End If
                        Case "System.Decimal"
                            Dim szahl As Decimal = 0
                            If Decimal.TryParse(SuchText, szahl) Then
                                ' CStr renders in the current culture, so under a comma-decimal
                                ' culture 12,5 becomes "12,5", and the Replace turns it into
                                ' "12.5" for the expression parser.
                                Dim tmptext As String = CStr(szahl).Replace(",", ".")

                                If zaehler = 1 Then
                                    Filtertext = Filtertext & spalten.DataPropertyName & " = " & tmptext
                                    zaehler += 1
                                Else
                                    Filtertext = Filtertext & " OR " & spalten.DataPropertyName & " = " & tmptext
                                    zaehler += 1
                                End If
                            End If

                        Case "System.DateTime"
                            Dim sdatum As DateTime
                            If DateTime.TryParse(SuchText, sdatum) Then
                                If zaehler = 1 Then
                                    ' The date goes through the default string conversion of the
                                    ' current culture and is wrapped as '#...#' inside quotes.
                                    Filtertext = Filtertext & spalten.DataPropertyName & " = '#" & sdatum & "#'"
                                    zaehler += 1
                                Else
                                    Filtertext = Filtertext & " OR " & spalten.DataPropertyName & " = '#" & sdatum & "#'"
                                    zaehler += 1
                                End If
                            End If


                        Case "System.String"
                            If zaehler = 1 Then
                                ' String columns are added for any search text, even a number or
                                ' date, and match it anywhere in the value.
                                Filtertext = Filtertext & spalten.DataPropertyName & " Like '%" & SuchTextFilter & "%'"
                                zaehler += 1
                            Else
                                Filtertext = Filtertext & " OR " & spalten.DataPropertyName & " Like '%" & SuchTextFilter & "%'"
                                zaehler += 1
                            End If

                        Case Else
                            'NOP
                    End Select

                End If

            Next

            Return Filtertext

        Catch ex As Exception
            Dim PROC_Name As String = "fctCreateSuchenFiltern"
            Dim msg As String = "Funktion    : " & PROC_Name & ControlChars.NewLine &
                    "Fehlernummer: " & Err.Number & ControlChars.NewLine &
                    "Fehlertext  : " & Err.Description
            MessageBox.Show(msg, "Filtertext", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning " " makes a failure look the same as a search with no matching column.
            Return " "
        End Try
    End Function

End Module
