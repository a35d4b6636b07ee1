' Helpers that cut, fill and reformat text. Left and Right shorten a too-large length to the
' text's length, while fctBriefanredenChange fills the placeholders of each salutation template
' into a parallel copy table. The other functions join matched characters, turn "::" separated
' text into lines, and pad each version part to four digits.
Option Compare Text

Module modStringmanipulation

    Public Function Left(ByVal sText As String, ByVal nLen As Integer) As String
        'Returns the first few characters of a string.
        If nLen > sText.Length Then nLen = sText.Length
        ' Left("abc", 5) returns "abc", but a negative length still makes Substring throw.
        Left = sText.Substring(0, nLen)
    End Function

    Public Function Right(ByVal sText As String, ByVal nLen As Integer) As String
        'Returns the last few characters of a string.
        If nLen > sText.Length Then nLen = sText.Length
        Right = sText.Substring(sText.Length - nLen)
    End Function


#Region "Formatierungen und Bearbeitungen von Strings"

    ''' <summary>
    ''' A title that starts with "-" is blanked and any other title is kept. Row i of
    ''' CopyOfBriefanredenAPP receives row i of BriefanredenAPP, so the copy must have at least as
    ''' many rows; the function returns 1 either way.
    ''' </summary>
    Public Function fctBriefanredenChange(Optional ByVal strNachname As String = "", Optional ByVal strVorname As String = "", Optional ByVal strTitel As String = "")

        '-- Anredenersetzung: <Titel>, <Vorname>, <Nachname>
        '--

        strTitel = IIf(strTitel.IndexOf("-") <> 0, strTitel, "")

        For i As Integer = 0 To dsCrossRefAdressen.Tables("BriefanredenAPP").Rows.Count - 1
            Dim strBriefanrede As String = dsCrossRefAdressen.Tables("BriefanredenAPP").Rows(i).Item("Briefanrede")

            strBriefanrede = strBriefanrede.Replace("<Titel>", strTitel)
            strBriefanrede = strBriefanrede.Replace("<Vorname>", strVorname)
            strBriefanrede = strBriefanrede.Replace("<Nachname>", strNachname)
            strBriefanrede = strBriefanrede.Replace("  ", " ")
            ' Each pass halves runs of spaces, so four spaces become two and then one, while five
            ' become three and then two.
            strBriefanrede = strBriefanrede.Replace("  ", " ")

            dsCrossRefAdressen.Tables("CopyOfBriefanredenAPP").Rows(i).Item("Briefanrede") = strBriefanrede

        Next

        Return 1
    End Function

    Public Function fctArraywerteInString(Optional ByVal ArrayWerte As Char() = Nothing, Optional ByVal Zeichen As String = Nothing) As String


        If IsNothing(Zeichen) OrElse IsNothing(ArrayWerte) OrElse ArrayWerte.Length = 0 Then
            Return Nothing
        End If
        Dim IsFirst As Integer = 0
        Dim stzwInhalt As String = Nothing
        For Each MatrixSite As Char In ArrayWerte
            ' Keeps, in input order, the characters that occur in Zeichen and joins them with "
            ' ,": {'a','x','b'} with "ab" gives "a ,b", and no match gives Nothing.
            If Zeichen.IndexOf(MatrixSite) <> -1 Then
                If IsFirst = 0 Then
                    stzwInhalt = stzwInhalt & MatrixSite
                Else
                    stzwInhalt = stzwInhalt & " ," & MatrixSite
                End If
                IsFirst = IsFirst + 1
            End If
        Next
        Return stzwInhalt
    End Function

    Public Function fctTooltipText(ByVal strText) As String

        If String.IsNullOrEmpty(strText) Then Return CStr(strText)

        Dim Zeilen = Split(strText, "::")
        Dim i As Integer
        Dim zeile As String
        Dim CrLf As Char() = {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}
        i = 0
        fctTooltipText = Nothing
        For Each zeile In Zeilen
            i = i + 1
            ' Each piece loses CR, LF and tab at its ends (spaces stay), and pieces after the
            ' first are preceded by vbCrLf: "A::B" becomes "A", a new line, then "B".
            fctTooltipText = fctTooltipText & IIf(i > 1, vbCrLf & zeile.Trim(CrLf), zeile.Trim(CrLf))
        Next

    End Function


    Public Function fctVersionFormatiert(ByVal strVersion) As String

        If String.IsNullOrEmpty(strVersion) Then Return CStr(strVersion)

        Dim Zeilen = Split(strVersion, ".")
        Dim i As Integer
        Dim zeile As String, zeile2 As String
        i = 0
        fctVersionFormatiert = Nothing
        For Each zeile In Zeilen
            i = i + 1
            zeile2 = "0000" & zeile
            ' Each part is left-padded with zeros and its last four characters are kept, so
            ' "1.2.30" becomes "0001.0002.0030" and a part "12345" becomes "2345".
            fctVersionFormatiert = fctVersionFormatiert & IIf(i = 1, "" & zeile2.Substring(zeile2.Length - 4), "." & zeile2.Substring(zeile2.Length - 4))
        Next

    End Function

#End Region

End Module
