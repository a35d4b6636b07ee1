Option Compare Text

Imports System.Security.Cryptography
Imports System.Text
Imports ElroNix.modDB
Imports ElroNix.modDialoge



Module modFunktionen

    '- PUBLIC HASHTABLES
    Public hashAnreden As New Hashtable()
    ''' <summary>
    ''' Together with hashAnreden above, these four public hashtables are filled only by
    ''' subInitHashes and map identifiers (or, for hashLaenderKurzbez, short country codes) to
    ''' display texts; they stay empty until that call.
    ''' </summary>
    Public hashTitel As New Hashtable()
    Public hashLaender As New Hashtable()
    Public hashLaenderKurzbez As New Hashtable()

    ''' <summary>
    ''' Dry-runs a number format without data: walks strFormat token by token, turning each "!n"
    ''' into "#" and each date token into today's value, and returns a four-element string array as
    ''' Object: 0 error text or empty, 1 the expanded preview, 2 the smallest counter value padded
    ''' to the digit count, 3 the largest counter value. For "RE-!n!n!n" the result is "", "RE-###",
    ''' "001" and "999". Elements 1 to 3 stay empty whenever element 0 holds a message.
    ''' </summary>
    Public Function fctCheckNummernFormat(ByVal strFormat As String) As Object

        '+ Purpose   : Überprüft die Formatierung
        '+ INPUT     : strFormat -> Formatangaben

        Dim i As Integer
        Dim Format As String
        ' Width of the token just read; the loop advances i by this amount, so every branch must
        ' leave it at the number of format characters it consumed (1 for a literal, 2 for "!n", 3
        ' for a date token).
        Dim FormatPos As Integer = 1
        Dim strTempFormat As String = ""
        ' Total width of the expanded result, summed per token (3 for month names, 4 for ":JL", 5
        ' for ":KL", 2 for the other date parts, 1 otherwise); more than 30 is reported as an
        ' error after the loop.
        Dim Zaehlen As Integer = 0
        ' Counts only the "!n" tokens, i.e. the number of counter digits; it sizes the minimum and
        ' maximum values written to elements 2 and 3.
        Dim ZaehlenNur As Integer = 0
        ' Indices 0 to 3 hold error text, preview, minimum and maximum counter; all start as empty
        ' strings so the Finally block can test element 0 by its length.
        Dim strRueckgabe(3) As String

        strRueckgabe(0) = ""
        strRueckgabe(1) = ""
        strRueckgabe(2) = ""
        strRueckgabe(3) = ""

        Format = ""

        ' Read once, so all date tokens in one call describe the same instant even if the clock
        ' passes midnight during the walk.
        Dim currentdate As Date = DateTime.Now


        Try
            ' i is a local Integer without an explicit initializer, so VB starts it at 0 and
            ' parsing begins at the first character.
            While i < strFormat.Length

                ' Only one character is inspected to classify the token; how many characters the
                ' token really spans is decided inside each branch.
                Format = strFormat.Substring(i, 1)

                Select Case Format
                    ' A "!" starts a two-character "!n" token unless it is the very last
                    ' character, in which case only one character is taken so that Substring(i, 2)
                    ' cannot run past the end. Any "!" not followed by n is copied as a literal
                    ' and the walk advances by one.
                    Case "!" 'Numerischer Wert

                        '+ Überprüfen, ob '!!' am Ende der Formatangabe stehen.
                        '+ Bedeutet, dass es das letzte Zeichen ist und somit ein ! als literalzeichen steht und nicht der Beginn der Formatzeichen '!n'
                        If strFormat.Substring(strFormat.Length - 1, 1) = "!" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        Else
                            FormatPos = 2
                        End If

                        ' Under Option Compare Text both listed spellings, in any letter case,
                        ' reach this branch; any other pair such as "!x" falls to Case Else.
                        Select Case strFormat.Substring(i, FormatPos)
                            Case "!N", "!n"
                                ' The "#" only marks a digit slot in the preview;
                                ' fctGenerateNumberWithFormat puts real counter digits at the same
                                ' positions.
                                strTempFormat += "#"

                                Zaehlen += 1
                                ZaehlenNur += 1

                            Case Else
                                FormatPos = 1
                                Zaehlen += 1
                                strTempFormat += strFormat.Substring(i, FormatPos)
                        End Select


                    ' Date tokens are three characters, ":" plus two letters. If the ":" is last,
                    ' one character is taken; if it is second to last, two, so Substring(i,
                    ' FormatPos) never overruns. A two-character remainder can never match a
                    ' three-letter case and is therefore handled by Case Else as a literal.
                    Case ":" 'Datum, Monatsformat, letzte Zahl des Jahres (N!)

                        '+ Überprüfen auf drei gleiche ':::' hintereinander
                        If strFormat.Substring(strFormat.Length - 1, 1) = ":" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        ElseIf strFormat.Substring(strFormat.Length - 2, 1) = ":" And i = strFormat.Length - 2 Then
                            FormatPos = 2
                        Else
                            FormatPos = 3
                        End If

                        ' Each case appends today's value using the current culture: ":MG"
                        ' upper-case month abbreviation, ":MK" the abbreviation as the culture
                        ' writes it, ":MN" two-digit month, ":JK" two-digit year, ":TN" two-digit
                        ' day, ":JL" four-digit year, ":KL" five underscores as a fixed filler.
                        Select Case strFormat.Substring(i, FormatPos)
                            Case ":MG"
                                strTempFormat += UCase(currentdate.ToString("MMM"))
                                Zaehlen += 3

                            Case ":MK"
                                strTempFormat += currentdate.ToString("MMM")
                                Zaehlen += 3

                            Case ":MN"
                                strTempFormat += currentdate.ToString("MM")
                                Zaehlen += 2

                            Case ":JK"
                                strTempFormat += currentdate.ToString("yy")
                                Zaehlen += 2

                            Case ":TN"
                                strTempFormat += currentdate.ToString("dd")
                                Zaehlen += 2

                            Case ":JL"
                                strTempFormat += currentdate.ToString("yyyy")
                                Zaehlen += 4

                            Case ":KL"
                                strTempFormat += "_____"
                                Zaehlen += 5
                            ' A ":" with an unknown suffix is kept as a literal ":" and only one
                            ' character is consumed, so the following letters are parsed again as
                            ' literals; ":AB" therefore yields ":AB" and counts three positions.
                            Case Else
                                FormatPos = 1
                                Zaehlen += 1
                                strTempFormat += strFormat.Substring(i, FormatPos)
                        End Select


                    Case Else 'Literalzeichen
                        FormatPos = 1
                        Zaehlen += 1
                        strTempFormat += strFormat.Substring(i, 1)

                End Select

                ' Advances past the whole token; since every fallback branch resets FormatPos to
                ' 1, the loop always makes progress and ends when i reaches the format length.
                i += FormatPos
            End While

            ' Example: "RE-:JL-!n!n!n!n" expands to 3 + 4 + 1 + 4 = 12 positions and passes; a
            ' format needing 31 or more positions only sets the message, and the Finally block
            ' then leaves element 1 empty.
            If Zaehlen > 30 Then
                strRueckgabe(0) = "Formatumsetzung größer als 30 Stellen!"
            End If

        Catch exAutoNumOutOfRange As ArgumentOutOfRangeException

            ' Reached when a Substring call runs past the end of strFormat; the reported position
            ' is 1-based (i + 1) and points at the token where parsing stopped.
            strRueckgabe(0) = "Formatfehler, beginnend an Position: " & (i + 1).ToString

        Catch ex As Exception

            ' Any other failure, for example strFormat being Nothing, ends up here with the
            ' generic message.
            strRueckgabe(0) = "Allgemeiner Fehler. Bitte Format kontrollieren!"

        Finally
            ' Runs after the Try and both Catch blocks, so the result fields are filled only when
            ' no message was set; callers have to test element 0 before using elements 1 to 3.
            If strRueckgabe(0).Length < 1 Then
                strRueckgabe(1) = strTempFormat
                strRueckgabe(2) = 1.ToString("D" & ZaehlenNur)
                ' 10 ^ n is a Double; 10 ^ 3 - 1 = 999 is converted implicitly to the string
                ' "999". With no "!n" tokens this element becomes "0" and element 2 becomes "1".
                strRueckgabe(3) = 10 ^ ZaehlenNur - 1
            End If

        End Try
        Return strRueckgabe

    End Function

    ''' <summary>
    ''' Checks an existing number against the format by walking both strings in step: i moves
    ''' through strFormat and ZahlPos through strLastNumber, each token consuming its own width on
    ''' both sides. Returns a two-element string array: 0 the first mismatch message or empty, 1 the
    ''' digits found at the "!n" positions, concatenated. Example: format "RE-!n!n!n" with "RE-042"
    ''' gives "" and "042", and the callers pass that "042" on to fctGenerateNumberWithFormat as the
    ''' counter to increment.
    ''' </summary>
    Public Function fctCheckLastNumberWithFormat(ByVal strFormat As String, ByVal strLastNumber As String) As Object

        '+ Purpose   : Überprüfung, ob die letzte Nummer aus der Datenbank mit dem Format kompatibel ist

        Dim i As Integer = 0
        Dim FormatPos As Integer = 1
        ' Current read position in strLastNumber; it drifts away from i as soon as a token's width
        ' in the format (2 or 3 characters) differs from its width in the number (1 to 5
        ' characters).
        Dim ZahlPos As Integer = 0
        ' Number of characters of strLastNumber the current token covers; every branch sets it
        ' before ZahlPos is advanced at the end of the loop body.
        Dim ZahlPosSize As Integer = 1
        Dim Format As String
        Dim strRueckgabe(1) As String
        Dim currentdate As Date = DateTime.Now

        strRueckgabe(0) = ""
        strRueckgabe(1) = ""

        Try
            ' The length test at the top of each pass reports a too-short number before Substring
            ' reads past its end; "RE-04" against "RE-!n!n!n" fails on the third digit token with
            ' ZahlPos = 5 and length 5.
            While i < strFormat.Length
                '+ Überprüfung, ob die größe der letzten Nummer gleich der Format-Größe ist
                If ZahlPos >= strLastNumber.Length Then
                    strRueckgabe(0) = "Die letzte Nummer passt nicht in der " & vbCrLf & "Länge zum Format. Sie ist zu kurz"
                    Exit While
                End If

                Format = strFormat.Substring(i, 1)

                Select Case Format
                    Case "!" 'Numerischer Wert

                        '+ Überprüfen, ob '!!' am Ende der Formatangabe stehen.
                        '+ Bedeutet, dass es das letzte Zeichen ist und somit ein ! als literalzeichen steht und nicht der Beginn der Formatzeichen '!n'
                        If strFormat.Substring(strFormat.Length - 1, 1) = "!" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        Else
                            FormatPos = 2
                        End If
                        ' A "!n" token covers one character of the number even though it spans two
                        ' format characters.
                        ZahlPosSize = 1

                        Select Case strFormat.Substring(i, FormatPos)
                            ' The single character is tested with IsNumeric and then appended to
                            ' element 1, so the counter part is collected apart from the literals
                            ' and date parts around it.
                            Case "!N", "!n"
                                '+ Überprüfen, ob die Stelle an der Zeichenposition numerisch ist
                                If Not IsNumeric(strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Kein numerisches Zeichen " & vbCrLf & "an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If
                                strRueckgabe(1) += strLastNumber.Substring(ZahlPos, ZahlPosSize)

                            ' A "!" followed by anything other than n, or a final "!", must appear
                            ' literally at the same place in the number.
                            Case Else
                                FormatPos = 1
                                ZahlPosSize = 1
                                If Not (strFormat.Substring(i, FormatPos) = strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Unterschied im Literal " & vbCrLf & "an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If
                        End Select


                    ' The format side uses the same width rules for ":" as fctCheckNummernFormat;
                    ' the number side then consumes 3, 2, 4 or 5 characters depending on the
                    ' token.
                    Case ":" 'Datum, Monatsformat, letzte Zahl des Jahres (N!)

                        '+ Überprüfen auf drei gleiche ':::' hintereinander
                        If strFormat.Substring(strFormat.Length - 1, 1) = ":" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        ElseIf strFormat.Substring(strFormat.Length - 2, 1) = ":" And i = strFormat.Length - 2 Then
                            FormatPos = 2
                        Else
                            FormatPos = 3
                        End If

                        Select Case strFormat.Substring(i, FormatPos)
                            Case ":MK"
                                ZahlPosSize = 3
                                ' The expected spellings are German month abbreviations, including
                                ' "Mrz", "Mai", "Okt" and "Dez". Because of Option Compare Text
                                ' this list also accepts "JAN" or "jan", so ":MK" and ":MG" accept
                                ' the same inputs.
                                Select Case strLastNumber.Substring(ZahlPos, ZahlPosSize)
                                    Case "Jan"
                                    Case "Feb"
                                    Case "Mrz"
                                    Case "Apr"
                                    Case "Mai"
                                    Case "Jun"
                                    Case "Jul"
                                    Case "Aug"
                                    Case "Sep"
                                    Case "Okt"
                                    Case "Nov"
                                    Case "Dez"
                                    Case Else
                                        strRueckgabe(0) = "Fehler im Monatsformat (Jan - Dez) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                        Exit While
                                End Select

                            Case ":MG"
                                ZahlPosSize = 3
                                Select Case UCase(strLastNumber.Substring(ZahlPos, ZahlPosSize))
                                    Case "JAN"
                                    Case "FEB"
                                    Case "MRZ"
                                    Case "APR"
                                    Case "MAI"
                                    Case "JUN"
                                    Case "JUL"
                                    Case "AUG"
                                    Case "SEP"
                                    Case "OKT"
                                    Case "NOV"
                                    Case "DEZ"
                                    Case Else
                                        strRueckgabe(0) = "Fehler im Monatsformat (JAN - DEZ) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                        Exit While
                                End Select


                            ' The numeric date parts are only tested with IsNumeric over their
                            ' full width; the value itself is not compared with the ranges named
                            ' in the messages, so any two digits such as "13" pass as a month.
                            Case ":MN"
                                ZahlPosSize = 2
                                If Not IsNumeric(strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Fehler im Monatsformat (01 - 12) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If

                            Case ":JK"
                                ZahlPosSize = 2
                                If Not IsNumeric(strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Fehler im Kurzjahrformat (00 - 99) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If

                            Case ":TN"
                                ZahlPosSize = 2
                                If Not IsNumeric(strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Fehler im Tagesformat (01 - 31) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If

                            Case ":JL"
                                ZahlPosSize = 4
                                If Not IsNumeric(strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Fehler im Langjahrformat (2000 - 2099) " & vbCrLf & "beginnend an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If
                            ' ":KL" skips five characters of the number without inspecting them,
                            ' matching the five-character filler the generators write for this
                            ' token.
                            Case ":KL"
                                ZahlPosSize = 5

                            ' An unknown ":" token counts as a literal ":" that must match one
                            ' character of the number.
                            Case Else
                                FormatPos = 1
                                ZahlPosSize = 1
                                If Not (strFormat.Substring(i, FormatPos) = strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                                    strRueckgabe(0) = "Unterschied im Literal " & vbCrLf & "an der Position: " & (ZahlPos + 1).ToString
                                    Exit While
                                End If

                        End Select


                    ' Literal characters must match one for one; under Option Compare Text
                    ' "re-042" still matches the literal part "RE-".
                    Case Else 'Literalzeichen
                        FormatPos = 1
                        ZahlPosSize = 1
                        If Not (strFormat.Substring(i, FormatPos) = strLastNumber.Substring(ZahlPos, ZahlPosSize)) Then
                            strRueckgabe(0) = "Unterschied im Literal " & vbCrLf & "an der Position: " & (ZahlPos + 1).ToString
                            Exit While
                        End If

                End Select

                ' Both cursors move together but by different amounts: for ":JL" i grows by 3
                ' while ZahlPos grows by 4.
                i += FormatPos 'Zum nächst Position gehen
                ZahlPos += ZahlPosSize 'Zur nächsten Position der letzten Nummer

            End While

            '+ Überprüfung, ob die größe der letzten Nummer gleich der Format-Größe ist
            If strRueckgabe(0).Length < 1 Then
                ' Once the format is exhausted, ZahlPos equals the number of characters consumed,
                ' so any character left over means the number is longer than the format: "RE-0421"
                ' ends with ZahlPos = 6 and length 7.
                If (ZahlPos + 1) <= strLastNumber.Length Then
                    strRueckgabe(0) = "Die letzte Nummer passt nicht in der " & vbCrLf & "Länge zum Format. Sie ist zu lang!"
                End If
            End If

        Catch exAutoNumOutOfRange As ArgumentOutOfRangeException
            ' A multi-character token that reads past the end of strLastNumber (for instance ":JL"
            ' with two characters left) throws ArgumentOutOfRangeException; the message reports
            ' the 1-based format position i + 1, not the position in the number.
            strRueckgabe(0) = "Formatfehler, beginnend an Position: " & (i + 1).ToString


        Catch ex As Exception
            ' Covers other failures, such as either argument being Nothing.
            strRueckgabe(0) = "Allgemeiner Fehler. Bitte Format kontrollieren!"

        Finally
            ' Element 1 may already hold digits collected before the mismatch; clearing it keeps a
            ' partial counter from being used whenever element 0 is set.
            If strRueckgabe(0).Length > 0 Then
                strRueckgabe(1) = ""
            End If

        End Try
        Return strRueckgabe
    End Function

    ''' <summary>
    ''' Produces the next formatted number: strNumPart is incremented by one, then strFormat is
    ''' expanded as in fctCheckNummernFormat, except that each "!n" takes the next digit of the
    ''' incremented value from left to right. Element 0 of the returned array is the error text and
    ''' element 1 the finished number. Example: format "RE-!n!n!n" with strNumPart "042" gives
    ''' "RE-043".
    ''' </summary>
    Public Function fctGenerateNumberWithFormat(ByVal strFormat As String, ByVal strNumPart As String, Optional ByVal intStartwertLang As Integer = 0) As Object

        '+ Purpose:  Neue formatierte AutoNummer generieren

        Dim i As Integer = 0
        Dim FormatPos As Integer = 1
        Dim strNumPartPos As Integer = 0
        Dim Format As String
        Dim strTempFormat As String = ""
        Dim Zaehlen As Integer = 0
        Dim ZaehlenNur As Integer = 0
        Dim strRueckgabe(3) As String
        Dim currentdate As Date = DateTime.Now

        strRueckgabe(0) = ""
        strRueckgabe(1) = ""


        ' With intStartwertLang = 0 the increment keeps the zero-padded width of strNumPart ("042"
        ' becomes "043"); otherwise the width is forced to intStartwertLang, so a start value of 0
        ' with width 3 becomes "001". This runs before the Try, so a non-numeric or empty
        ' strNumPart raises InvalidCastException out of this function instead of producing an
        ' error message.
        If intStartwertLang = 0 Then
            '+ Wert um +1 erhöhen
            Dim intStringLaenge As Integer = strNumPart.Length
            Dim intNewNummer As Integer = CInt(strNumPart) + 1
            ' The "D" format pads with leading zeros but never shortens the value.
            strNumPart = intNewNummer.ToString("D" & intStringLaenge)
        Else
            '+ Wert um +1 erhöhen
            strNumPart = (CInt(strNumPart) + 1).ToString("D" & intStartwertLang)

        End If


        Try
            While i < strFormat.Length

                Format = strFormat.Substring(i, 1)

                Select Case Format
                    Case "!" 'Numerischer Wert

                        '+ Überprüfen, ob '!!' am Ende der Formatangabe stehen.
                        '+ Bedeutet, dass es das letzte Zeichen ist und somit ein ! als literalzeichen steht und nicht der Beginn der Formatzeichen '!n'
                        If strFormat.Substring(strFormat.Length - 1, 1) = "!" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        Else
                            FormatPos = 2
                        End If

                        Select Case strFormat.Substring(i, FormatPos)
                            Case "!N", "!n"
                                ' strNumPartPos is the next unused digit; if the counter has fewer
                                ' digits than there are "!n" tokens, Substring throws and the
                                ' Catch below reports "NumPart zu Kurz".
                                strTempFormat += strNumPart.Substring(strNumPartPos, 1)
                                Zaehlen += 1
                                ZaehlenNur += 1
                                strNumPartPos += 1

                            Case Else
                                FormatPos = 1
                                Zaehlen += 1
                                strTempFormat += strFormat.Substring(i, FormatPos)
                        End Select

                    Case ":" 'Datum, Monatsformat, letzte Zahl des Jahres (N!)

                        '+ Überprüfen auf drei gleiche ':::' hintereinander
                        If strFormat.Substring(strFormat.Length - 1, 1) = ":" And i = strFormat.Length - 1 Then
                            FormatPos = 1
                        ElseIf strFormat.Substring(strFormat.Length - 2, 1) = ":" And i = strFormat.Length - 2 Then
                            FormatPos = 2
                        Else
                            FormatPos = 3
                        End If

                        Select Case strFormat.Substring(i, FormatPos)
                            Case ":MG"
                                strTempFormat += UCase(currentdate.ToString("MMM"))
                                Zaehlen += 3

                            Case ":MK"
                                strTempFormat += currentdate.ToString("MMM")
                                Zaehlen += 3

                            Case ":MN"
                                strTempFormat += currentdate.ToString("MM")
                                Zaehlen += 2

                            Case ":JK"
                                strTempFormat += currentdate.ToString("yy")
                                Zaehlen += 2

                            Case ":TN"
                                strTempFormat += currentdate.ToString("dd")
                                Zaehlen += 2

                            Case ":JL"
                                strTempFormat += currentdate.ToString("yyyy")
                                Zaehlen += 4

                            Case ":KL"
                                strTempFormat += "_____"
                                Zaehlen += 5
                            Case Else
                                FormatPos = 1
                                Zaehlen += 1
                                strTempFormat += strFormat.Substring(i, FormatPos)
                        End Select


                    Case Else 'Literalzeichen
                        FormatPos = 1
                        Zaehlen += 1
                        strTempFormat += strFormat.Substring(i, FormatPos)

                End Select

                i += FormatPos
            End While

            ' Same 30-position limit as the format check, measured on the expanded width.
            If Zaehlen > 30 Then
                strRueckgabe(0) = "Formatumsetzung größer als 30 Stellen!"
            End If

        Catch exAutoNumOutOfRange As ArgumentOutOfRangeException

            ' Here an out-of-range Substring is reported as a counter shorter than the digit slots
            ' rather than as a format position.
            strRueckgabe(0) = "NumPart zu Kurz für das Format"

        Catch ex As Exception

            strRueckgabe(0) = "Allgemeiner Fehler. Bitte Format kontrollieren!"

        Finally
            ' Element 1 is filled only when no message was set; fctNeueAutoNummer returns element
            ' 1 directly, so an error there yields an empty number.
            If strRueckgabe(0).Length < 1 Then
                strRueckgabe(1) = strTempFormat
            End If

        End Try
        Return strRueckgabe

    End Function

    ''' <summary>
    ''' Regex-based replace: oldChar is used as a regular-expression pattern without escaping,
    ''' optionally wrapped in \b word boundaries, and newChar as the replacement pattern, so "$"
    ''' sequences in it act as substitutions. Example: ReplacePlus("Herr herr herrlich", "herr",
    ''' "Frau", True, True) gives "Frau Frau herrlich"; without whole words the last word would
    ''' become "Fraulich".
    ''' </summary>
    Public Function ReplacePlus(Text As String, oldChar As String, newChar As String, Optional bIgnoreCase As Boolean = True, Optional bReplaceOnlyWholeWords As Boolean = False) As String

        '+ Purpose   : Ersetzt Ausdrücke in einem String
        Dim strWholeWords As String = ""

        If bReplaceOnlyWholeWords = True Then strWholeWords = "\b"

        ' Multiline only changes how ^ and $ inside the pattern behave; the two branches differ
        ' solely in IgnoreCase.
        If bIgnoreCase = True Then
            Dim regex As New System.Text.RegularExpressions.Regex(strWholeWords & oldChar & strWholeWords, System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Return regex.Replace(Text, newChar)
        Else
            Dim regex As New System.Text.RegularExpressions.Regex(strWholeWords & oldChar & strWholeWords, System.Text.RegularExpressions.RegexOptions.Multiline)
            Return regex.Replace(Text, newChar)
        End If

    End Function

    ''' <summary>
    ''' For every template row of the table chosen by strVonWo, replaces the placeholders
    ''' &lt;Titel&gt;, &lt;Vorname&gt;, &lt;Nachname&gt;, &lt;Beruf&gt; and &lt;Ort&gt; with the
    ''' given values and writes the text to the row with the same index in the matching CopyOf...
    ''' table. With ErsetzenWennLeer True an empty value leaves its placeholder visible; with False
    ''' the placeholder is removed. Unknown strVonWo values change nothing.
    ''' </summary>
    Public Sub subBriefanredenChange(ByVal ErsetzenWennLeer As Boolean, ByVal strVonWo As String, Optional ByVal strNachname As String = "", Optional strVorname As String = "", Optional ByVal strTitel As String = "", Optional ByVal strBeruf As String = "", Optional ByVal strOrt As String = "")
        '+ Purpose:  Adress-Title und Adressenzeilen initialisieren, bzw ersetzt platzhalter in den Briefanreden

        strTitel = IIf(Not strTitel.IndexOf("--") = 0, strTitel, "")
        ' Title and job values that start with "--" are blanked, so such entries behave exactly
        ' like empty values in the replacements below.
        strBeruf = IIf(Not strBeruf.IndexOf("--") = 0, strBeruf, "")

        Dim n As Integer
        Dim strBriefanrede As String

        ' Select Case on strings follows Option Compare Text, so "adresse" selects the first
        ' branch as well.
        Select Case strVonWo
            Case "Adresse"
                ' Rows are paired by index: CopyOfBriefanreden needs at least as many rows as
                ' Briefanreden, in the same order, or the write below throws
                ' IndexOutOfRangeException.
                For n = 0 To dsCrossRefAdressen.Tables("Briefanreden").Rows.Count - 1

                    ' The template is always read from the source table and the result written to
                    ' the copy, so each call starts again from the untouched placeholders and
                    ' earlier substitutions never accumulate.
                    strBriefanrede = dsCrossRefAdressen.Tables("Briefanreden").Rows(n).Item("Briefanrede")

                    ' If(a, b, c) short-circuits; the placeholder is kept only when
                    ' ErsetzenWennLeer is True and the value is empty, otherwise the value,
                    ' possibly empty, is inserted.
                    strBriefanrede = strBriefanrede.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefanrede = strBriefanrede.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefanrede = strBriefanrede.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefanrede = strBriefanrede.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefanrede = strBriefanrede.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    ' Two passes collapse space runs left by removed placeholders, and each pass
                    ' halves the pairs, so up to four spaces become one. Example: "Sehr geehrter
                    ' <Titel> <Nachname>" with no title and ErsetzenWennLeer False becomes "Sehr
                    ' geehrter  Muster" and then "Sehr geehrter Muster".
                    strBriefanrede = strBriefanrede.Replace("  ", " ")
                    strBriefanrede = strBriefanrede.Replace("  ", " ")

                    dsCrossRefAdressen.Tables("CopyOfBriefanreden").Rows(n).Item("Briefanrede") = strBriefanrede

                Next

            ' Reads and writes the APP pair of tables; otherwise identical to the branch above.
            Case "AdresseAPP"
                For n = 0 To dsCrossRefAdressen.Tables("BriefanredenAPP").Rows.Count - 1

                    strBriefanrede = dsCrossRefAdressen.Tables("BriefanredenAPP").Rows(n).Item("Briefanrede")

                    strBriefanrede = strBriefanrede.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefanrede = strBriefanrede.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefanrede = strBriefanrede.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefanrede = strBriefanrede.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefanrede = strBriefanrede.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    strBriefanrede = strBriefanrede.Replace("  ", " ")
                    strBriefanrede = strBriefanrede.Replace("  ", " ")

                    dsCrossRefAdressen.Tables("CopyOfBriefanredenAPP").Rows(n).Item("Briefanrede") = strBriefanrede
                Next

            ' "AdresseAA" reads the same Briefanreden templates as "Adresse" but writes into
            ' CopyOfBriefanredenAA, so two copies can hold differently filled texts from one
            ' template set.
            Case "AdresseAA"
                For n = 0 To dsCrossRefAdressen.Tables("Briefanreden").Rows.Count - 1

                    strBriefanrede = dsCrossRefAdressen.Tables("Briefanreden").Rows(n).Item("Briefanrede")

                    strBriefanrede = strBriefanrede.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefanrede = strBriefanrede.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefanrede = strBriefanrede.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefanrede = strBriefanrede.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefanrede = strBriefanrede.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    strBriefanrede = strBriefanrede.Replace("  ", " ")
                    strBriefanrede = strBriefanrede.Replace("  ", " ")

                    dsCrossRefAdressen.Tables("CopyOfBriefanredenAA").Rows(n).Item("Briefanrede") = strBriefanrede

                Next
        End Select

    End Sub


    ''' <summary>
    ''' Applies the same placeholder substitution as subBriefanredenChange to the closing templates
    ''' in the Briefgruesse tables and writes the results, by row index, into the matching
    ''' CopyOfBriefgruesse... table.
    ''' </summary>
    Public Sub subBriefgruesseChange(ByVal ErsetzenWennLeer As Boolean, ByVal strVonWo As String, Optional ByVal strNachname As String = "", Optional strVorname As String = "", Optional ByVal strTitel As String = "", Optional ByVal strBeruf As String = "", Optional ByVal strOrt As String = "")

        '+ Briefgruss einsetzen und fehlende Bausteine ersetzen

        strTitel = IIf(Not strTitel.IndexOf("--") = 0, strTitel, "")
        ' Values starting with "--" are treated as empty, exactly as in subBriefanredenChange.
        strBeruf = IIf(Not strBeruf.IndexOf("--") = 0, strBeruf, "")

        Dim n As Integer
        Dim strBriefgruss As String

        Select Case strVonWo
            Case "Adresse"
                ' The row count of the source table bounds the loop; the copy table must match it
                ' row for row and in the same order.
                For n = 0 To dsCrossRefAdressen.Tables("Briefgruesse").Rows.Count - 1
                    strBriefgruss = dsCrossRefAdressen.Tables("Briefgruesse").Rows(n).Item("Briefgruss")

                    strBriefgruss = strBriefgruss.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefgruss = strBriefgruss.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefgruss = strBriefgruss.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefgruss = strBriefgruss.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefgruss = strBriefgruss.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    ' Two passes reduce space runs of up to four characters to one, as in the
                    ' salutation routine.
                    strBriefgruss = strBriefgruss.Replace("  ", " ")
                    strBriefgruss = strBriefgruss.Replace("  ", " ")

                    dsCrossRefAdressen.Tables("CopyOfBriefgruesse").Rows(n).Item("Briefgruss") = strBriefgruss

                Next
            Case "AdresseAPP"
                For n = 0 To dsCrossRefAdressen.Tables("BriefgruesseAPP").Rows.Count - 1
                    strBriefgruss = dsCrossRefAdressen.Tables("BriefgruesseAPP").Rows(n).Item("Briefgruss")

                    strBriefgruss = strBriefgruss.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefgruss = strBriefgruss.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefgruss = strBriefgruss.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefgruss = strBriefgruss.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefgruss = strBriefgruss.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    strBriefgruss = strBriefgruss.Replace("  ", " ")
                    strBriefgruss = strBriefgruss.Replace("  ", " ")
                    dsCrossRefAdressen.Tables("CopyOfBriefgruesseAPP").Rows(n).Item("Briefgruss") = strBriefgruss

                Next
            ' Like the "AdresseAA" salutation branch, reads the shared Briefgruesse templates and
            ' writes the separate AA copy.
            Case "AdresseAA"
                For n = 0 To dsCrossRefAdressen.Tables("Briefgruesse").Rows.Count - 1
                    strBriefgruss = dsCrossRefAdressen.Tables("Briefgruesse").Rows(n).Item("Briefgruss")

                    strBriefgruss = strBriefgruss.Replace("<Titel>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strTitel), "<Titel>", strTitel))
                    strBriefgruss = strBriefgruss.Replace("<Vorname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strVorname), "<Vorname>", strVorname))
                    strBriefgruss = strBriefgruss.Replace("<Nachname>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strNachname), "<Nachname>", strNachname))
                    strBriefgruss = strBriefgruss.Replace("<Beruf>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strBeruf), "<Beruf>", strBeruf))
                    strBriefgruss = strBriefgruss.Replace("<Ort>", If(ErsetzenWennLeer And String.IsNullOrEmpty(strOrt), "<Ort>", strOrt))
                    strBriefgruss = strBriefgruss.Replace("  ", " ")
                    strBriefgruss = strBriefgruss.Replace("  ", " ")

                    dsCrossRefAdressen.Tables("CopyOfBriefgruesseAA").Rows(n).Item("Briefgruss") = strBriefgruss

                Next
        End Select

    End Sub

    ''' <summary>
    ''' Loads the module-wide hashtables from dsCrossRefAdressen: salutation, title and country
    ''' idents are mapped to their texts, and country short codes to country names. Hashtable.Add
    ''' throws ArgumentException on a duplicate key and nothing here clears the tables, so this must
    ''' run once, after the tables are loaded; a second call fails on the first row.
    ''' </summary>
    Public Sub subInitHashes()

        '   Universelle Hashtables initialisieren
        '   Felder :    AnredeListen + TitelListen + LaenderListen

        Dim i As Integer


        ' Anredeliste
        For i = 0 To dsCrossRefAdressen.Tables("Anreden").Rows.Count - 1
            ' Ident 0 is mapped to an empty string instead of its stored text, so a lookup of
            ' ident 0 yields "".
            hashAnreden.Add(dsCrossRefAdressen.Tables("Anreden").Rows(i).Item("AnredeIdent"), IIf(dsCrossRefAdressen.Tables("Anreden").Rows(i).Item("AnredeIdent") = 0, "", dsCrossRefAdressen.Tables("Anreden").Rows(i).Item("Anrede")))
        Next

        ' Titelliste
        For i = 0 To dsCrossRefAdressen.Tables("Titel").Rows.Count - 1
            ' Same rule for titles: key TitelIdent, value Titel, with ident 0 mapped to "".
            hashTitel.Add(dsCrossRefAdressen.Tables("Titel").Rows(i).Item("TitelIdent"), IIf(dsCrossRefAdressen.Tables("Titel").Rows(i).Item("TitelIdent") = 0, "", dsCrossRefAdressen.Tables("Titel").Rows(i).Item("Titel")))
        Next

        ' Länderliste
        For i = 0 To dsCrossRefAdressen.Tables("Laender").Rows.Count - 1
            ' Same rule for countries: key LandIdent, value Land, with ident 0 mapped to "".
            hashLaender.Add(dsCrossRefAdressen.Tables("Laender").Rows(i).Item("LandIdent"), IIf(dsCrossRefAdressen.Tables("Laender").Rows(i).Item("LandIdent") = 0, "", dsCrossRefAdressen.Tables("Laender").Rows(i).Item("Land")))
        Next

        ' Länderkurzliste
        For i = 0 To dsCrossRefAdressen.Tables("Laender").Rows.Count - 1
            ' Keyed by LandKurzbezeichnung without the ident-0 rule, so every country row
            ' contributes its short code; two rows sharing a code make Add throw.
            hashLaenderKurzbez.Add(dsCrossRefAdressen.Tables("Laender").Rows(i).Item("LandKurzbezeichnung"), dsCrossRefAdressen.Tables("Laender").Rows(i).Item("Land"))
        Next

    End Sub

    ''' <summary>
    ''' Determines the next number for a group and, unlike fctNeueAutoNummer, reports why it cannot.
    ''' It first checks the last stored number against the configured format and increments its
    ''' digits if it fits. Otherwise it builds the configured start number, turns it into a
    ''' character-class pattern, asks for the highest stored number matching that pattern and
    ''' increments that. If none exists, it returns the details for subFehlerFalschesFormat, whose
    ''' parameters Fehler, Gruppe, LastNumber, Format and StartNummer correspond to elements 0, 2,
    ''' 3, 4 and 5. Groups not listed return Nothing.
    ''' </summary>
    Public Function fctNeueAutoNummerArray(ByVal strGruppe As String) As String()

        '+ Purpose       : Neue AutoNummer aus dem Letzten Eintrag generieren
        '+ Returns       : Array
        '                  Element 0 = Fehlertext, 1 = neue Nummer, 2 = Feldbezeichnung, 3 = Letzte Nummer, 4 = FormatText, 5 = Startnummer

        Dim strReturn() As String
        Dim objBerechnenFormat As Object
        Dim objLastNummerFormat As Object
        Dim objFormatText As Object

        Dim varCheckLastNumberWithFormat As Object
        Dim LetzteNummer As String
        Dim MaxNummer As String

        ' Six slots, all Nothing until assigned; the success paths set only 0 and 1 and leave 2 to
        ' 5 as Nothing.
        ReDim strReturn(5)

        ' strGruppe is upper-cased, so "Adresse" and "ADRESSE" select the same branch; Option
        ' Compare Text would match case-insensitively anyway.
        Select Case strGruppe.ToUpper

            Case "ADRESSE"
                ' When subReadBoolean returns False for the group's key, six empty strings come
                ' back; callers can tell this from success because element 1 is empty, and from an
                ' error because element 0 is empty too.
                If subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Adressen ermitteln
                    LetzteNummer = fctLastAdressenNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing
                    objLastNummerFormat = Nothing

                    ' A non-empty message means the last number does not fit the format, for
                    ' instance because its length differs; the start-number fallback below is
                    ' tried before the error is returned.
                    If varCheckLastNumberWithFormat(0).length > 0 Then
                        '+ Wenn Fehlermeldungen vorhanden sind. Neuanlegen der Startnummer versuchen


                        '+ Erster Startnummer ermitteln
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisAdressenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisAdressenFormatLang", "S"c, Nothing))

                        '+ RegularExpression vorbereiten
                        Dim arrchsearchexp() As Char = CType(objBerechnenFormat(1).ToCharArray, Char())
                        ' The start number is the configured start value plus one, padded to the
                        ' configured width. Each of its characters becomes a one-character class,
                        ' digits as [0-9] and everything else in brackets, so "RE-001" yields
                        ' "[R][E][-][0-9][0-9][0-9]". Starting from Nothing is fine because &
                        ' treats Nothing as an empty string.
                        Dim MaxNummerRegExp As String = Nothing
                        For i As Integer = 0 To arrchsearchexp.Length - 1
                            If IsNumeric(arrchsearchexp(i)) Then
                                MaxNummerRegExp &= "[0-9]"
                            Else
                                MaxNummerRegExp = MaxNummerRegExp & "[" & arrchsearchexp(i) & "]"
                            End If
                        Next

                        '+ Max Vorhandenen Datenbank ermitteln
                        MaxNummer = fctMaxAdressenNummerWithFormat(MaxNummerRegExp)

                        ' A non-empty result counts as found; its digits are then extracted by
                        ' fctCheckLastNumberWithFormat and incremented, giving the number after
                        ' the highest stored one that fits the current format.
                        If MaxNummer.Length > 0 Then

                            objLastNummerFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing), MaxNummer)

                            '+ neue Startnummer
                            objFormatText = fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing)
                            ' Width 0 keeps the digit count of the extracted counter when it is
                            ' incremented.
                            objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, objLastNummerFormat(1), 0)

                            strReturn(0) = ""
                            strReturn(1) = objBerechnenFormat(1)
                            ' Success returns at once with only elements 0 and 1 set.
                            Return strReturn

                        Else

                            ' Error path: element 0 carries the mismatch found for the last number
                            ' and element 5 the computed start number, so the message can show
                            ' what the next number would have looked like.
                            strReturn(0) = varCheckLastNumberWithFormat(0)
                            strReturn(1) = ""
                            strReturn(2) = "Adressennummer"
                            strReturn(3) = LetzteNummer
                            strReturn(4) = fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing)
                            strReturn(5) = objBerechnenFormat(1)

                        End If

                    Else

                        objFormatText = fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing)
                        ' Normal path: the digits extracted from the last number are incremented
                        ' and placed into the format with today's date parts.
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)

                        strReturn(0) = ""
                        strReturn(1) = objBerechnenFormat(1)
                        Return strReturn

                    End If
                Else
                    strReturn(0) = ""
                    strReturn(1) = ""
                    strReturn(2) = ""
                    strReturn(3) = ""
                    strReturn(4) = ""
                    strReturn(5) = ""
                End If
                Return strReturn


            ' Same procedure for the Artikel group, using its own setting keys together with
            ' fctLastArtikelNummer and fctMaxArtikelNummerWithFormat.
            Case "ARTIKEL"

                If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Artikel ermitteln
                    LetzteNummer = fctLastArtikelNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing
                    objLastNummerFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        '+ Wenn Fehlermeldungen vorhanden sind. Neuanlegen der Startnummer versuchen


                        '+ Erster Startnummer ermitteln
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisArtikelStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisArtikelFormatLang", "S"c, Nothing))

                        '+ RegularExpression vorbereiten
                        Dim arrchsearchexp() As Char = CType(objBerechnenFormat(1).ToCharArray, Char())
                        Dim MaxNummerRegExp As String = Nothing
                        For i As Integer = 0 To arrchsearchexp.Length - 1
                            If IsNumeric(arrchsearchexp(i)) Then
                                MaxNummerRegExp &= "[0-9]"
                            Else
                                MaxNummerRegExp = MaxNummerRegExp & "[" & arrchsearchexp(i) & "]"
                            End If
                        Next

                        '+ Max Vorhandenen Datenbank ermitteln
                        MaxNummer = fctMaxArtikelNummerWithFormat(MaxNummerRegExp)
                        If MaxNummer.Length > 0 Then
                            objLastNummerFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing), MaxNummer)

                            '+ neue Startnummer
                            objFormatText = fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing)
                            objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, objLastNummerFormat(1), 0)

                            strReturn(0) = ""
                            strReturn(1) = objBerechnenFormat(1)
                            Return strReturn

                        Else
                            strReturn(0) = varCheckLastNumberWithFormat(0)
                            strReturn(1) = ""
                            strReturn(2) = "Artikelnummer"
                            strReturn(3) = LetzteNummer
                            strReturn(4) = fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing)
                            strReturn(5) = objBerechnenFormat(1)

                        End If


                    Else
                        objFormatText = fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)

                        strReturn(0) = ""
                        strReturn(1) = objBerechnenFormat(1)
                        Return strReturn

                    End If
                Else
                    strReturn(0) = ""
                    strReturn(1) = ""
                    strReturn(2) = ""
                    strReturn(3) = ""
                    strReturn(4) = ""
                    strReturn(5) = ""
                End If
                Return strReturn

            ' Same procedure for the Lieferant group, using its own setting keys together with
            ' fctLastLieferantenNummer and fctMaxLieferantenNummerWithFormat.
            Case "LIEFERANT"

                If subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Lieferanten ermitteln
                    LetzteNummer = fctLastLieferantenNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing
                    objLastNummerFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        '+ Wenn Fehlermeldungen vorhanden sind. Neuanlegen der Startnummer versuchen


                        '+ Erster Startnummer ermitteln
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisLieferantenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisLieferantenFormatLang", "S"c, Nothing))

                        '+ RegularExpression vorbereiten
                        Dim arrchsearchexp() As Char = CType(objBerechnenFormat(1).ToCharArray, Char())
                        Dim MaxNummerRegExp As String = Nothing
                        For i As Integer = 0 To arrchsearchexp.Length - 1
                            If IsNumeric(arrchsearchexp(i)) Then
                                MaxNummerRegExp &= "[0-9]"
                            Else
                                MaxNummerRegExp = MaxNummerRegExp & "[" & arrchsearchexp(i) & "]"
                            End If
                        Next

                        '+ Max Vorhandenen Datenbank ermitteln
                        MaxNummer = fctMaxLieferantenNummerWithFormat(MaxNummerRegExp)

                        If MaxNummer.Length > 0 Then
                            objLastNummerFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing), MaxNummer)

                            '+ neue Startnummer
                            objFormatText = fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing)
                            objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, objLastNummerFormat(1), 0)

                            strReturn(0) = ""
                            strReturn(1) = objBerechnenFormat(1)
                            Return strReturn

                        Else

                            strReturn(0) = varCheckLastNumberWithFormat(0)
                            strReturn(1) = ""
                            strReturn(2) = "Lieferanten"
                            strReturn(3) = LetzteNummer
                            strReturn(4) = fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing)
                            strReturn(5) = objBerechnenFormat(1)


                        End If

                    Else
                        objFormatText = fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)

                        strReturn(0) = ""
                        strReturn(1) = objBerechnenFormat(1)
                        Return strReturn

                    End If
                Else
                    strReturn(0) = ""
                    strReturn(1) = ""
                    strReturn(2) = ""
                    strReturn(3) = ""
                    strReturn(4) = ""
                    strReturn(5) = ""
                End If
                Return strReturn


            ' The six booking document groups share one code path; the inner Select only chooses
            ' the eSysBuchart value, the setting key names and the label placed in element 2 of
            ' the error array.
            Case "RECHNUNGEN", "GUTSCHRIFTEN", "ANGEBOTE", "AUFTBEST", "LSCHEINE", "BESTELLUNGEN" '+ Für den Buchungsblock

                Dim BuchungsArt As Integer = 0
                Dim BuchungsArtText As String = Nothing
                Dim strFormatText As String = Nothing
                Dim strStartNummerText As String = Nothing
                Dim strFormatLangText As String = Nothing
                Dim strAutoGenerateText As String = Nothing
                Dim strMaxNummerBezText As String = Nothing


                Select Case strGruppe.ToUpper
                    Case "RECHNUNGEN"
                        BuchungsArt = eSysBuchart.Rechnung
                        strFormatText = "StrgNumKreisRechnungenFormat"
                        strStartNummerText = "StrgNumKreisRechnungenStartwert"
                        strFormatLangText = "StrgNumKreisRechnungenFormatLang"
                        strAutoGenerateText = "StrgNumKreisRechnungenAutoGenerate"
                        strMaxNummerBezText = "Rechnung"
                    Case "GUTSCHRIFTEN"
                        BuchungsArt = eSysBuchart.Gutschrift
                        strFormatText = "StrgNumKreisGutschriftenFormat"
                        strStartNummerText = "StrgNumKreisGutschriftenStartwert"
                        strFormatLangText = "StrgNumKreisGutschriftenFormatLang"
                        strAutoGenerateText = "StrgNumKreisGutschriftenAutoGenerate"
                        strMaxNummerBezText = "Gutschrift"
                    Case "ANGEBOTE"
                        BuchungsArt = eSysBuchart.Angebot
                        strFormatText = "StrgNumKreisAngeboteFormat"
                        strStartNummerText = "StrgNumKreisAngeboteStartwert"
                        strFormatLangText = "StrgNumKreisAngeboteFormatLang"
                        strAutoGenerateText = "StrgNumKreisAngeboteAutoGenerate"
                        strMaxNummerBezText = "Angebot"
                    Case "AUFTBEST"
                        BuchungsArt = eSysBuchart.Auftragsbestaetigung
                        strFormatText = "StrgNumKreisAuftBestFormat"
                        strStartNummerText = "StrgNumKreisAuftBestStartwert"
                        strFormatLangText = "StrgNumKreisAuftBestFormatLang"
                        strAutoGenerateText = "StrgNumKreisAuftBestAutoGenerate"
                        strMaxNummerBezText = "Auftragsbestätigung"
                    Case "LSCHEINE"
                        BuchungsArt = eSysBuchart.Lieferschein
                        strFormatText = "StrgNumKreisLScheineFormat"
                        strStartNummerText = "StrgNumKreisLScheineStartwert"
                        strFormatLangText = "StrgNumKreisLScheineFormatLang"
                        strAutoGenerateText = "StrgNumKreisLScheineAutoGenerate"
                        strMaxNummerBezText = "Lieferschein"
                    Case "BESTELLUNGEN"
                        BuchungsArt = eSysBuchart.Bestellung
                        strFormatText = "StrgNumKreisBestellungenFormat"
                        strStartNummerText = "StrgNumKreisBestellungenStartwert"
                        strFormatLangText = "StrgNumKreisBestellungenFormatLang"
                        strAutoGenerateText = "StrgNumKreisBestellungenAutoGenerate"
                        strMaxNummerBezText = "Bestellung"
                End Select

                ' From here on the steps match the Adresse branch, except that
                ' fctLastBuchungsNummer and fctMaxBuchungsNummerWithFormat receive BuchungsArt as
                ' an extra argument.
                If subReadBoolean(strAutoGenerateText, "S"c, Nothing) Then
                    '+ Letzte Nummer der Buchungsart ermitteln
                    LetzteNummer = fctLastBuchungsNummer(BuchungsArt)
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString(strFormatText, "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing
                    objLastNummerFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        '+ Wenn Fehlermeldungen vorhanden sind. Neuanlegen der Startnummer versuchen


                        '+ Erster Startnummer ermitteln
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString(strFormatText, "S"c, Nothing), fctReadInt32(strStartNummerText, "S"c, Nothing), fctReadInt32(strFormatLangText, "S"c, Nothing))

                        '+ RegularExpression vorbereiten
                        Dim arrchsearchexp() As Char = CType(objBerechnenFormat(1).ToCharArray, Char())
                        Dim MaxNummerRegExp As String = Nothing
                        For i As Integer = 0 To arrchsearchexp.Length - 1
                            If IsNumeric(arrchsearchexp(i)) Then
                                MaxNummerRegExp &= "[0-9]"
                            Else
                                MaxNummerRegExp = MaxNummerRegExp & "[" & arrchsearchexp(i) & "]"
                            End If
                        Next

                        '+ Max Vorhandenen Datenbank ermitteln
                        MaxNummer = fctMaxBuchungsNummerWithFormat(MaxNummerRegExp, BuchungsArt)
                        ' If no stored number matches the start pattern, the original mismatch is
                        ' returned along with the details for subFehlerFalschesFormat, and element
                        ' 1 stays empty.
                        If MaxNummer.Length > 0 Then
                            objLastNummerFormat = fctCheckLastNumberWithFormat(fctReadString(strFormatText, "S"c, Nothing), MaxNummer)

                            '+ neue Startnummer
                            objFormatText = fctReadString(strFormatText, "S"c, Nothing)
                            objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, objLastNummerFormat(1), 0)

                            strReturn(0) = ""
                            strReturn(1) = objBerechnenFormat(1)
                            Return strReturn

                        Else

                            strReturn(0) = varCheckLastNumberWithFormat(0)
                            strReturn(1) = ""
                            strReturn(2) = strMaxNummerBezText
                            strReturn(3) = LetzteNummer
                            strReturn(4) = fctReadString(strFormatText, "S"c, Nothing)
                            strReturn(5) = objBerechnenFormat(1)

                        End If


                    Else
                        objFormatText = fctReadString(strFormatText, "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                        strReturn(0) = ""
                        strReturn(1) = objBerechnenFormat(1)
                        Return strReturn

                    End If
                Else
                    strReturn(0) = ""
                    strReturn(1) = ""
                    strReturn(2) = ""
                    strReturn(3) = ""
                    strReturn(4) = ""
                    strReturn(5) = ""
                End If
                Return strReturn

        End Select

    End Function

    ''' <summary>
    ''' Returns only the next number for a group. The last stored number is checked against the
    ''' format and, if it fits, incremented. If it does not fit, the configured start value plus
    ''' one, padded to the configured width, is used instead. An empty string comes back when
    ''' automatic numbering is off, when the group is unknown, or when generation reports an error.
    ''' </summary>
    Public Function fctNeueAutoNummer(ByVal strGruppe As String) As String

        '+ Purpose:  Neue AutoNummer aus dem Letzten Eintrag generieren

        Dim strReturn As String = ""
        Dim objBerechnenFormat As Object
        Dim varCheckLastNumberWithFormat As Object
        Dim LetzteNummer As String
        Dim objFormatText As Object

        Select Case strGruppe.ToUpper
            Case "ADRESSE"
                If subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Adressen ermitteln
                    LetzteNummer = fctLastAdressenNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    ' On a mismatch the start number is returned directly; unlike
                    ' fctNeueAutoNummerArray, no search for the highest number in the current
                    ' format takes place.
                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisAdressenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisAdressenFormatLang", "S"c, Nothing))

                    Else
                        objFormatText = fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)

                    End If

                    ' Element 1 is empty when fctGenerateNumberWithFormat set an error message, so
                    ' that case also yields an empty string.
                    Return objBerechnenFormat(1)
                End If

            Case "ARTIKEL"

                If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Artikel ermitteln
                    LetzteNummer = fctLastArtikelNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisArtikelStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisArtikelFormatLang", "S"c, Nothing))

                    Else
                        objFormatText = fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)


                    End If

                    Return objBerechnenFormat(1)
                End If

            Case "LIEFERANT"

                If subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing) Then
                    '+ Letzte Nummer in der Gruppe Lieferanten ermitteln
                    LetzteNummer = fctLastLieferantenNummer()
                    '+ Überprüfen, ob das Format der letzen Nummer noch kompatibel ist
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisLieferantenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisLieferantenFormatLang", "S"c, Nothing))

                    Else
                        objFormatText = fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If

                    Return objBerechnenFormat(1)
                End If

            ' The booking document groups are spelled out one by one here, each with its own
            ' setting keys and eSysBuchart value, but follow the same steps as the branches above.
            Case "RECHNUNGEN"

                If subReadBoolean("StrgNumKreisRechnungenAutogenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Rechnung)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisRechnungenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisRechnungenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisRechnungenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisRechnungenFormatLang", "S"c, Nothing))
                    Else
                        objFormatText = fctReadString("StrgNumKreisRechnungenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If

            Case "GUTSCHRIFTEN"

                If subReadBoolean("StrgNumKreisGutschriftenAutogenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Gutschrift)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisGutschriftenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisGutschriftenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisGutschriftenStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisGutschriftenFormatLang", "S"c, Nothing))
                    Else
                        objFormatText = fctReadString("StrgNumKreisGutschriftenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If

            Case "ANGEBOTE"

                If subReadBoolean("StrgNumKreisAngeboteAutogenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Angebot)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisAngeboteFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisAngeboteFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisAngeboteStartwert", "S"c, Nothing), fctReadInt32("StrgNumKreisAngeboteFormatLang", "S"c, Nothing))
                    Else
                        objFormatText = fctReadString("StrgNumKreisAngeboteFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If


            Case "AUFTBEST"

                If subReadBoolean("StrgNumKreisAuftBestAutoGenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Auftragsbestaetigung)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisAuftBestFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisAuftBestFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisAuftBestStartWert", "S"c, Nothing), fctReadInt32("StrgNumKreisAuftBestFormatLang", "S"c, Nothing))
                    Else
                        objFormatText = fctReadString("StrgNumKreisAuftBestFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If

            Case "LSCHEINE"

                If subReadBoolean("StrgNumKreisLScheineAutoGenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Lieferschein)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisLScheineFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisLScheineFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisLScheineStartWert", "S"c, Nothing), fctReadInt32("StrgNumKreisLScheineFormatLang", "S"c, Nothing))
                    Else
                        objFormatText = fctReadString("StrgNumKreisLScheineFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If

            Case "BESTELLUNGEN"

                If subReadBoolean("StrgNumKreisBestellungenAutoGenerate", "S"c, Nothing) Then
                    LetzteNummer = fctLastBuchungsNummer(eSysBuchart.Bestellung)
                    varCheckLastNumberWithFormat = fctCheckLastNumberWithFormat(fctReadString("StrgNumKreisBestellungenFormat", "S"c, Nothing), LetzteNummer)
                    objBerechnenFormat = Nothing

                    If varCheckLastNumberWithFormat(0).Length > 0 Then
                        objBerechnenFormat = fctGenerateNumberWithFormat(fctReadString("StrgNumKreisBestellungenFormat", "S"c, Nothing), fctReadInt32("StrgNumKreisBestellungenStartWert", "S"c, Nothing), fctReadInt32("StrgNumKreisBestellungenFormatLang", "S"c, Nothing))
                    Else

                        objFormatText = fctReadString("StrgNumKreisBestellungenFormat", "S"c, Nothing)
                        objBerechnenFormat = fctGenerateNumberWithFormat(objFormatText, varCheckLastNumberWithFormat(1), 0)
                    End If
                    Return objBerechnenFormat(1)
                End If
        End Select

        Return strReturn

    End Function

    ''' <summary>
    ''' Shows an information box built from values matching the error array of
    ''' fctNeueAutoNummerArray (elements 0, 2, 3, 4 and 5); Gruppe is inserted three times into the
    ''' German text, and the box offers only an OK button.
    ''' </summary>
    Public Sub subFehlerFalschesFormat(ByVal Fehler As String, ByVal Gruppe As String, ByVal LastNumber As String, ByVal Format As String, ByVal StartNummer As String)

        MessageBox.Show("Die letzte " & Gruppe & " stimmt nicht mit dem hinterlegten Format überein!" & vbCrLf & "Somit ist eine automatische Nummerngenerierung nicht möglich" & vbCrLf & vbCrLf & "Fehler: " & vbCrLf & Fehler & vbCrLf & vbCrLf & "Letzte " & Gruppe & ": " & vbTab & LastNumber & vbCrLf & "Hinterlegtes Format: " & vbTab & vbTab & Format & vbCrLf & "Start-Nummer: " & vbTab & vbTab & StartNummer & vbCrLf & vbCrLf & "Folgende Möglichkeiten sind möglich:" & vbCrLf & "  - Automatische Nummerierung deaktivieren" & vbCrLf & "  - Neue " & Gruppe & " manuell vorgeben" & vbCrLf & "  - Das hinterlegte Format anpassen", "Unterschiedliche Formate", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Finds the tax rate for a tax number that is valid on Datum by filtering UmsatzsteuerAlle;
    ''' the first matching row wins, and 0 is returned when none matches or an error is reported. A
    ''' Short overload below compares the dates in code and returns Single; VB picks between them by
    ''' argument type.
    ''' </summary>
    Public Function fctUmsatzsteuersatz(ByVal UmsSteuerNummer As Byte, ByVal Datum As Date) As Decimal 'Liest den Umsatzsteuersatz aus der Steuersatztabelle

        Dim foundDataView As DataView
        Dim drv As DataRowView
        Dim strError() As String
        Dim ErrorStell As String

        Try
            ' Set first so that the function yields 0 both when no row matches and when the Catch
            ' handles an error.
            fctUmsatzsteuersatz = 0
            foundDataView = New DataView(dsCrossRefArtikel.Tables("UmsatzsteuerAlle"))
            'Filtert die Steuer-Nummer des aktiven Artikels + Checken, welcher Steuersatz aktiv ist

            foundDataView.RowFilter = "UmsatzsteuerNummer = " & UmsSteuerNummer & " AND UmsatzsteuerVon <= '" & Datum & "' AND UmsatzsteuerBis >= '" & Datum & "'"
            ' The filter inserts Datum as text in quotes between UmsatzsteuerVon and
            ' UmsatzsteuerBis, both bounds inclusive, so a rate whose Bis equals Datum still
            ' applies; only the first row of the view is read.
            For Each drv In foundDataView
                fctUmsatzsteuersatz = drv("Umsatzsteuersatz")
                Exit For
            Next
            Return fctUmsatzsteuersatz


        Catch ex As Exception

            ErrorStell = "Berechnung Steuersatz"
            strError = New String() {"modFunktionen", "fctUmsatzsteuersatz", Err.Number, Err.Description, "Fehler bei der Berechnung des Steuersatzes"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

    ''' <summary>
    ''' Looks up a unit by MeIdent in MeAlle and returns its long (MeBezeichnung) or short
    ''' (MeBezeichnungKurz) label; an unknown ident gives an empty string.
    ''' </summary>
    Public Function fctMengeneinheitText(ByVal MeIdent As Int16, ByVal LangFormat As Boolean) As String

        Dim foundMe As DataView
        Dim foundIndex As Integer
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctMengeneinheitText = ""
            foundMe = New DataView(dsCrossRefArtikel.Tables("MeAlle"))
            ' Find requires the view to be sorted on the searched column and returns -1 when no
            ' row has that key.
            foundMe.Sort = "MeIdent"
            foundIndex = foundMe.Find(MeIdent)

            If foundIndex <> -1 Then    'Wenn Index gefunden
                If LangFormat Then
                    fctMengeneinheitText = foundMe(foundIndex)("MeBezeichnung")
                Else
                    fctMengeneinheitText = foundMe(foundIndex)("MeBezeichnungKurz")
                End If
            End If

        Catch ex As Exception
            ErrorStell = "Ermitteln Bezeichnung für Mengeneinheit"
            strError = New String() {"modFunktionen", "fctMengeneinheit", Err.Number, Err.Description, "Fehler bei Ermittlung der Mengeneinheit"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Collects the four unit idents of the article as an Int16 array: index 0 VK, 1 EK, 2 Basis, 3
    ''' Lager. They come from the Artikel table, or from the flagged MeStaffel rows when
    ''' MeStaffelAktiv is set. The array is returned as Object; if an exception occurs, the result
    ''' is still the empty string assigned at the start.
    ''' </summary>
    Public Function fctMeAlle(ByVal dsArtikel As DataSet, ByVal dsMeStaffel As DataSet) As Object

        Dim n As Integer
        ' Upper bound 4 gives five slots; only 0 to 3 are filled, and slot 4 stays 0.
        Dim MeLookUp(4) As Int16
        Dim MeStaffelAktiv As Boolean
        Dim drArtikel As DataView
        Dim drMeStaffel As DataView
        Dim drvRow As DataRowView
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctMeAlle = ""

            For n = 0 To 3
                MeLookUp(n) = 0
            Next

            'Fetchen der gewünschten Mengeneinheit-ID

            drArtikel = New DataView(dsArtikel.Tables("Artikel"))

            ' Every row overwrites the previous values, so with several rows in the view the last
            ' one decides.
            For Each drvRow In drArtikel
                ' DBNull and 0 both become 0, which marks a missing unit.
                MeLookUp(0) = If(IsDBNull(drvRow("VKMeIdent")) OrElse drvRow("VKMeIdent") = 0, 0, drvRow("VKMeIdent"))
                MeLookUp(1) = If(IsDBNull(drvRow("EKMeIdent")) OrElse drvRow("EKMeIdent") = 0, 0, drvRow("EKMeIdent"))
                MeLookUp(2) = If(IsDBNull(drvRow("BasisMeIdent")) OrElse drvRow("BasisMeIdent") = 0, 0, drvRow("BasisMeIdent"))
                MeLookUp(3) = If(IsDBNull(drvRow("LagerMeIdent")) OrElse drvRow("LagerMeIdent") = 0, 0, drvRow("LagerMeIdent"))
                MeStaffelAktiv = If(IsDBNull(drvRow("MeStaffelAktiv")) OrElse drvRow("MeStaffelAktiv") = 0, False, drvRow("MeStaffelAktiv"))
            Next

            ' Missing EK and Lager units fall back to the VK unit; the Basis unit has no fallback.
            If MeLookUp(1) = 0 Then MeLookUp(1) = MeLookUp(0)
            If MeLookUp(3) = 0 Then MeLookUp(3) = MeLookUp(0)


            ' With MeStaffelAktiv set, the article columns are discarded and each role is taken
            ' from the MeStaffel row whose flag (VKMe, EKMe, BasisMe, LagerMe) is True; if several
            ' rows carry the same flag, the last one wins.
            If MeStaffelAktiv Then
                For n = 0 To 3
                    MeLookUp(n) = 0
                Next

                drMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                For Each drvRow In drMeStaffel
                    If drvRow("VKMe") = True Then MeLookUp(0) = If(IsDBNull(drvRow("MEIdent")) OrElse drvRow("MEIdent") = 0, 0, drvRow("MEIdent"))
                    If drvRow("EKMe") = True Then MeLookUp(1) = If(IsDBNull(drvRow("MEIdent")) OrElse drvRow("MEIdent") = 0, 0, drvRow("MEIdent"))
                    If drvRow("BasisMe") = True Then MeLookUp(2) = If(IsDBNull(drvRow("MEIdent")) OrElse drvRow("MEIdent") = 0, 0, drvRow("MEIdent"))
                    If drvRow("LagerMe") = True Then MeLookUp(3) = If(IsDBNull(drvRow("MEIdent")) OrElse drvRow("MEIdent") = 0, 0, drvRow("MEIdent"))
                Next

                ' The same VK fallback for EK and Lager is applied to the staffel values.
                If MeLookUp(1) = 0 Then MeLookUp(1) = MeLookUp(0)
                If MeLookUp(3) = 0 Then MeLookUp(3) = MeLookUp(0)

            End If

            fctMeAlle = MeLookUp

        Catch ex As Exception
            ErrorStell = "Ermitteln aller Mengeneinheiten des aktuellen Datensatzes"
            strError = New String() {"modFunktionen", "fctMeAlle", Err.Number, Err.Description, "Fehler bei Ermittlung der Mengeneinheit"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
        'Für artikel die einzelnen Me-IndexWerte ermitteln

    End Function
    ''' <summary>
    ''' Returns one unit ident chosen by strMe ("VK", "EK", "BASIS" or "LAGER", in any case) from
    ''' the same sources as fctMeAlle, but with different fallbacks. EK and Lager fall back to VK
    ''' only when the column is DBNull, not when it is 0, and the staffel path has no fallback at
    ''' all. Unknown strMe values and exceptions give 0.
    ''' </summary>
    Public Function fctMe(ByVal dsArtikel As DataSet, ByVal dsMeStaffel As DataSet, ByVal strMe As String) As Int16
        'liest die Mengeneinheitennummern aus dem Button-Label aus

        Dim n As Integer
        Dim MeLookUp(4) As Int16
        Dim MeStaffelAktiv As Boolean
        Dim drArtikel As DataView
        Dim drMeStaffel As DataView
        Dim drvRow As DataRowView
        Dim strError() As String
        Dim ErrorStell As String

        Try
            For n = 0 To 3
                MeLookUp(n) = 0
            Next

            'Fetchen der gewünschten Mengeneinheit-ID

            drArtikel = New DataView(dsArtikel.Tables("Artikel"))

            For Each drvRow In drArtikel
                MeLookUp(0) = If(IsDBNull(drvRow("VKMeIdent")), 0, drvRow("VKMeIdent"))
                ' Here the VK value already read in the line above serves as the default, so a
                ' DBNull EK column takes the VK ident.
                MeLookUp(1) = If(IsDBNull(drvRow("EKMeIdent")), MeLookUp(0), drvRow("EKMeIdent"))
                MeLookUp(2) = If(IsDBNull(drvRow("BasisMeIdent")), 0, drvRow("BasisMeIdent"))
                MeLookUp(3) = If(IsDBNull(drvRow("LagerMeIdent")), MeLookUp(0), drvRow("LagerMeIdent"))
                MeStaffelAktiv = If(IsDBNull(drvRow("MeStaffelAktiv")), False, drvRow("MeStaffelAktiv"))
            Next

            If MeStaffelAktiv Then  'Wenn MeStaffeln aktiv sind, werden für das Lookup die Staffel-Mes geladen

                For n = 0 To 3
                    MeLookUp(n) = 0
                Next

                drMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                For Each drvRow In drMeStaffel
                    If drvRow("VKMe") = True Then MeLookUp(0) = drvRow("MEIdent")
                    If drvRow("EKMe") = True Then MeLookUp(1) = drvRow("MEIdent")
                    If drvRow("BasisMe") = True Then MeLookUp(2) = drvRow("MEIdent")
                    If drvRow("LagerMe") = True Then MeLookUp(3) = drvRow("MEIdent")
                Next
            End If

            ' ToUpper and Option Compare Text both make this selection case-insensitive.
            Select Case strMe.ToUpper
                Case "VK"
                    fctMe = MeLookUp(0)
                Case "EK"
                    fctMe = MeLookUp(1)
                Case "BASIS"
                    fctMe = MeLookUp(2)
                Case "LAGER"
                    fctMe = MeLookUp(3)
                Case Else
                    fctMe = 0
            End Select

        Catch ex As Exception
            ErrorStell = "Ermitteln bestimmter Mengeneinheiten des aktuellen Datensatzes"
            strError = New String() {"modFunktionen", "fctMe", Err.Number, Err.Description, "Fehler bei Ermittlung der Mengeneinheit"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
        'Für Artikel die einzelnen Indexwerte

    End Function

    ''' <summary>
    ''' Returns the factor converting MeIdentVon into MeIdentIn as FaktorVon / FaktorIn from MeAlle;
    ''' for instance, factors 1000 and 1 give 1000. Both units must belong to the same MeGruppe,
    ''' otherwise a message box is shown and 0 is returned. An ident that is not found contributes
    ''' factor 0 and an empty group.
    ''' </summary>
    Public Function fctMeUmrechnung(ByVal MeIdentVon As Int16, ByVal MeIdentIn As Int16) As Double
        'Umrechnungsfaktor holen + errechnen

        Dim drMeAlle As DataView
        Dim VonIndex, InIndex As Integer
        Dim dblVonFaktor, dblInFaktor As Double
        Dim VonType, InType As String
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctMeUmrechnung = 0

            dblVonFaktor = 0
            VonType = ""
            dblInFaktor = 0
            InType = ""
            drMeAlle = New DataView(dsCrossRefArtikel.Tables("MeAlle"))

            drMeAlle.Sort = "MeIdent"

            VonIndex = drMeAlle.Find(MeIdentVon)
            If VonIndex <> -1 Then
                dblVonFaktor = drMeAlle(VonIndex)("Faktor")
                VonType = drMeAlle(VonIndex)("MeGruppe")
            End If

            InIndex = drMeAlle.Find(MeIdentIn)
            If InIndex <> -1 Then
                dblInFaktor = drMeAlle(InIndex)("Faktor")
                InType = drMeAlle(InIndex)("MeGruppe")
            End If

            ' If neither ident is found, both groups are empty and equal, so 0 / 0 is evaluated,
            ' which for Double gives NaN rather than an exception.
            If VonType <> InType Then
                MessageBox.Show("Eine Umrechnung von der Gruppe " & VonType & vbCrLf & " in die Gruppe " & InType & " ist nicht möglich!", "Umrechnungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                fctMeUmrechnung = dblVonFaktor / dblInFaktor
            End If


        Catch ex As Exception
            ErrorStell = "Umrechnung der Mengeneinheit"
            strError = New String() {"modFunktionen", "fctMeUmrechnung", Err.Number, Err.Description, "Fehler bei der Umrechnung der Mengeneinheit"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Overload taking Short: FindRows collects all rows with the tax number, and the first whose
    ''' UmsatzsteuerVON to UmsatzsteuerBis range contains Datum, both ends inclusive, supplies the
    ''' rate. Returns 0 when none matches; after an exception the function value is never assigned,
    ''' so it is 0 as well.
    ''' </summary>
    Public Function fctUmsatzsteuersatz(ByVal UmsNummer As Short, ByVal Datum As Date) As Single
        'Liest den Umsatzsteuersatz aus der Steuersatztabelle

        Dim drUmsatzsteuerAlle As DataView
        Dim foundrows() As DataRowView
        Dim Umsatzsteuer As Single
        Dim strError() As String
        Dim ErrorStell As String

        Try
            Umsatzsteuer = 0
            drUmsatzsteuerAlle = New DataView(dsCrossRefArtikel.Tables("UmsatzsteuerAlle"))
            ' Sorting on UmsatzsteuerNummer is what allows FindRows to search by that column.
            drUmsatzsteuerAlle.Sort = "UmsatzsteuerNummer"
            foundrows = drUmsatzsteuerAlle.FindRows(UmsNummer)

            For Each row As DataRowView In foundrows
                If (Datum >= row("UmsatzsteuerVON") And Datum <= row("UmsatzsteuerBis")) Then
                    Umsatzsteuer = row("UmsatzsteuerSatz")
                    Exit For
                End If
            Next

            fctUmsatzsteuersatz = Umsatzsteuer

        Catch ex As Exception

            ErrorStell = "Ermitteln Umsatzsteuersatz"
            strError = New String() {"modFunktionen", "fctUmsatzsteuersatz", Err.Number, Err.Description, "Fehler bei der Umrechnung des Umsatzsteuersatzes"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

    ''' <summary>
    ''' Returns a name or label from dsDatenPool for an ident in the table "Artikel", "Adressen" or
    ''' "Lieferanten", matched case-insensitively through Option Compare Text. For Adressen and
    ''' Lieferanten, LangFormat chooses between LangName and KurzName. Unknown tables or idents give
    ''' an empty string.
    ''' </summary>
    Public Function fctDatenPoolNameBezeichnung(ByVal Tabelle As String, ByVal Ident As Integer, ByVal LangFormat As Boolean) As String
        'Liest aus dem DatenPool den langen oder kurzen Namen und die langen oder kurzen Bezeichnungen aus

        Dim foundArtikel As DataView
        Dim foundAdressen As DataView
        Dim foundLieferanten As DataView
        Dim foundIndex As Integer
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctDatenPoolNameBezeichnung = ""

            Select Case Tabelle
                Case "Artikel"
                    foundArtikel = New DataView(dsDatenPool.Tables("Artikel"))
                    foundArtikel.Sort = "ArtikelIdent"

                    ' Find compares Ident with ArtikelIdent, the sort key set just above, and
                    ' returns -1 when there is no such row.
                    foundIndex = foundArtikel.Find(Ident)

                    If foundIndex <> -1 Then
                        If LangFormat Then
                            fctDatenPoolNameBezeichnung = foundArtikel.Item(foundIndex)("KurzBezeichnung")
                        Else
                            fctDatenPoolNameBezeichnung = foundArtikel.Item(foundIndex)("KurzBezeichnung")
                        End If
                    End If
                Case "Adressen"
                    foundAdressen = New DataView(dsDatenPool.Tables("Adressen"))
                    foundAdressen.Sort = "AdressenIdent"

                    foundIndex = foundAdressen.Find(Ident)

                    If foundIndex <> -1 Then
                        If LangFormat Then
                            fctDatenPoolNameBezeichnung = foundAdressen.Item(foundIndex)("LangName")
                        Else
                            fctDatenPoolNameBezeichnung = foundAdressen.Item(foundIndex)("KurzName")
                        End If
                    End If

                Case "Lieferanten"
                    foundLieferanten = New DataView(dsDatenPool.Tables("Lieferanten"))
                    foundLieferanten.Sort = "LieferantenIdent"

                    foundIndex = foundLieferanten.Find(Ident)

                    If foundIndex <> -1 Then
                        If LangFormat Then
                            fctDatenPoolNameBezeichnung = foundLieferanten.Item(foundIndex)("LangName")
                        Else
                            fctDatenPoolNameBezeichnung = foundLieferanten.Item(foundIndex)("KurzName")
                        End If
                    End If
            End Select

        Catch ex As Exception
            ErrorStell = "DatenPool - Kurz- und LangName / -Bezeichnung"
            strError = New String() {"modFunktionen", "fctDatenPoolNameBezeichnung", Err.Number, Err.Description, "Auslesen der Kurz- und LangNamen / Bezeichnungen nicht möglich"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

    ''' <summary>
    ''' Builds a multi-line address joined by vbLf from the positional array Werte, of which only
    ''' indices 4 to 17 are read. The index-to-field mapping is fixed, so callers must fill Werte in
    ''' exactly that order with at least 18 elements. Long name lines are split at 40 characters,
    ''' and both the town's case and the last line depend on whether strStrasseNr equals
    ''' "DEUTSCHLAND".
    ''' </summary>
    Public Function fctFormatAdresseIntern(ByVal Werte() As Object) As String
        'Formatiert die Stamm- bzw. Alternativ-Adressdaten

        Dim strAdresse, Ort, Plz As String

        ' These assignments run before the Try, so a short array raises IndexOutOfRangeException,
        ' and a value that cannot be converted raises InvalidCastException. Both reach the caller
        ' directly instead of showing the error dialog.
        Dim hatPostfach As Boolean = Werte(4)
        Dim strPostfach As String = Werte(5)
        Dim strLand As String = Werte(6)

        '+ alle über rFadrAdresse zugewiesen
        Dim strOrt As String = Werte(7)
        Dim strBasis As String = Werte(8)
        Dim strBasis2 As String = Werte(9)
        Dim strSuch As String = Werte(10)
        Dim strPostLand As String = Werte(11)
        Dim strPostPlz As String = Werte(12)
        Dim strPostOrt As String = Werte(13)
        Dim sKz As String = Werte(14)
        Dim strPostfachOrt As String = Werte(15)
        ' Holds a Boolean that selects between the Postfach/sKz block and the
        ' strSuch/strPostLand/strPostPlz block below.
        Dim strAdressZusatz As Boolean = Werte(16)
        Dim strStrasseNr As String = Werte(17)

        Dim strError() As String
        Dim ErrorStell As String

        ' Line order of the result: trimmed strPostfach, the name lines, then either an optional
        ' "Postfach" line plus "sKz strPostOrt" or optional strSuch and strPostLand lines plus
        ' "strPostPlz strPostOrt". Unless strStrasseNr is "DEUTSCHLAND" in any case, strPostOrt is
        ' upper-cased and strStrasseNr is appended in upper case as the final line.
        strAdresse = ""

        Try

            ' IIf evaluates every branch, so each string must be non-Nothing even when its branch
            ' is unused; otherwise .Trim or .ToUpper throws, the Catch shows the error and "" is
            ' returned. If "Basis Basis2" exceeds 40 characters, for example 25 + 1 + 20 = 46, it
            ' is split over two lines; with hatPostfach the text "Ort Basis2 Basis" is tested
            ' instead and split before strBasis.
            strAdresse = IIf(Not hatPostfach, strPostfach.Trim, strPostfach.Trim) _
                         + IIf(Not hatPostfach,
                               IIf(Len(strBasis.Trim + " " + strBasis2.Trim) > 40, vbLf & strBasis.Trim & vbLf & strBasis2.Trim, vbLf & (strBasis.Trim + " " + strBasis2.Trim).Trim),
                               IIf(Len((strOrt.Trim + " " + strBasis2.Trim + " " + strBasis.Trim).Trim) > 40, vbLf & (strOrt.Trim + " " + strBasis2.Trim).Trim & vbLf & strBasis.Trim, vbLf & (strOrt.Trim + " " + strBasis2.Trim + " " + strBasis.Trim).Trim)) _
                         + IIf(strAdressZusatz,
                               IIf(Len(strPostfachOrt) > 0, vbLf & "Postfach " & strPostfachOrt, "") + vbLf + sKz + " " + IIf(strStrasseNr.ToUpper = "DEUTSCHLAND", strPostOrt, strPostOrt.ToUpper),
                               IIf(Len(strSuch) > 0, vbLf & strSuch, "") + IIf(Len(strPostLand) > 0, vbLf & strPostLand.Trim, "") + vbLf + strPostPlz + " " + IIf(strStrasseNr.ToUpper = "DEUTSCHLAND", strPostOrt, strPostOrt.ToUpper)) _
                         + IIf(strStrasseNr.ToUpper = "DEUTSCHLAND", "", vbLf & strStrasseNr.ToUpper)


        Catch ex As Exception
            ErrorStell = "Formatierung Adresse"

            strError = New String() {"modFunktionen", "fctFormatAdresse", Err.Number, Err.Description, "Fehler bei der Formatierung der Stamm- bzw. Alternativ-Adresse"}
            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

        Return strAdresse

    End Function

    ''' <summary>
    ''' Returns the label of a BuchungsArt ident from dsCrossRefZusatz, or an empty string when the
    ''' ident is not found or an error is reported.
    ''' </summary>
    Public Function fctReadBuchungsArt(ByVal BuchungsArt As Byte) As String
        'liest die Buchungsartbeschriftung aus

        Dim drBuchungsart As DataView
        Dim foundIndex As Integer
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctReadBuchungsArt = ""

            drBuchungsart = New DataView(dsCrossRefZusatz.Tables("BuchungsArten"))
            drBuchungsart.Sort = "BuchungsArtIdent"

            foundIndex = drBuchungsart.Find(BuchungsArt)

            ' Find returns -1 for a missing key, so any index of 0 or more is a valid row.
            If foundIndex > -1 Then
                fctReadBuchungsArt = drBuchungsart(foundIndex)("BuchungsArt")
            End If


        Catch ex As Exception
            ErrorStell = "Ermitteln der BuchungsArt in TextForm"
            strError = New String() {"modFunktionen", "fctReadBuchungsArt", Err.Number, Err.Description, "Fehler bei Ermittlung der BuchungsArt"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

    ''' <summary>
    ''' Reverse unit lookup: finds the MeIdent whose MeBezeichnung equals the given text in MeAlle
    ''' and returns 0 when none matches. If several units share a label, the view returns only one
    ''' of them.
    ''' </summary>
    Public Function fctLookupMe(ByVal MeBezeichnung As String) As Integer
        'liest die MeIdent zur Mengeneinheitbezeichnung aus

        Dim drBuchungsart As DataView
        Dim foundIndex As Integer
        Dim strError() As String
        Dim ErrorStell As String

        Try
            fctLookupMe = 0

            drBuchungsart = New DataView(dsCrossRefArtikel.Tables("MeAlle"))
            ' The view has to be sorted on the label column for Find to search by label.
            drBuchungsart.Sort = "MeBezeichnung"

            foundIndex = drBuchungsart.Find(MeBezeichnung)

            If foundIndex > -1 Then
                fctLookupMe = drBuchungsart(foundIndex)("MeIdent")
            End If


        Catch ex As Exception
            ErrorStell = "Ermitteln der BuchungsArt in TextForm"
            strError = New String() {"modFunktionen", "fctReadBuchungsArt", Err.Number, Err.Description, "Fehler bei Ermittlung der BuchungsArt"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function


    ''' <summary>
    ''' Adds tax to a net value and accepts the rate in two forms: values below 1 are fractions,
    ''' values of 1 and above are percentages. So 0.19 and 19 both turn a net of 100 into 119, while
    ''' 1 means 1 percent and 0.5 means 50 percent. A rate of 0 returns the input unchanged.
    ''' </summary>
    Public Function fctBrutto(ByVal Netto As Decimal, ByVal UmsatzsteuerSatz As Single) As Decimal
        'Rechnet den Wert anhand des Umsatzsteuerfaktors auf den Bruttowert

        Dim strError() As String

        Try

            If UmsatzsteuerSatz = 0 Then
                fctBrutto = Netto
            ElseIf UmsatzsteuerSatz < 1 Then
                fctBrutto = Netto * (1 + UmsatzsteuerSatz)
            Else
                ' Percentage branch: 100 * (1 + 19 / 100) = 119.
                fctBrutto = Netto * (1 + (UmsatzsteuerSatz / 100))
            End If

        Catch ex As Exception
            Dim ErrorStell As String = "Fehler bei der Berechnung des Bruttowertes"
            strError = New String() {"modFunktionen", "fctBrutto", Err.Number, Err.Description, "Fehler bei der Berechnung des Bruttowertes"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Inverse of fctBrutto with the same rate convention: 119 at 19, or at 0.19, gives 100; a rate
    ''' of 0 returns the input unchanged.
    ''' </summary>
    Public Function fctNetto(ByVal Brutto As Double, ByVal UmsSatz As Single) As Double
        'Rechnet den Wert anhand des Umsatzsteuerfaktors auf Netto

        Dim strError() As String

        Try

            If UmsSatz = 0 Then
                fctNetto = Brutto
            ElseIf UmsSatz < 1 Then
                fctNetto = Brutto / (1 + UmsSatz)
            Else
                ' Percentage branch: 119 / (1 + 19 / 100) = 100.
                fctNetto = Brutto / (1 + (UmsSatz / 100))
            End If

        Catch ex As Exception
            Dim ErrorStell As String = "Fehler bei der Berechnung des Nettowertes"
            strError = New String() {"modFunktionen", "fctNetto", Err.Number, Err.Description, "Fehler bei Berechnung des Nettowertes"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function


    ''' <summary>
    ''' Builds the Skonto text. It loads the Skonto row for SkontoIdent from dsCrossRefZusatz, with
    ''' up to four rate and period tiers, and computes the amount due and due date for each tier.
    ''' Then it picks the template by DokumentenArt and replaces its placeholders; the default 15
    ''' selects MaskenText. A BasisBetrag of 0 gives a fixed message for 15 and "" otherwise.
    ''' "Error" is returned when the rounding variant cannot apply, and Nothing after an exception.
    ''' </summary>
    Public Function fctSkontoText(ByVal SkontoIdent As Short, ByVal SkontobasisIdent As Byte, ByVal GesamtBetrag As Decimal, ByVal BasisBetrag As Decimal, ByVal AnzPos As Short, ByVal VonPos As Short, ByVal Datum As Date, Optional ByVal DokumentenArt As Byte = 15) As String

        '"Formatieren" eines Skonto-Textes für Angebot, Auftragsbestätigung, Rechnung, Gutschrift
        '-> Eintragen von Betrag nach Skonto, Satz, etc

        Dim dvSkonto As DataView
        Dim foundIndex As Integer

        Dim strSkontoBez, strMaskenText, strRechnungsText, strAngebotsText, strSkontoZusatz As String
        Dim arFrei As Boolean
        Dim sumrndkenner As SByte
        Dim sbZieltag As Short
        Dim dblSkontoBetrag(4) As Double
        Dim dcSkontoSatz(4) As Decimal
        Dim shSkontozeit(4) As Short
        Dim sbDatum(4) As DateTime

        Dim sbTemp As System.Text.StringBuilder
        Dim strSkontoBasis As String
        Dim strReturnValue As String = Nothing

        ' Tier arrays are used at indices 1 to 4 so that they line up with the column suffixes
        ' SkontoSatz1 to SkontoSatz4; index 0 stays unused.
        Dim sngSkontoSatz(4) As Single
        Dim shSkontoZeitraum(4) As Short

        Dim n As Integer

        Dim strError() As String
        Dim ErrorStell As String

        Try

            strSkontoBez = Nothing
            sngSkontoSatz = New Single(4) {}
            shSkontoZeitraum = New Short(4) {}


            strSkontoZusatz = Nothing

            strMaskenText = Nothing

            strAngebotsText = Nothing
            strRechnungsText = Nothing

            '''Abfragen auf dsCrossRefZusatz zum Holen der Skontosätze, -Zeiten, und -Texte

            dvSkonto = New DataView(dsCrossRefZusatz.Tables("Skontos"))
            dvSkonto.Sort = "SkontoIdent"
            foundIndex = dvSkonto.Find(SkontoIdent)

            ' If SkontoIdent is not found, all rates stay 0 and all texts Nothing, so the text is
            ' built from an empty template.
            If foundIndex <> -1 Then

                SkontoIdent = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoIdent")), 0, dvSkonto.Item(foundIndex)("SkontoIdent"))
                strSkontoBez = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoBezeichnung")), "", dvSkonto.Item(foundIndex)("SkontoBezeichnung"))
                sngSkontoSatz(1) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoSatz1")), 0, dvSkonto.Item(foundIndex)("SkontoSatz1"))
                shSkontoZeitraum(1) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoZeitraum1")), 0, dvSkonto.Item(foundIndex)("SkontoZeitraum1"))
                sngSkontoSatz(2) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoSatz2")), 0, dvSkonto.Item(foundIndex)("SkontoSatz2"))
                shSkontoZeitraum(2) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoZeitraum2")), 0, dvSkonto.Item(foundIndex)("SkontoZeitraum2"))
                sngSkontoSatz(3) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoSatz3")), 0, dvSkonto.Item(foundIndex)("SkontoSatz3"))
                shSkontoZeitraum(3) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoZeitraum3")), 0, dvSkonto.Item(foundIndex)("SkontoZeitraum3"))
                sngSkontoSatz(4) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoSatz4")), 0, dvSkonto.Item(foundIndex)("SkontoSatz4"))
                shSkontoZeitraum(4) = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoZeitraum4")), 0, dvSkonto.Item(foundIndex)("SkontoZeitraum4"))
                ' ZahlungsZiel is the number of days added to Datum for <ZZDatum>; SumRndKenner
                ' selects the rounding variant handled in the first tier.
                sbZieltag = IIf(IsDBNull(dvSkonto.Item(foundIndex)("ZahlungsZiel")), 0, dvSkonto.Item(foundIndex)("ZahlungsZiel"))
                sumrndkenner = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SumRndKenner")), 0, dvSkonto.Item(foundIndex)("SumRndKenner"))

                strMaskenText = IIf(IsDBNull(dvSkonto.Item(foundIndex)("MaskenText")), "", dvSkonto.Item(foundIndex)("MaskenText"))
                strRechnungsText = IIf(IsDBNull(dvSkonto.Item(foundIndex)("RechnungsText")), "", dvSkonto.Item(foundIndex)("RechnungsText"))
                strAngebotsText = IIf(IsDBNull(dvSkonto.Item(foundIndex)("AngebotsText")), "", dvSkonto.Item(foundIndex)("AngebotsText"))
                strSkontoZusatz = IIf(IsDBNull(dvSkonto.Item(foundIndex)("SkontoZusatz")), "", dvSkonto.Item(foundIndex)("SkontoZusatz"))

            End If


            '''''''''''''' Variaben initialisieren
            arFrei = False
            ' The tier loop that follows stops at the first rate of 0 unless SumRndKenner is
            ' non-zero; with rounding active, all four tiers are processed, and tiers 2 to 4 use
            ' the standard formula even when their rate is 0.
            ReDim dcSkontoSatz(4)
            ReDim dblSkontoBetrag(4)
            ReDim shSkontozeit(4)
            ReDim sbDatum(4)

            '''''''''''''' Skonto-Berechnungen ''''''''''''''''''''''''''''''''''''
            For n = 1 To 4
                'AK-Variante: <> "Brutto", "Netto", Satz = 0

                If sngSkontoSatz(n) = 0 And sumrndkenner = 0 Then Exit For

                'AK-Variante: Summenrundung
                If n = 1 And sumrndkenner > 0 Then
                    ' Rounding variant, first tier only: codes 1 to 5 map to rounding steps of 1,
                    ' 5, 10, 100 and 1000.
                    Dim shRndVal As Short = 0
                    Select Case sumrndkenner
                        Case 1
                            shRndVal = 1
                        Case 2
                            shRndVal = 5
                        Case 3
                            shRndVal = 10
                        Case 4
                            shRndVal = 100
                        Case 5
                            shRndVal = 1000
                    End Select

                    ' The total must exceed the step; otherwise "Error" is returned immediately
                    ' and no text is built.
                    If CDec(shRndVal) < GesamtBetrag Then

                        ' CLng rounds the total to the nearest whole number, and integer division
                        ' then cuts it down to a multiple of the step: 1234.56 with code 3 gives
                        ' 1235 \ 10 * 10 = 1230. dcSkontoSatz(1) stays 0, and arFrei keeps the
                        ' second loop from stopping at that zero rate.
                        dblSkontoBetrag(n) = Math.Round(CDec((CLng(GesamtBetrag) \ shRndVal) * shRndVal), 2)
                        sbDatum(n) = Datum.AddDays(shSkontoZeitraum(n))
                        arFrei = True
                        Continue For
                    Else
                        dblSkontoBetrag(n) = CDbl(GesamtBetrag)
                        arFrei = True

                        fctSkontoText = "Error"
                        Exit Function

                    End If
                End If

                'AK-Variante: Standard

                dcSkontoSatz(n) = CDec(sngSkontoSatz(n))
                ' Standard tier: the rate is applied to BasisBetrag, rounded to two decimals and
                ' subtracted from GesamtBetrag, so a total of 1190 with base 1000 at 2 percent
                ' gives 1190 - 20 = 1170. The due date is Datum plus the tier's days.
                dblSkontoBetrag(n) = CDbl(GesamtBetrag) - (Math.Round(CSng(BasisBetrag) * sngSkontoSatz(n) / 100, 2))
                shSkontozeit(n) = shSkontoZeitraum(n)
                sbDatum(n) = Datum.AddDays(shSkontozeit(n))

            Next

            sbTemp = New System.Text.StringBuilder
            ' DokumentenArt selects the template; values other than Rechnung, Angebot,
            ' Auftragsbestaetigung and 15 leave the builder empty, so the result can only be an
            ' empty text.
            Select Case DokumentenArt

                Case eSysBuchart.Rechnung
                    sbTemp.Append(strRechnungsText)
                Case eSysBuchart.Angebot, eSysBuchart.Auftragsbestaetigung
                    sbTemp.Append(strAngebotsText)
                Case 15
                    sbTemp.Append(strMaskenText)

            End Select

            ' A SkontobasisIdent of 2 writes "Brutto" into <VArt>; every other value writes
            ' "Netto".
            strSkontoBasis = IIf(SkontobasisIdent = 2, "Brutto", "Netto")
            strReturnValue = Nothing

            ' The replacement loop stops at the first zero rate unless the rounding variant ran.
            ' The unnumbered placeholders <SSatz>, <SBetrag>, <SZeit> and <SDatum> are consumed in
            ' the first pass and so always show tier 1; other tiers are reached only through
            ' numbered forms such as <SBetrag2>.
            For n = 1 To 4
                If dcSkontoSatz(n) = 0 And arFrei = False Then Exit For

                '+ Ersetzen der Daten im Satz in den Returnstring

                sbTemp = sbTemp.Replace("<VArt>", strSkontoBasis)

                ' The number of rate decimals comes from fctReadByte with the key
                ' "DefAnzDezSkontoSatz"; "N" formatting also inserts the current culture's group
                ' separators.
                sbTemp = sbTemp.Replace("<SSatz>", dcSkontoSatz(n).ToString("N" & fctReadByte("DefAnzDezSkontoSatz", "S"c, Nothing)))
                sbTemp = sbTemp.Replace("<SSatz" & n.ToString & ">", dcSkontoSatz(n).ToString("N" & fctReadByte("DefAnzDezSkontoSatz", "S"c, Nothing)))

                sbTemp = sbTemp.Replace("<SBetrag>", dblSkontoBetrag(n).ToString("N2"))
                sbTemp = sbTemp.Replace("<SBetrag" & n.ToString & ">", dblSkontoBetrag(n).ToString("N2"))

                sbTemp = sbTemp.Replace("<SZeit>", shSkontozeit(n).ToString)
                sbTemp = sbTemp.Replace("<SZeit" & n.ToString & ">", shSkontozeit(n).ToString)

                ' CStr writes the due date in the current culture's date form.
                sbTemp = sbTemp.Replace("<SDatum>", CStr(sbDatum(n)))
                sbTemp = sbTemp.Replace("<SDatum" & n.ToString & ">", CStr(sbDatum(n)))

            Next
            ' Placeholders that do not depend on a tier are replaced once, after the loop;
            ' <ZZDatum> is Datum plus ZahlungsZiel days.
            sbTemp = sbTemp.Replace("<BBetrag>", BasisBetrag.ToString("N2"))
            sbTemp = sbTemp.Replace("<GBetrag>", GesamtBetrag.ToString("N2"))
            sbTemp = sbTemp.Replace("<ZZTage>", sbZieltag.ToString)
            sbTemp = sbTemp.Replace("<ZZDatum>", CStr(Datum.AddDays(sbZieltag)))
            sbTemp = sbTemp.Replace("<RDatum>", CStr(Datum))
            sbTemp = sbTemp.Replace("<SBez>", strSkontoBez)
            sbTemp = sbTemp.Replace("<AnzPos>", AnzPos.ToString)
            sbTemp = sbTemp.Replace("<VonPos>", VonPos.ToString)

            sbTemp = sbTemp.Replace("<SZusatz>", strSkontoZusatz)
            '+ strBasisBetrag = "0,00" => Fehlermeldung wird angezeigt
            If BasisBetrag = 0 Then
                ' A zero base overrides everything built above: 15 gets a fixed message, and every
                ' other document type gets a blank text.
                Select Case DokumentenArt
                    Case 15
                        fctSkontoText = "Es liegt kein skontierfähiger Umsatz vor!"

                    Case Else
                        fctSkontoText = "" ' bei Skontotexte, wie Anzahlung und Storno immer leer, auch wenn es keinen skontierbaren Umsatz gibt

                End Select
                Exit Function

            End If
            ' Tier placeholders beyond the last processed tier are left in the text as they are.
            strReturnValue = sbTemp.ToString
            '+ Rückgabewert setzen
            fctSkontoText = strReturnValue

        Catch ex As Exception
            ErrorStell = "Fehler bei der Erstellung des Skonto-Textes"
            strError = New String() {"modFunktionen", "fctSkontoText", Err.Number, Err.Description, "Fehler bei Ermittlung des Skonto-Textes"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

    ''' <summary>
    ''' Hashes strWert with MD5 after appending a fixed suffix and returns the 16-byte digest as 32
    ''' upper-case hex characters without separators. The bytes come from Encoding.Default, which
    ''' depends on the platform, so the same non-ASCII input can hash differently where another
    ''' default encoding is in effect.
    ''' </summary>
    Public Function fctMakePWWithMD5(ByVal strWert As String) As String
        'Durch Anwendung des MD5-Algorithmus wird das Passwort als Hash erzeugt

        Dim PWValue As String = Nothing
        ' This suffix is appended to every input before hashing, so changing the literal changes
        ' every hash produced and earlier stored hashes would no longer match.
        Dim saltstring As String = "<PASSWORD_SALT>"
        Dim strError() As String
        Dim ErrorStell As String

        Try

            ' ComputeHash also stores the digest in objMD5.Hash, which is what the following step
            ' reads.
            Dim objMD5 As New MD5CryptoServiceProvider
            'im Obj steht jetzt der Hash-Faktor nach MD5-Anwendung
            objMD5.ComputeHash(System.Text.Encoding.Default.GetBytes(strWert & saltstring))
            'Umsetzung in Zeichenkette hexdezimal
            PWValue = BitConverter.ToString(objMD5.Hash)
            ' BitConverter.ToString writes dash-separated pairs such as "A1-B2"; removing the
            ' dashes gives the compact hex form.
            Return PWValue.Replace("-", "")


        Catch ex As Exception
            ErrorStell = "Problem bei der Erzeugung eines Passwortes"
            strError = New String() {"modFunktionen", "fctMakePWWithMD5", Err.Number, Err.Description, "Fehler bei Ermittlung der BuchungsArt"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

            'in irgendwelchen Fehlerfällen wird der Rückgabewert von objMD5.Hash zurückgegeben
            Return If(PWValue, "").Replace("-", "")

        End Try

    End Function

    ''' <summary>
    ''' Returns the same fixed string literal on every call.
    ''' </summary>
    Public Function fctPsWrt() As String
        '  Steuerung des Datenbankzugriffes
        '  Rückgabewert = Datenbank-Passwort

        Dim strError() As String
        Dim ErrorStell As String

        Try
            Return "<DB_PASSWORD>"

        Catch ex As Exception
            ErrorStell = "Problem beim Zugriff auf die Datenbank"
            strError = New String() {"modFunktionen", "Datenbank", Err.Number, Err.Description, "Fehler beim Zugriff auf die DB"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Reports whether any value in table Tabelle of ds was edited. The actions "DEL", "NEW" and
    ''' "COPY", in any case, count as changed at once. Otherwise every column of every row is
    ''' compared between its Current and Original versions. No difference gives False, and so does
    ''' any exception.
    ''' </summary>
    Public Function fctHatGeaendert(ByVal ds As DataSet, ByVal Tabelle As String, ByVal Aktion As String, Optional ByVal wert As String = "") As Boolean
        'Abfrage, ob der aktuelle Datensatz geändert worden ist.

        Try
            Dim Flag As Boolean = False
            Dim tmp As String = Nothing

            If Aktion = "DEL" Or Aktion = "NEW" Or Aktion = "COPY" Then
                fctHatGeaendert = True
                Exit Function
            End If

            ' A row in Added state has no Original version and a Deleted row has no Current one;
            ' reading either throws, and the Catch turns that into False.
            With ds.Tables(Tabelle)
                For Each r As DataRow In .Rows
                    For Each c As DataColumn In .Columns
                        tmp = " "
                        ' Both DBNull means unchanged, exactly one DBNull means changed; the empty
                        ' first branch simply moves on to the next column.
                        If IsDBNull(r(c.ColumnName, DataRowVersion.Current)) And IsDBNull(r(c.ColumnName, DataRowVersion.Original)) Then
                        ElseIf (IsDBNull(r(c.ColumnName, DataRowVersion.Current)) And Not IsDBNull(r(c.ColumnName, DataRowVersion.Original))) _
                        Or (Not IsDBNull(r(c.ColumnName, DataRowVersion.Current)) And IsDBNull(r(c.ColumnName, DataRowVersion.Original))) Then
                            fctHatGeaendert = True
                            Exit Function
                        Else
                            ' Late-bound <> on the two values; under Option Compare Text, string
                            ' values differing only in letter case count as equal.
                            If r(c.ColumnName, DataRowVersion.Current) <> r(c.ColumnName, DataRowVersion.Original) Then
                                fctHatGeaendert = True
                                Exit Function
                            End If
                        End If
                    Next
                Next
            End With

            ' Reaching here means no column differed; the function value was never set, so it is
            ' False.
            Exit Function

        Catch ex As Exception
            fctHatGeaendert = False

        End Try

    End Function

    ''' <summary>
    ''' BindingSource.EndEdit wie unter .NET, das dabei die in den Steuerelementen geänderten Werte in den Datensatz holt;
    ''' Mono's CurrencyManager tut das nicht.
    ''' </summary>
    Public Sub subEndEdit(ByVal bs As BindingSource)
        ' Each bound control's property is read late-bound with CallByName, compared as text with
        ' the bound field of the current row, and pushed with Binding.WriteValue only when they
        ' differ, so unchanged fields are not rewritten. Nothing is written when there is no
        ' current row or the property value is Nothing. bs.EndEdit comes after the loop so that
        ' the written values are part of the commit.
        For Each b As Binding In bs.CurrencyManager.Bindings
            Dim wert As Object = CallByName(b.Control, b.PropertyName, CallType.Get)
            ' Convert.ToString turns DBNull into an empty string, so an empty text box and a null
            ' field count as equal and no write happens.
            If bs.Current IsNot Nothing AndAlso wert IsNot Nothing _
                AndAlso Not String.Equals(Convert.ToString(wert), Convert.ToString(bs.Current(b.BindingMemberInfo.BindingField))) Then b.WriteValue()
        Next
        bs.EndEdit()
    End Sub

    ''' <summary>
    ''' Returns True when ds holds a row in ArtikelVarianten with that ident whose Sperre column is
    ''' False; any exception shows its message in a box and returns False.
    ''' </summary>
    Public Function fctArtikelVarianteAktiv(ByVal ds As DataSet, ByVal AVIdent As Integer) As Boolean
        'Prüft, ob die Artikelvariante vorhanden und nicht gesperrt ist

        Try
            Dim sellierbareArtikelvarianten As DataView = New DataView(ds.Tables("ArtikelVarianten"))

            ' Example: AVIdent 12 gives the filter "ArtikelvariantenIdent = 12 AND Sperre =
            ' False".
            sellierbareArtikelvarianten.RowFilter = "ArtikelvariantenIdent = " & AVIdent & " AND Sperre = False"

            If sellierbareArtikelvarianten.Count > 0 Then

                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

            Return False
        End Try

    End Function


    ''' <summary>
    ''' Converts a quantity between simple units of the article in bs.Current and returns a status
    ''' code. 0 means success with MengeNeu set, 10 means no VK unit (ErrorText set), and 11 means
    ''' the units are in different MeGruppe (MengeNeu 0). The start unit is VKMeIdent when Aktion is
    ''' "VK" and EKMeIdent otherwise; the stop unit is always LagerMeIdent. After an exception the
    ''' function value is 0 and MengeNeu keeps its previous value.
    ''' </summary>
    Public Function fctUmrechnungMeStandard(ByVal bs As BindingSource, ByVal ArtikelIdent As Integer, ByVal Aktion As String, ByVal Menge As Decimal, ByRef MengeNeu As Decimal, ByRef StartBezeichnung As String, ByRef StoppBezeichnung As String, ByRef ErrorText As String) As Integer
        'Umrechnung bei einfachen Mengeneinheiten

        Dim mSourceIdent, dbStart, dbStopp As Short
        Dim mDestinationIdent, mLagerIdent As Short
        Dim lookup() As String
        Dim lookupPotenz(), lookupWert() As Integer
        Dim dvMe As DataView
        Dim foundIndex As Integer
        Dim Zwischenwert As Decimal
        Dim strError() As String
        Dim ErrorStell As String

        Try

            '+ Basisdaten zuordnen

            mDestinationIdent = bs.Current("VKMeIdent")     'MengeneinheitIdentNummer Ziel
            ' A DBNull in any of these columns cannot convert to Short, so the exception ends in
            ' the Catch.
            mSourceIdent = bs.Current("EKMeIdent")          'MengeneinheitIdentNummer Quelle
            mLagerIdent = bs.Current("LagerMeIdent")         'MengeneinheitIdentNummer Lager

            '+ Error: Aktiv, aber ohne Sinn
            If mDestinationIdent = 0 Then
                ErrorText = "Verkaufs-Mengeneinheit ist leer!"
                fctUmrechnungMeStandard = 10
                Exit Function
            End If

            '+ Leere Felder als StandardMe übernehmen
            mSourceIdent = If(mSourceIdent = 0, mDestinationIdent, mSourceIdent)
            ' Empty EK and Lager units default to the VK unit, so with only a VK unit set both
            ' ends are equal and the quantity passes through unchanged.
            mLagerIdent = If(mLagerIdent = 0, mDestinationIdent, mLagerIdent)

            '+ MeKomplex - Eigenschaften der Me-Indizes ermittlen
            '+ Ausgehend von der VerkaufsMe oder EKMe

            dbStart = If(Aktion = "VK", mDestinationIdent, mSourceIdent)
            dbStopp = mLagerIdent

            ' Both labels are long labels from fctMengeneinheitText and are filled before any
            ' conversion, even when the conversion later fails.
            StartBezeichnung = fctMengeneinheitText(dbStart, True)
            StoppBezeichnung = fctMengeneinheitText(dbStopp, True)

            ' Index 0 describes the start unit and index 1 the stop unit: the MeGruppe plus a
            ' factor of BasisfaktorWert * 10 ^ BasisfaktorPotenz.
            ReDim lookup(1) 'Zum speichern der Me-Gruppe
            ReDim lookupPotenz(1)
            ReDim lookupWert(1)

            dvMe = New DataView(dsCrossRefArtikel.Tables("MeKomplex"))
            dvMe.Sort = "MeIdent"
            foundIndex = dvMe.Find(dbStart)

            ' A unit missing from MeKomplex leaves its slots at their initial values.
            If foundIndex <> -1 Then
                lookup(0) = If(IsDBNull(dvMe(foundIndex)("MeGruppe")), 0, dvMe(foundIndex)("MeGruppe"))
                lookupPotenz(0) = If(IsDBNull(dvMe(foundIndex)("BasisfaktorPotenz")), 0, dvMe(foundIndex)("BasisfaktorPotenz"))
                lookupWert(0) = If(IsDBNull(dvMe(foundIndex)("BasisfaktorWert")), 0, dvMe(foundIndex)("BasisfaktorWert"))
            End If

            foundIndex = dvMe.Find(dbStopp)

            If foundIndex <> -1 Then
                lookup(1) = If(IsDBNull(dvMe(foundIndex)("MeGruppe")), "", dvMe(foundIndex)("MeGruppe"))
                lookupPotenz(1) = If(IsDBNull(dvMe(foundIndex)("BasisfaktorPotenz")), 0, dvMe(foundIndex)("BasisfaktorPotenz"))
                lookupWert(1) = If(IsDBNull(dvMe(foundIndex)("BasisfaktorWert")), 0, dvMe(foundIndex)("BasisfaktorWert"))

            End If

            '+ Wenn der Start dem Zielwert entspricht
            If dbStart = dbStopp Then
                ' With the same unit at both ends, the quantity is returned as given, whatever the
                ' MeKomplex data says.
                MengeNeu = Menge
                fctUmrechnungMeStandard = 0
                Exit Function
            End If

            '+ Wenn Source und Destination nicht ident, dann Umrechnen, wenn MeGruppe gleich
            '+ von Start auf Stopp
            If Not (dbStart = dbStopp) And (lookup(0) = lookup(1)) Then

                ' The quantity is scaled to the common base by the start factor and back down by
                ' the stop factor, then rounded to three decimals: 2.5 with start Wert 1, Potenz 3
                ' and stop Wert 1, Potenz 0 gives 2.5 * 1000 / 1 = 2500.
                Zwischenwert = Menge * (lookupWert(0) * 10 ^ lookupPotenz(0))
                MengeNeu = Math.Round(Zwischenwert / (lookupWert(1) * 10 ^ lookupPotenz(1)), 3)

                fctUmrechnungMeStandard = 0
                Exit Function

            End If


            '+ Wenn Start und Stopp unterschiedlich und nicht umrechenbar
            MengeNeu = 0
            ' Units in different groups cannot be converted, so MengeNeu is reset to 0 and code 11
            ' signals the mismatch.
            fctUmrechnungMeStandard = 11
            Exit Function

        Catch ex As Exception
            ErrorStell = "Umrechnung der Standard-Mengeneinheiten"
            strError = New String() {"modFunktionen", "fctUmrechnungMeStandard", Err.Number, Err.Description, "Fehler bei der Umrechnung der Standard-Mengeneinheiten"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Converts a quantity along the chain in ds.Tables("MeStaffel"), where each row links unit
    ''' MeIdent to a next unit AnzahlMeIdentPro through the count Anzahl. Status codes: 0 success
    ''' with MengeNeu set, 20 no row flagged VKMe, 25 no chain between the two units. The target end
    ''' is the VK or EK unit depending on Aktion, the source end is the Lager unit, and missing EK
    ''' or Lager units fall back to VK.
    ''' </summary>
    Public Function fctUmrechnungMeStaffel(ByVal ds As DataSet, ByVal ArtikelIdent As Integer, ByVal Aktion As String, ByVal Menge As Decimal, ByRef MengeNeu As Decimal, ByRef StartBezeichnung As String, ByRef StoppBezeichnung As String, ByRef ErrorText As String) As Integer

        ' dbIdentNr counts the MeStaffel rows and bounds the number of chain steps; dbAnzStaffel
        ' counts the steps already taken.
        Dim dbAnzStaffel, dbIdentNr, lookup1 As Integer
        Dim intAnzahl, intAnzahlMeIdent, intAnzahlMeIdentPro As Integer
        Dim blnVKMe, blnEKMe, blnLagerMe As Boolean
        Dim mVKIdent, mEKIdent, mLagerIdent As Short
        Dim ProduktMenge As Decimal

        Dim StaffelVKAnzahl, StaffelEKAnzahl, StaffelLagerAnzahl As Decimal
        Dim StaffelVKParentIdent, StaffelEKParentIdent, StaffelLagerParentIdent As Integer
        Dim StaffelVKIdent, StaffelEKIdent, StaffelLagerIdent As Integer

        Dim mDestinationIdent, mSourceIdent As Short
        Dim mDestinationParentIdent, mSourceParentIdent, mDestinationProIdent, mSourceProIdent As Integer
        Dim mDestinationAnzahl, mSourceAnzahl As Decimal

        Dim mSuchIdent, mFundIdent, mFundProIdent As Short
        Dim mFundAnzahl As Decimal

        Dim dsStaffel As DataView
        Dim MengeEinheitenFlag As Boolean
        Dim strError() As String
        Dim ErrorStell As String

        Try
            '+ Feste Grundwerte setzen
            mVKIdent = 0
            StaffelVKAnzahl = 0
            StaffelVKParentIdent = 0
            StaffelVKIdent = 0
            mEKIdent = 0
            StaffelEKAnzahl = 0
            StaffelEKParentIdent = 0
            StaffelEKIdent = 0
            mLagerIdent = 0
            StaffelLagerAnzahl = 0
            StaffelLagerParentIdent = 0
            StaffelLagerIdent = 0

            mDestinationIdent = 0
            mDestinationAnzahl = 0
            mDestinationParentIdent = 0
            mDestinationProIdent = 0
            mSourceIdent = 0
            mSourceAnzahl = 0
            mSourceParentIdent = 0
            mSourceProIdent = 0

            '+Bei Mengeneinheit-Staffel wird der Aktive Umrechnungsfaktor aus der Datenbank gelesen.
            dbIdentNr = 0   'Anzahl der Datenbankzeilen
            dsStaffel = New DataView(ds.Tables("MeStaffel"))


            ' One pass over all rows picks, for each of the flags VKMe, EKMe and LagerMe, the last
            ' row carrying it, and counts every row in dbIdentNr.
            For Each row As DataRowView In dsStaffel

                lookup1 = If(IsDBNull(row("MeIdent")), 0, row("MeIdent"))
                intAnzahl = If(IsDBNull(row("Anzahl")), 0, row("Anzahl"))
                intAnzahlMeIdent = If(IsDBNull(row("AnzahlMeIdent")), 0, row("AnzahlMeIdent"))
                intAnzahlMeIdentPro = If(IsDBNull(row("AnzahlMeIdentPro")), 0, row("AnzahlMeIdentPro"))
                blnVKMe = If(IsDBNull(row("VKMe")), False, row("VKMe"))
                blnEKMe = If(IsDBNull(row("EKMe")), False, row("EKMe"))
                blnLagerMe = If(IsDBNull(row("LagerMe")), False, row("LagerMe"))

                If blnVKMe Then
                    mVKIdent = lookup1
                    StaffelVKAnzahl = intAnzahl
                    StaffelVKParentIdent = intAnzahlMeIdent
                    StaffelVKIdent = intAnzahlMeIdentPro
                End If

                If blnEKMe Then
                    mEKIdent = lookup1
                    StaffelEKAnzahl = intAnzahl
                    StaffelEKParentIdent = intAnzahlMeIdent
                    StaffelEKIdent = intAnzahlMeIdentPro
                End If

                If blnLagerMe Then
                    mLagerIdent = lookup1
                    StaffelLagerAnzahl = intAnzahl
                    StaffelLagerParentIdent = intAnzahlMeIdent
                    StaffelLagerIdent = intAnzahlMeIdentPro
                End If

                dbIdentNr = dbIdentNr + 1

            Next

            '+Ohne Verkaufs-Mengeneinheit ist keine Umrechnung möglich.

            If mVKIdent = 0 Then
                ' Without a VK unit, neither end can be fixed, so code 20 is returned before any
                ' label is filled.
                MengeNeu = 0
                fctUmrechnungMeStaffel = 20 ' "Keine Staffeln ausgewählt!"
                Exit Function
            End If

            '+ Wenn Einkaufs- oder Lager-Mengeneinheit leer ist, wird sie auf die Verkaufs-Mengeneinheit gelegt
            '+ Werte und Anzahlen werden ebenso übernommen.

            If mEKIdent = 0 Then
                ' The fallback copies all four values of the VK row, so both ends can start from
                ' the same unit.
                mEKIdent = mVKIdent
                StaffelEKAnzahl = StaffelVKAnzahl
                StaffelEKParentIdent = StaffelVKParentIdent
                StaffelEKIdent = StaffelVKIdent
            End If

            If mLagerIdent = 0 Then
                mLagerIdent = mVKIdent
                StaffelLagerAnzahl = StaffelVKAnzahl
                StaffelLagerParentIdent = StaffelVKParentIdent
                StaffelLagerIdent = StaffelVKIdent
            End If

            '+ Festsetzen der Ziel/Quell-Mengeneinheiten
            If Aktion = "VK" Then
                mDestinationIdent = mVKIdent
                mDestinationAnzahl = StaffelVKAnzahl
                mDestinationParentIdent = StaffelVKParentIdent
                mDestinationProIdent = StaffelVKIdent

            Else
                mDestinationIdent = mEKIdent
                mDestinationAnzahl = StaffelEKAnzahl
                mDestinationParentIdent = StaffelEKParentIdent
                mDestinationProIdent = StaffelEKIdent

            End If

            ' The Lager unit is always the source; only the destination switches with Aktion,
            ' which is "VK" or anything else for EK.
            mSourceIdent = mLagerIdent
            mSourceAnzahl = StaffelLagerAnzahl
            mSourceParentIdent = StaffelLagerParentIdent
            mSourceProIdent = StaffelLagerIdent

            ' StartBezeichnung receives the destination label and StoppBezeichnung the source
            ' label.
            StartBezeichnung = fctMengeneinheitText(mDestinationIdent, True)
            StoppBezeichnung = fctMengeneinheitText(mSourceIdent, True)

            ' Equal ends need no chain and return the quantity unchanged with code 0.
            If mDestinationIdent = mSourceIdent Then
                MengeNeu = Menge
                fctUmrechnungMeStaffel = 0
                Exit Function
            End If

            '+ Durchrechnen der Staffel, ausgehend von der Ziel-Mengeneinheit

            mSuchIdent = mDestinationIdent
            mFundIdent = 0
            mFundAnzahl = 0
            mFundProIdent = 0

            ProduktMenge = Menge
            MengeEinheitenFlag = False
            dbAnzStaffel = 0
            'DatenView-Objekt für den Index nutzen.
            Dim dv As DataView

            ' A second view sorted on MeIdent lets Find locate the row for each unit in the chain;
            ' with duplicate MeIdent values, Find yields only one of them.
            dv = New DataView(ds.Tables("MeStaffel"))
            dv.Sort = "MeIdent"

            ' First walk, from destination toward source: each step divides by the row's Anzahl
            ' and moves on to AnzahlMeIdentPro. With rows (MeIdent 5, Anzahl 12, Pro 3) and (3,
            ' 10, 2), destination 5, source 2 and Menge 240, it computes 240 / 12 = 20 at unit 3
            ' and then 20 / 10 = 2 at unit 2, the source, so MengeNeu = 2.
            Do
                Dim index As Integer

                index = dv.Find(mSuchIdent)
                If index <> -1 Then
                    ' Mengeneinheitenstaffel
                    mFundIdent = dv.Item(index)("MeIdent")
                    mFundAnzahl = dv.Item(index)("Anzahl")
                    mFundProIdent = dv.Item(index)("AnzahlMeIdentPro")
                End If


                ' An Anzahl of 0, or no row found on the first step, ends the walk before any
                ' division by zero.
                If mFundAnzahl = 0 Then Exit Do

                ProduktMenge = ProduktMenge / mFundAnzahl
                mSuchIdent = mFundProIdent


                ' Success is tested against the unit just reached, after the division, so the last
                ' row's count is always applied.
                If mFundProIdent = mSourceIdent Then
                    MengeNeu = ProduktMenge
                    MengeEinheitenFlag = True
                    fctUmrechnungMeStaffel = 0
                    Exit Function

                End If

                ' The walk is limited to as many steps as there are rows, so a cycle in the chain
                ' cannot loop forever.
                dbAnzStaffel = dbAnzStaffel + 1

                'Alle Staffelzeilen durchlaufen
                If dbIdentNr = dbAnzStaffel Then
                    Exit Do
                End If

            Loop

            '+ wenn nicht durchgerechnet werden kann, dann
            '+ Ausgangspunkt ist die Quell-Mengeneinheit
            If MengeEinheitenFlag = False Then

                ' Second walk, from source toward destination, multiplying by Anzahl instead; the
                ' found values are reset first so that stale values from the first walk cannot
                ' pass the zero test. With the rows above, source 5, destination 2 and Menge 2
                ' give 2 * 12 = 24 at unit 3 and 24 * 10 = 240 at unit 2.
                mFundIdent = 0
                mFundAnzahl = 0
                mFundProIdent = 0
                ProduktMenge = Menge
                dbAnzStaffel = 0

                mSuchIdent = mSourceIdent

                '+ Durchrechnen der Staffelmengen, von der Quellmenge
                Do
                    Dim index As Integer

                    index = dv.Find(mSuchIdent)

                    If index <> -1 Then
                        'Mengeneinheitenstaffel
                        mFundIdent = dv.Item(index)("MeIdent")
                        mFundAnzahl = dv.Item(index)("Anzahl")
                        mFundProIdent = dv.Item(index)("AnzahlMeIdentPro")
                    End If

                    If mFundAnzahl = 0 Then Exit Do
                    ' Multiplying here mirrors the division of the first walk, so the two
                    ' directions give consistent results for the same chain.
                    ProduktMenge = ProduktMenge * mFundAnzahl
                    mSuchIdent = mFundProIdent

                    If mFundProIdent = mDestinationIdent Then
                        MengeNeu = ProduktMenge
                        MengeEinheitenFlag = True
                        fctUmrechnungMeStaffel = 0
                        Exit Function
                    End If

                    dbAnzStaffel = dbAnzStaffel + 1

                    'Alle Staffelzeilen durchlaufen
                    If dbIdentNr = dbAnzStaffel Then
                        Exit Do
                    End If
                Loop
            End If

            '+ wenn keine Me-Millieu eingehalten wird
            If MengeEinheitenFlag = False Then
                ' Neither direction reached the other end within the row count, so MengeNeu is 0
                ' and code 25 is returned.
                MengeNeu = 0
                fctUmrechnungMeStaffel = 25
                Exit Function

            End If
        Catch ex As Exception
            ErrorStell = "Umrechnung der Standard-Mengeneinheiten"
            strError = New String() {"modFunktionen", "fctUmrechnungMeStaffel", Err.Number, Err.Description, "Fehler bei der Umrechnung der Staffel-Mengeneinheiten"}

            Call fctShowMessageError(strError, ErrorStell, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Function

End Module
