' Builds a row filter from the search controls and passes it, with a readable description, to
' subFilternDoAction. When both combo boxes are on their first entry, the typed term is tested
' against every visible grid column whose value type is Int32, Decimal, DateTime or String, and
' those conditions are joined with OR. Otherwise the chosen display column is mapped through
' htSpaltennamen to a grid column, whose value type picks the branch. There the chosen option
' turns one or two typed values into a comparison, range, LIKE pattern, Soundex match or Boolean
' test. A failed check shows a message and leaves without filtering. Option Compare Text makes
' every string comparison in the file case-insensitive, including the type names and option
' captions in Select Case.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits Form

#Region "Listenfelder & Filter"

    ''' <summary>
    ''' Reads cbSpaltenname, cbOption, txbSuchbegriff and bolBlitzSuche. The filter and display text
    ''' are local and are handed on once at the very end, so any early Exit Sub applies nothing.
    ''' </summary>
    Private Sub subSuchenKomfortleiste()
        'neuer Such-Filter für mehr als nur Text
        'übernimmt von vorhanden Code und ist flexibel für alle Datenfelder
        '2015-12-19

        Try
            'Filterbereich befüllen
            Dim strFilter As String = ""
            ' strFilter receives the expression for the data and strAnzeigeFilter the text shown
            ' to the user; the Boolean branch leaves the display text empty.
            Dim strAnzeigeFilter As String = ""
            'Start bei Abfrage für blitzSuche (in allen Spalten kontrollieren)
            If cbSpaltenname.SelectedIndex = 0 And cbOption.SelectedIndex = 0 Then
                'Dieser Programmteil dient zur "Blitz-Suche"
                If txbSuchbegriff.Text.Length = 0 AndAlso Not bolBlitzSuche Then
                    ' An empty term is refused only while bolBlitzSuche is not set. With the flag
                    ' set and no term, none of the parses succeed, so only String columns add a
                    ' condition, Like '%%', which matches any non-null text.
                    MessageBox.Show("Der Suchbegriff ist leer", "Suchbegriff")
                    txbSuchbegriff.Focus()
                    Exit Sub
                End If

                ' intSpaltenCounter only records whether a condition has been written yet: at 1
                ' the condition is written bare, afterwards it is prefixed with OR. Example with
                ' term 42 and visible columns Nr (Int32) and Name (String): Nr = 42 OR Name Like
                ' '%42%'.
                Dim intSpaltenCounter As Integer = 1
                For Each dgkolSpalte As DataGridViewColumn In dgvDaten.Columns
                    'Problem mit "Fremden Spalten", da die Datatype == "" sind
                    'müssen diese Spalten besonders bearbeitet werden
                    If dgkolSpalte.ValueType Is Nothing Then
                        'Spalten ohne Inhalt
                    Else
                        ' Hidden columns are never searched, even when they hold data.
                        If dgkolSpalte.Visible Then
                            'nur die sichtbaren werden kontrolliert
                            Select Case dgkolSpalte.ValueType.ToString
                                ' A column only gets a condition when the term parses for its
                                ' type, so a plain word adds nothing for numeric or date columns;
                                ' if no column qualifies, strFilter stays empty.
                                Case "System.Int32"
                                    Dim intZahl As Integer = Nothing
                                    If Int32.TryParse(txbSuchbegriff.Text, intZahl) Then
                                        If intSpaltenCounter = 1 Then
                                            strFilter &= dgkolSpalte.Name & " = " & intZahl
                                            intSpaltenCounter += 1
                                        Else
                                            strFilter &= " OR " & dgkolSpalte.Name & " = " & intZahl
                                            intSpaltenCounter += 1
                                        End If
                                    End If

                                Case "System.Decimal"
                                    Dim dblZahl As Decimal = Nothing
                                    If Decimal.TryParse(txbSuchbegriff.Text, dblZahl) Then
                                        ' CStr formats with the current culture, so under a
                                        ' comma-decimal culture 3,5 comes out as 3,5 and the
                                        ' replace makes it 3.5, putting a decimal point into the
                                        ' expression.
                                        Dim strZahl As String = CStr(dblZahl).Replace(",", ".")

                                        If intSpaltenCounter = 1 Then
                                            strFilter &= dgkolSpalte.Name & " = " & strZahl
                                            intSpaltenCounter += 1
                                        Else
                                            strFilter &= " OR " & dgkolSpalte.Name & " = " & strZahl
                                            intSpaltenCounter += 1
                                        End If
                                    End If

                                Case "System.DateTime"
                                    Dim datDatumt As DateTime
                                    If DateTime.TryParse(txbSuchbegriff.Text, datDatumt) Then
                                        If intSpaltenCounter = 1 Then
                                            ' The date is written with its default culture string
                                            ' between # signs, inside quotes; the single-column
                                            ' date branch below uses the same form.
                                            strFilter &= dgkolSpalte.Name & " = '#" & datDatumt & "#'"
                                            intSpaltenCounter += 1
                                        Else
                                            strFilter &= " OR " & dgkolSpalte.Name & " = '#" & datDatumt & "#'"
                                            intSpaltenCounter += 1
                                        End If
                                    End If

                                Case "System.String"
                                    If intSpaltenCounter = 1 Then
                                        ' Single quotes in the term are doubled so they stay
                                        ' inside the quoted literal, e.g. O'Neil becomes
                                        ' 'O''Neil'; the surrounding % signs make this a
                                        ' contains-search.
                                        strFilter &= dgkolSpalte.Name & " Like '%" & txbSuchbegriff.Text.Replace("'", "''") & "%'"
                                        intSpaltenCounter += 1
                                    Else
                                        strFilter &= " OR " & dgkolSpalte.Name & " Like '%" & txbSuchbegriff.Text.Replace("'", "''") & "%'"
                                        intSpaltenCounter += 1
                                    End If
                            End Select
                        End If
                    End If
                Next
                strAnzeigeFilter = "Komplette Übersicht gefiltert nach: >> " & txbSuchbegriff.Text & " <<"
            Else
                'andere Überprüfungen
                If cbSpaltenname.SelectedIndex = 0 Then
                    ' Reaching this branch means at least one combo box is off its first entry;
                    ' both must then be set, so the first entry of each acts as "nothing chosen".
                    MessageBox.Show("Für die Komfortsuche bitte einen" & vbNewLine &
                                    "Spaltenname auswählen", "Spaltenname")
                    ' Opening the drop-down points the user straight at the missing choice.
                    cbSpaltenname.DroppedDown = True
                    cbSpaltenname.Focus()
                    Exit Sub
                End If

                If cbOption.SelectedIndex = 0 Then
                    MessageBox.Show("Für die Komfortsuche bitte eine" & vbNewLine &
                                    "Suchoption auswählen", "Suchoption")
                    cbOption.DroppedDown = True
                    cbOption.Focus()
                    Exit Sub
                End If

                ' % and * are refused because inside the LIKE patterns built for String columns
                ' they would work as wildcards rather than as literal characters.
                If txbSuchbegriff.Text.IndexOf("%") >= 0 Or txbSuchbegriff.Text.IndexOf("*") >= 0 Then
                    MessageBox.Show("Die Zeichen % und/oder * sind nicht zulässig",
                                    "Filter-Zeichen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbSuchbegriff.Focus()
                    Exit Sub
                End If
                ' The empty check only applies while the text box is enabled, so options used with
                ' a disabled text box pass without any term.
                If txbSuchbegriff.Enabled AndAlso txbSuchbegriff.Text.Length = 0 Then
                    MessageBox.Show("Bitte einen Suchtext eingeben", "Suchtext-Eintrag",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbSuchbegriff.Focus()
                    Exit Sub
                End If

                ' Switches tcFilter to its first page before the filter is built.
                tcFilter.SelectedIndex = 0
                'nun Filterbereich übermalen
                Dim strDBSpalte As String = Nothing
                ' The selected display item is the key. The value found must equal a grid column
                ' Name, compared case-insensitively here, for the column's type to be found below.
                strDBSpalte = htSpaltennamen(cbSpaltenname.SelectedItem)
                'Datentype erfassen
                Dim strDataType As String = Nothing
                'im vorhandenen Datagrid die Datatype feststellen
                For Each dgkolSpalte As DataGridViewColumn In dgvDaten.Columns
                    ' Columns without a value type cannot choose a branch, so they are passed
                    ' over; the loop stops at the first matching name.
                    If dgkolSpalte.ValueType Is Nothing Then
                        '"Fremde Spalten" werden übersprungen
                        Continue For
                    Else
                        If dgkolSpalte.Name.ToString = strDBSpalte Then
                            'kompletter Name für die Abfrage bestimmen
                            strDataType = dgkolSpalte.ValueType.ToString
                            Exit For
                        End If
                    End If
                Next

                ' If no grid column matched, strDataType stays Nothing, no case is taken and
                ' subFilternDoAction is called with both strings empty.
                Select Case strDataType
                    Case "System.Int32"
                        'Kontrolle und danach Abfrage bilden
                        Dim intZahl1 As Integer = Nothing
                        Dim intZahl2 As Integer = Nothing
                        Dim intZahl3 As Integer = Nothing
                        ' The two range options need two numbers, every other option needs one;
                        ' the variables an option does not use stay 0.
                        If cbOption.Text = "<= ... oder >= ..." Or cbOption.Text = ">= ... und <= ..." Then
                            Dim strTRennungBegriff As String = txbSuchbegriff.Text
                            ' The first blank's position is noted, all blanks are removed and one
                            ' blank is put back there, so a run of spaces becomes a single
                            ' separator: 10   20 gives position 2, then 1020, then 10 20. With a
                            ' leading blank the position is 0, nothing is reinserted and the split
                            ' yields one part. With three values such as 1 2 3 only the first
                            ' blank survives, giving 1 and 23.
                            Dim intBlank2 As Integer = strTRennungBegriff.IndexOf(" ")
                            strTRennungBegriff = strTRennungBegriff.Replace(" ", "")
                            If intBlank2 > 0 Then
                                strTRennungBegriff = strTRennungBegriff.Insert(intBlank2, " ")
                            End If
                            Dim tSplit() As String = strTRennungBegriff.Split(CType(" ", Char))
                            ' Exactly two parts are required; this also rejects a term with no
                            ' blank at all.
                            If tSplit.Length <> 2 Then
                                MessageBox.Show("Es müssen 2 Begriffe, getrennt durch Blank, " &
                                                "eingegeben werden!" & vbNewLine & vbNewLine &
                                                "Bitte die Daten überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Else
                                If Int32.TryParse(tSplit(0), intZahl2) Then
                                    'alles ok
                                Else
                                    MessageBox.Show("Der 1. Wert ist kein numerischer Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte die Daten überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If Int32.TryParse(tSplit(1), intZahl3) Then
                                    'alles ok
                                Else
                                    MessageBox.Show("Der 2. Wert ist kein numerischer Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte die Daten überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                ' Equal values pass; only a reversed pair such as 20 10 is
                                ' refused.
                                If intZahl3 < intZahl2 Then
                                    MessageBox.Show("Der 1. Wert muss kleiner sein als der 2. Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte die Einzelwerte neu positionieren", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        Else
                            ' Only failure needs handling here; on success intZahl1 holds the
                            ' parsed value used below.
                            If Int32.TryParse(txbSuchbegriff.Text, intZahl1) Then
                            Else
                                MessageBox.Show("Der Suchbegriff ist nicht numerisch!" & vbNewLine & vbNewLine &
                                                "Bitte den Begriff überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        ' The option caption selects the operator; any caption not listed leaves
                        ' without filtering.
                        Select Case cbOption.SelectedItem
                            Case "<"
                                strFilter &= strDBSpalte & " < " & intZahl1
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist < " & intZahl1.ToString
                            Case "="
                                strFilter &= strDBSpalte & " = " & intZahl1
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist = " & intZahl1.ToString
                            Case ">"
                                strFilter &= strDBSpalte & " > " & intZahl1
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist > " & intZahl1.ToString
                            Case "<= ... oder >= ..."
                                ' This option keeps values outside the range: with 10 20 the
                                ' filter reads Col <= 10 Or Col >= 20.
                                strFilter &= strDBSpalte & " <= " & intZahl2 & " Or " & strDBSpalte & " >= " & intZahl3
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist <= " & intZahl2 &
                                    " oder >= " & intZahl3
                            Case ">= ... und <= ..."
                                ' Both bounds are inclusive, so with 10 20 the values 10 and 20
                                ' themselves are kept.
                                strFilter &= strDBSpalte & " >= " & intZahl2 & " And " & strDBSpalte & " <= " & intZahl3
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist >= " & intZahl2 &
                                    " und <= " & intZahl3
                            Case Else
                                Exit Sub
                        End Select

                    ' Follows the Int32 flow, but each parsed value is also kept as text with a
                    ' decimal point for the expression, while the Decimal values serve the order
                    ' check.
                    Case "System.Decimal"
                        'Kontrolle und danach Abfrage bilden
                        Dim strZahl1 As String = Nothing
                        Dim strZahl2 As String = Nothing
                        Dim strZahl3 As String = Nothing
                        Dim dblZahl1 As Decimal = Nothing
                        Dim dblZahl2 As Decimal = Nothing
                        Dim dblZahl3 As Decimal = Nothing
                        If cbOption.Text = "<= ... oder >= ..." Or cbOption.Text = ">= ... und <= ..." Then
                            Dim strTRennungBegriff As String = txbSuchbegriff.Text
                            ' Same blank normalisation as in the Int32 branch, with the same
                            ' outcome for leading blanks and for more than two values.
                            Dim intBlank2 As Integer = strTRennungBegriff.IndexOf(" ")
                            strTRennungBegriff = strTRennungBegriff.Replace(" ", "")
                            If intBlank2 > 0 Then
                                strTRennungBegriff = strTRennungBegriff.Insert(intBlank2, " ")
                            End If
                            Dim tSplit() As String = strTRennungBegriff.Split(CType(" ", Char))
                            If tSplit.Length <> 2 Then
                                MessageBox.Show("Es müssen 2 Begriffe, getrennt durch Blank, " &
                                                "eingegeben werden!" & vbNewLine & vbNewLine &
                                                "Bitte den Begriff überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Else
                                If Decimal.TryParse(tSplit(0), dblZahl2) Then
                                    'alles ok
                                    strZahl2 = CStr(dblZahl2).Replace(",", ".")
                                Else
                                    MessageBox.Show("Der 1. Wert ist kein numerischer Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte den Begriff überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If Decimal.TryParse(tSplit(1), dblZahl3) Then
                                    'alles ok
                                    strZahl3 = CStr(dblZahl3).Replace(",", ".")
                                Else
                                    MessageBox.Show("Der 2. Wert ist kein numerischer Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte den Begriff überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' The order check uses the Decimal values, not their text, so 9.5
                                ' 10 passes even though "9.5" would sort after "10" as a string.
                                If dblZahl3 < dblZahl2 Then
                                    MessageBox.Show("Der 1. Wert muss kleiner sein als der 2. Wert!" & vbNewLine & vbNewLine &
                                                    "Bitte den Begriff überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        Else
                            If Decimal.TryParse(txbSuchbegriff.Text, dblZahl1) Then
                                ' Example under a comma-decimal culture: input 3,75 parses to
                                ' 3.75, CStr gives 3,75 and the replace writes 3.75 into the
                                ' filter.
                                strZahl1 = CStr(dblZahl1).Replace(",", ".")
                            Else
                                MessageBox.Show("Der Suchbegriff ist kein numerischer Wert!" & vbNewLine & vbNewLine &
                                                "Bitte den Begriff überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        Select Case cbOption.SelectedItem
                            Case "<"
                                strFilter &= strDBSpalte & " < " & strZahl1
                                ' The Decimal display text uses the words kleiner, gleich and
                                ' größer, whereas the Int32 and DateTime branches show the
                                ' operator sign.
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist kleiner " & strZahl1
                            Case "="
                                strFilter &= strDBSpalte & " = " & strZahl1
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist gleich " & strZahl1
                            Case ">"
                                strFilter &= strDBSpalte & " > " & strZahl1
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist größer " & strZahl1
                            Case "<= ... oder >= ..."
                                strFilter &= strDBSpalte & " <= " & strZahl2 & " Or " & strDBSpalte & " >= " & strZahl3
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist <= " & strZahl2 & " oder >= " & strZahl3
                            Case ">= ... und <= ..."
                                strFilter &= strDBSpalte & " >= " & strZahl2 & " And " & strDBSpalte & " <= " & strZahl3
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist >= " & strZahl2 & " und <= " & strZahl3
                            Case Else
                                Exit Sub
                        End Select

                    ' Dates follow the same one-or-two-value flow. For the range options blanks
                    ' separate the two dates, so a date followed by a time after a blank is split
                    ' into two values.
                    Case "System.DateTime"
                        'Kontrolle und danach Abfrage bilden
                        Dim datDatum1 As Date = Nothing
                        Dim datDatum2 As Date = Nothing
                        Dim datDatum3 As Date = Nothing
                        If cbOption.Text = "<= ... oder >= ..." Or cbOption.Text = ">= ... und <= ..." Then
                            Dim strTRennungBegriff As String = txbSuchbegriff.Text
                            Dim intBlank2 As Integer = strTRennungBegriff.IndexOf(" ")
                            strTRennungBegriff = strTRennungBegriff.Replace(" ", "")
                            If intBlank2 > 0 Then
                                strTRennungBegriff = strTRennungBegriff.Insert(intBlank2, " ")
                            End If
                            Dim tSplit() As String = strTRennungBegriff.Split(CType(" ", Char))
                            If tSplit.Length <> 2 Then
                                MessageBox.Show("Es müssen 2 Begriffe, getrennt durch Blank, " &
                                                "eingegeben werden!" & vbNewLine & vbNewLine &
                                                "Bitte die Daten überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Else
                                If DateTime.TryParse(tSplit(0), datDatum2) Then
                                    'alles ok
                                Else
                                    MessageBox.Show("Der 1. Wert ist kein Datum!" & vbNewLine & vbNewLine &
                                                    "Bitte die Daten überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                If DateTime.TryParse(tSplit(1), datDatum3) Then
                                    'alles ok
                                Else
                                    MessageBox.Show("Der 2. Wert ist kein Datum!" & vbNewLine & vbNewLine &
                                                    "Bitte die Daten überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' Equal dates pass; only a second date earlier than the first is
                                ' refused.
                                If datDatum3 < datDatum2 Then
                                    MessageBox.Show("Das 1. Datum muss kleiner sein als das 2. Datum!" & vbNewLine & vbNewLine &
                                                    "Bitte die Daten überarbeiten", "Falsches Format",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        Else
                            If DateTime.TryParse(txbSuchbegriff.Text, datDatum1) Then
                            Else
                                MessageBox.Show("Der Suchbegriff ist kein Datum!" & vbNewLine & vbNewLine &
                                                "Bitte den Begriff überarbeiten", "Falsches Format",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        Select Case cbOption.SelectedItem
                            Case "<"
                                ' The filter uses the date's default culture string, while the
                                ' display text uses dd.MM.yyyy, so any time part shows only in the
                                ' filter.
                                strFilter &= strDBSpalte & " < '#" & datDatum1 & "#'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist < " & datDatum1.ToString("dd.MM.yyyy")
                            Case "="
                                strFilter &= strDBSpalte & " = '#" & datDatum1 & "#'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist = " & datDatum1.ToString("dd.MM.yyyy")
                            Case ">"
                                strFilter &= strDBSpalte & " > '#" & datDatum1 & "#'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist > " & datDatum1.ToString("dd.MM.yyyy")
                            Case "<= ... oder >= ..."
                                strFilter &= strDBSpalte & " <= '#" & datDatum2 & "#' Or " & strDBSpalte & " >= '#" & datDatum3 & "#'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist <= " & datDatum2.ToString("dd.MM.yyyy") & " oder >= " & datDatum3.ToString("dd.MM.yyyy")
                            Case ">= ... und <= ..."
                                strFilter &= strDBSpalte & " >= '#" & datDatum2 & "#' And " & strDBSpalte & " <= '#" & datDatum3 & "#'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist >= " & datDatum2.ToString("dd.MM.yyyy") & " und <= " & datDatum3.ToString("dd.MM.yyyy")
                            Case Else
                                Exit Sub
                        End Select

                    Case "System.String"
                        'Eingabe == leer => Suche nach leeren und/oder nicht belegten Feldern
                        'Eingabe erfolgt über Button

                        Select Case cbOption.SelectedItem
                            Case "ist identisch mit"
                                ' A single blank as the term passes the empty check above and
                                ' selects the empty-field search, matching fields that hold a
                                ' blank or no value at all (IS NULL).
                                If txbSuchbegriff.Text = " " Then
                                    'Suchbegriff = leer/blank/Nichts bedeutet und ggf. Nothing und/oder Null
                                    strFilter = strDBSpalte & " = '" & txbSuchbegriff.Text & "' OR " & strDBSpalte & " IS NULL"
                                    strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist identisch mit dem Suchbegriff: " & "Leer"
                                Else
                                    ' Exact match with quotes doubled as in the quick search;
                                    ' strFilter is assigned rather than appended, which is the
                                    ' same here because it is still empty.
                                    strFilter = strDBSpalte & " = '" & txbSuchbegriff.Text.Replace("'", "''") & "'"
                                    strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist identisch mit dem Suchbegriff: " & txbSuchbegriff.Text
                                End If

                            Case "enthält"
                                strFilter = strDBSpalte & " LIKE '%" & txbSuchbegriff.Text.Replace("'", "''") & "%'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " enthält den Suchbegriff: " & "... " & txbSuchbegriff.Text & " ..."

                            Case "beginnt mit"
                                ' beginnt mit puts % only at the end and endet mit only at the
                                ' start; % and * were refused earlier, so the term itself adds no
                                ' wildcards.
                                strFilter = strDBSpalte & " LIKE '" & txbSuchbegriff.Text.Replace("'", "''") & "%'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " beginnt mit dem Suchbegriff: " & txbSuchbegriff.Text & " ..."
                            Case "endet mit"
                                strFilter = strDBSpalte & " LIKE '%" & txbSuchbegriff.Text.Replace("'", "''") & "'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " endet mit dem Suchbegriff: " & "... " & txbSuchbegriff.Text
                            ' The chosen column is not used in the filter. It compares the
                            ' SoundexID column with the code fctSoundexServer returns for the
                            ' term, and the chosen column appears only in the display text.
                            Case "ist ähnlich"
                                '2013-08-07 Soundex Servervariante
                                strFilter = "SoundexID = '" & fctSoundexServer(txbSuchbegriff.Text) & "'"
                                strAnzeigeFilter = cbSpaltenname.SelectedItem & " ist ähnlich dem Suchbegriff: " & txbSuchbegriff.Text
                            Case Else
                                ' An unlisted option calls subFilterAnzeige with an empty text and
                                ' leaves without filtering.
                                MessageBox.Show("Option wurde nicht ausgewählt", "Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                cbOption.Focus()
                                subFilterAnzeige("")
                                Exit Sub
                        End Select

                    ' Boolean tests need no term, and strAnzeigeFilter stays empty for both of
                    ' them.
                    Case "System.Boolean"

                        Select Case cbOption.SelectedItem
                            Case "hat ein Häkchen"
                                strFilter = strDBSpalte & " = True"

                            Case "hat kein Häkchen"
                                strFilter = strDBSpalte & " = False"

                            Case Else
                                MessageBox.Show("Option wurde nicht ausgewählt", "Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                cbOption.Focus()
                                subFilterAnzeige("")
                                ' The text box is enabled again before leaving, so a term can be
                                ' typed for another choice.
                                txbSuchbegriff.Enabled = True
                                Exit Sub
                        End Select
                End Select
            End If

            'Alle Parameter vorhanden => Filtern anstossen
            subFilternDoAction(False, strFilter, strAnzeigeFilter)

        Catch ex As Exception
            ' Any exception in the block lands here with the same general message, including one
            ' raised inside subFilternDoAction; nothing else is done.
            MessageBox.Show("Der Suchbegriff ist fehlerhaft!" & vbNewLine & "Bitte die Vorgabe kontrollieren", "Fehler", MessageBoxButtons.OK)

        End Try
    End Sub
#End Region

End Class
