Option Compare Text

Imports System.Text

''' <summary>
''' The module holds no fields, so no state carries over between calls; each function either rereads
''' RTB.Rtf or works only on the string or StringBuilder it is given.
''' </summary>
Module modFormatRTB
    ''' <summary>
    ''' Liefert die zuletzt angeklickte Cursorposition in der Richtextbox
    ''' </summary>
    ''' <param name="RTB">Richtextbox</param>
    ''' <returns>Integer Cursorposition</returns>
    ''' <remarks>
    ''' Der letzte Mausposition/Cusor-Sprung wird in der RTB ermittelt. Überlappungen 
    ''' bei mehrfachem Auftreten von ev. "gleicher Formatposition" werden umgangen
    ''' und die richtige Position wird ermittelt!
    ''' </remarks>
    Public Function fctGetSeltextPosition(RTB As System.Windows.Forms.RichTextBox) As Integer
        Dim strBackcolorStd As String
        Dim strFarbPositionen As String
        Dim strFarb() As String
        Dim intFarbIndex As Integer
        Dim strFarb_Standard() As String
        Dim lngFarbNr As Integer
        Dim lngFarbPos As Integer
        Dim lng_Ende_colortbl As Integer
        Dim str_colortbl As String
        Dim str_colortbls As String
        Dim str_colortbl_Test As String
        Dim lng_colortbl_Test As Integer
        Dim lng_Anfang_colortbl As Integer
        Dim RTF As String
        Dim str_Rot As String
        Dim str_Blau As String
        Dim str_Gruen As String
        '
        Dim _cursorPos As Integer
        Dim _lenNew As Integer
        ' _lenOld and _lenNew are the RTF lengths taken just before and just after the back color
        ' change, and their difference is later subtracted from the marker position.
        Dim _lenOld As Integer
        Dim _selText As String
        Dim _selPos As String

        ' Zero is what the caller gets on every failure path and also when the back color is not
        ' found in the color table, so zero cannot be told apart from a real position 0.
        _cursorPos = 0
        Try
            ' One character must be selected so that the back color assignment below applies to
            ' exactly the character after the caret.
            RTB.SelectionLength = 1
            _selPos = RTB.SelectionStart
            _selText = RTB.SelectedText
            _lenOld = RTB.Rtf.Length
            ' Giving the selection the box's own back color leaves the visible text unchanged, but
            ' the regenerated RTF then carries an explicit \highlightN for that character, which
            ' serves as the marker searched for below.
            RTB.SelectionBackColor = RTB.BackColor
            _lenNew = RTB.Rtf.Length
            strBackcolorStd = Nothing
            strFarb_Standard = Nothing
            str_Rot = Nothing
            str_Gruen = Nothing
            str_Blau = Nothing
            str_colortbls = Nothing
            Try
                ' The back color is taken by its ARGB value, so a named color such as Window also
                ' prints as "Color [A=255, R=255, G=255, B=255]". Dropping the final "]" and
                ' splitting on "," yields " R=255" and so on, and Substring(3) skips " R=". The
                ' result is "\red255\green255\blue255".
                strBackcolorStd = Color.FromArgb(RTB.BackColor.ToArgb).ToString.TrimEnd("]"c)
                With strBackcolorStd
                    strFarb_Standard = .Split(",")
                    str_Rot = "\red" & strFarb_Standard(1).Substring(3)
                    str_Gruen = "\green" & strFarb_Standard(2).Substring(3)
                    str_Blau = "\blue" & strFarb_Standard(3).Substring(3)
                    ' The three parts are joined without separators because that is how an entry
                    ' appears between the semicolons of the RTF color table, which is what the
                    ' comparison in the loop expects.
                    str_colortbls = str_Rot & str_Gruen & str_Blau
                End With
            Catch ex As Exception
                ' Exit Function returns the function's own default value, 0, which matches
                ' _cursorPos here.
                MessageBox.Show("Lesen der Formatierung nicht möglich!", "Lesefehler")
                _cursorPos = 0
                Exit Function
            End Try
            RTF = RTB.Rtf
            ' If the RTF has no color table, IndexOf gives -1, the next IndexOf call throws for
            ' the negative start index, and the outer Catch returns 0.
            lng_Anfang_colortbl = RTF.IndexOf("{\colortbl")                               ' Anfang des RTF-Farbstrings
            lng_Ende_colortbl = RTF.IndexOf("}", lng_Anfang_colortbl)                          ' Ende des RTF-Farbstrings
            ' The closing brace is left out, so after splitting on ";" piece 0 is the "{\colortbl"
            ' header and piece i is color number i, because RTF counts the empty entry before the
            ' first semicolon as color 0; for "{\colortbl
            ' ;\red0\green0\blue0;\red255\green255\blue255;" a white back color yields number 2.
            str_colortbl = RTF.Substring(lng_Anfang_colortbl, lng_Ende_colortbl - lng_Anfang_colortbl)  ' Anfang+Ende zusammengesetzt
            strFarb = Split(str_colortbl, ";")                              ' Die im RTF-Kopf enthaltenen definierten Farben
            intFarbIndex = 0
            lngFarbNr = 0
            For Each str_colortbl_Test In strFarb
                ' The entry must match exactly, apart from letter case, so an entry that contains
                ' a space or a line break is not found.
                If str_colortbl_Test = str_colortbls Then
                    lngFarbNr = intFarbIndex
                    Exit For
                Else
                    intFarbIndex = intFarbIndex + 1
                End If
            Next
            ' Piece 0 is the table header and never equals a \red…\green…\blue string, so 0 here
            ' always means no match and the function returns 0.
            If lngFarbNr = 0 Then Exit Function
            lng_colortbl_Test = lngFarbNr
            strFarbPositionen = "\highlight" & lngFarbNr.ToString
            ' The first occurrence of \highlightN in the whole RTF is taken, and it is an index
            ' into the RTF markup, not into the plain text of the box.
            lngFarbPos = RTF.IndexOf(strFarbPositionen)
            ' The growth caused by the color change is subtracted: if the RTF grew from 800 to 830
            ' characters and the marker sits at index 500, the result is 470.
            _cursorPos = lngFarbPos - (_lenNew - _lenOld)
        Catch ex As Exception
            MessageBox.Show("Positionsbestimmung fehlgeschlagen", "Ermitteln Position")
            _cursorPos = 0
        End Try
        Return _cursorPos

    End Function
    ''' <summary>
    ''' Formatierung eines markierten Absatzes (Satzzeichen getrennt) lesen
    ''' </summary>
    ''' <param name="RTB">Textbox</param>
    ''' <param name="Kennung">Format-Kennung (Text qualifiziert)</param>
    ''' <param name="ST">Bereich des Absatzes ohne Formatierung</param>
    ''' <param name="SA">Markierungsstart (Cursorposition) in der Textbox</param>
    ''' <param name="FarbNr">Farbe für Absatz-Hervorhebung</param>
    ''' <param name="AEDaten">Daten für Absatzende und Anfang</param>
    ''' <param name="slDaten">Zeilenabstand-Daten</param>
    ''' <param name="sbDaten">Abstand-Davor-Daten</param>
    ''' <param name="saDaten">Abstand-Danach-Daten</param>
    ''' <param name="fiDaten">Einzugsstart-Daten</param>
    ''' <param name="liDaten">Links-Einzug-Daten</param>
    ''' <param name="riDaten">Rechts-Einzug-Daten</param>
    ''' <returns>Boolean</returns>
    Public Function fctFormatRead(ByRef RTB As System.Windows.Forms.RichTextBox,
                                  ByRef Kennung As String,
                                  ByRef ST As String,
                                  ByRef SA As Integer,
                                  ByRef FarbNr As Integer,
                                  ByRef AEDaten() As Object,
                                  ByRef slDaten() As Object,
                                  ByRef sbDaten() As Object,
                                  ByRef saDaten() As Object,
                                  ByRef fiDaten() As Object,
                                  ByRef liDaten() As Object,
                                  ByRef riDaten() As Object) As Boolean
        '
        Dim strBackcolorStd As String
        Dim strFarbPositionen As String
        Dim strFarb() As String
        Dim intFarbIndex As Integer
        Dim strFarb_Standard() As String
        Dim lngFarbNr As Integer
        Dim lngFarbPos As Integer
        Dim lng_Ende_colortbl As Integer
        Dim str_colortbl As String
        Dim str_colortbls As String
        Dim str_colortbl_Test As String
        Dim lng_Anfang_colortbl As Integer
        Dim lng_Anfang As Integer
        Dim lng_Ende As Integer
        Dim lng_ParAnfang As Integer
        Dim lng_ParEnde As Integer
        Dim lng_AbsatzAnfang As Integer
        Dim str_AbsatzAnfang As String
        Dim lng_AbsatzEnde As Integer
        Dim lng_PardAnfang As Integer
        Dim str_PardAnfang As String
        Dim lng_Pos As Integer
        Dim lng_FormatPos As Integer
        Dim str_RTF As String
        Dim lng_SL_Pos As Integer
        Dim str_SL As String
        Dim bol_SL As Boolean
        Dim lng_slmult1 As Integer
        Dim lng_slmult0 As Integer
        Dim lng_sb_Pos As Integer
        Dim str_sb As String
        Dim bol_sb As Boolean
        Dim lng_sa_Pos As Integer
        Dim str_sa As String
        Dim bol_sa As Boolean
        Dim lng_fi_Pos As Integer
        Dim str_fi As String
        Dim bol_fi As Boolean
        Dim lng_li_Pos As Integer
        Dim str_li As String
        Dim bol_li As Boolean
        Dim lng_ri_Pos As Integer
        Dim str_ri As String
        Dim bol_ri As Boolean
        Dim str_Rot As String
        Dim str_Blau As String
        Dim str_Gruen As String
        '
        Dim _selText As String

        '
        RTB.SelectionLength = 1
        ' SA is set before anything can fail, so the caller receives the plain-text caret position
        ' even when False is returned. The Daten arrays are written by index and must already hold
        ' at least 5 (AEDaten), 4 (slDaten) or 2 elements; a shorter array throws inside the last
        ' Try and leads to False.
        SA = RTB.SelectionStart

        _selText = RTB.SelectedText
        ' Same marker step as in fctGetSeltextPosition, but the RTF is read only afterwards, so
        ' every position this function returns refers to the RTF that already contains the marker.
        RTB.SelectionBackColor = RTB.BackColor
        '
        strBackcolorStd = Nothing
        strFarb_Standard = Nothing
        str_Rot = Nothing
        str_Gruen = Nothing
        str_Blau = Nothing
        str_colortbls = Nothing
        str_RTF = Nothing
        lngFarbPos = 0
        Try
            '
            ' Farbwert der Abschnitte nach der RTF-Definition finden
            '
            strBackcolorStd = Color.FromArgb(RTB.BackColor.ToArgb).ToString.TrimEnd("]"c)
            With strBackcolorStd
                strFarb_Standard = .Split(",")
                str_Rot = "\red" & strFarb_Standard(1).Substring(3)
                str_Gruen = "\green" & strFarb_Standard(2).Substring(3)
                str_Blau = "\blue" & strFarb_Standard(3).Substring(3)
                str_colortbls = str_Rot & str_Gruen & str_Blau
                '
                str_RTF = RTB.Rtf
                lng_Anfang_colortbl = str_RTF.IndexOf("{\colortbl")                               ' Anfang des RTF-Farbstrings
                lng_Ende_colortbl = str_RTF.IndexOf("}", lng_Anfang_colortbl)                          ' Ende des RTF-Farbstrings
                str_colortbl = str_RTF.Substring(lng_Anfang_colortbl, lng_Ende_colortbl - lng_Anfang_colortbl)  ' Anfang+Ende zusammengesetzt
                strFarb = Split(str_colortbl, ";")                              ' Die im RTF-Kopf enthaltenen definierten Farben
                intFarbIndex = 0
                lngFarbNr = 0
                For Each str_colortbl_Test In strFarb
                    If str_colortbl_Test = str_colortbls Then
                        lngFarbNr = intFarbIndex
                        Exit For
                    Else
                        intFarbIndex = intFarbIndex + 1
                    End If
                Next
                ' With no matching color the function returns its default False, shows no message
                ' and leaves FarbNr unchanged.
                If lngFarbNr = 0 Then Exit Function
                ' FarbNr is the color number that fctResetBC later searches for as \highlightN
                ' when stripping the marker.
                FarbNr = lngFarbNr
                strFarbPositionen = "\highlight" & lngFarbNr.ToString

                '
                ' Den Anfang des Absatzes bestimmen
                '
                lngFarbPos = str_RTF.IndexOf(strFarbPositionen)
            End With
        Catch ex As Exception
            MessageBox.Show("Cursor-Bestimmung nicht möglich!" &
                            vbCrLf & vbCrLf &
                            "Bitte den Cursor versetzen", "Lesefehler")
            Return False
        End Try

        lng_AbsatzAnfang = 0
        str_AbsatzAnfang = Nothing
        lng_PardAnfang = 0
        str_PardAnfang = Nothing
        Try
            lng_Pos = lngFarbPos
            ' Walks backward one character at a time from the marker. Every "\par" plus CRLF that
            ' is passed overwrites the start, so the stored value is the earliest such \par
            ' between the marker and the stopping point.
            While lng_Pos >= 0
                If str_RTF.Substring(lng_Pos, 5) = "\pard" Then
                    lng_PardAnfang = lng_Pos
                    str_PardAnfang = "\pard"
                End If
                If str_RTF.Substring(lng_Pos, 6) = "\par" & vbCrLf Then
                    lng_AbsatzAnfang = lng_Pos
                    str_AbsatzAnfang = "\par"
                End If
                ' The stop test comes after both records, so the position of the nearest preceding
                ' \pard is saved before the loop exits.
                If str_RTF.Substring(lng_Pos, 5) = "\pard" Then
                    Exit While
                End If
                ' The ";}" that closes a header table such as the color table marks the end of the
                ' header, so the scan never runs back into it.
                If str_RTF.Substring(lng_Pos, 2) = ";}" Then
                    Exit While
                End If
                lng_Pos = lng_Pos - 1
            End While
            ' If no \par was passed and the scan stopped at ";}", the paragraph is taken to start
            ' at the end of the header. If the scan stopped at \pard, the \par start stays 0 and
            ' Nothing, and the \pard data is used instead.
            If lng_AbsatzAnfang = 0 AndAlso str_RTF.Substring(lng_Pos, 2) = ";}" Then
                lng_AbsatzAnfang = lng_Pos
                str_AbsatzAnfang = ";}"
            End If
        Catch ex As Exception
            MessageBox.Show("Absatzanfang nicht gefunden" &
                            vbCrLf & vbCrLf &
                            "Bitte mit neuer Cursorposition" & vbCrLf &
                            "nochmals aufrufen", "Fehler")
            Return False
        End Try
        '
        lng_AbsatzEnde = 0
        lng_Pos = 0
        Try
            ' The forward search starts just past the \par start text, or past the \pard when no
            ' \par start was found. If neither was found, str_PardAnfang is Nothing, .Length
            ' throws, and False is returned.
            If lng_AbsatzAnfang = 0 Then
                lng_Anfang = lng_PardAnfang + str_PardAnfang.Length
            Else
                lng_Anfang = lng_AbsatzAnfang + str_AbsatzAnfang.Length
            End If
            ' The first "\par" plus CRLF after the start ends the paragraph. If none follows,
            ' Substring eventually runs past the end of the text, throws, and the function reports
            ' the error and returns False.
            For lng_Pos = lng_Anfang To str_RTF.Length
                If str_RTF.Substring(lng_Pos, 6) = "\par" & vbCrLf Then
                    lng_AbsatzEnde = lng_Pos
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Absatzende nicht gefunden" &
                            vbCrLf & vbCrLf &
                            "Bitte mit neuer Cursorposition" & vbCrLf &
                            "nochmals aufrufen", "Fehler")
            Return False
        End Try
        '
        ' Formatierung lesen
        '
        Try
            lng_sb_Pos = 0
            str_sb = ""
            bol_sb = False
            lng_sa_Pos = 0
            str_sa = ""
            bol_sa = False
            lng_slmult1 = 0
            lng_slmult0 = 0
            lng_SL_Pos = 0
            str_SL = ""
            bol_SL = False
            lng_fi_Pos = 0
            str_fi = ""
            bol_fi = False
            lng_li_Pos = 0
            str_li = ""
            bol_li = False
            lng_ri_Pos = 0
            str_ri = ""
            bol_ri = False
            ' Starting at a huge value means that when the paragraph has no \line, the \sb and \sa
            ' conditions further down always pass.
            lng_ParEnde = 999999999
            lng_FormatPos = 0
            ' Here \pard takes precedence over \par, which is the reverse of the choice above, so
            ' the format scan also covers the control words written after \pard even when a \par
            ' start lies between them and the marker.
            If lng_PardAnfang > 0 Then
                lng_ParAnfang = lng_PardAnfang + str_PardAnfang.Length
            Else
                lng_ParAnfang = lng_AbsatzAnfang + str_AbsatzAnfang.Length
            End If
            lng_Ende = lng_AbsatzEnde
            ' Scanning runs backward from the paragraph end, and each flag is set only once, so
            ' for each control word the value kept is its last occurrence in the paragraph;
            ' lng_ParEnde, by contrast, ends up at the earliest \line.
            For lng_FormatPos = lng_Ende To lng_ParAnfang Step -1
                If str_RTF.Substring(lng_FormatPos, 5) = "\line" Then
                    lng_ParEnde = lng_FormatPos
                End If
                ' "\sl" also matches the start of "\slmult"; fctReadFormatWert then reads "mult0"
                ' or "mult1", which is not numeric, so it returns "" and bol_SL stays False at
                ' that position.
                If bol_SL = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\sl" Then          ' Zeilenabstand ermitteln
                    lng_SL_Pos = lng_FormatPos
                    ' The value is read from just after the three-character word; for
                    ' "\fi-360\li720 " this yields "-360" for \fi and "720" for \li.
                    str_SL = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_SL.Length > 0 Then
                        bol_SL = True
                    End If
                ElseIf bol_sb = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\sb" Then   ' Abstand Davor ermitteln
                    lng_sb_Pos = lng_FormatPos
                    str_sb = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_sb.Length > 0 Then
                        bol_sb = True
                    End If
                ElseIf bol_sa = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\sa" Then   ' Abstand Danach ermitteln
                    lng_sa_Pos = lng_FormatPos
                    str_sa = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_sa.Length > 0 Then
                        bol_sa = True
                    End If
                ElseIf str_RTF.Substring(lng_FormatPos, 8) = "\slmult1" Then                      ' Zeilenabstand-Multiplikator
                    lng_slmult1 = lng_FormatPos
                ElseIf str_RTF.Substring(lng_FormatPos, 8) = "\slmult0" Then                      ' Zeilenabstand-Multiplikator
                    lng_slmult0 = lng_FormatPos
                ElseIf bol_fi = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\fi" Then   ' Einzugstart ermitteln
                    lng_fi_Pos = lng_FormatPos
                    str_fi = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_fi.Length > 0 Then
                        bol_fi = True
                    End If
                ElseIf bol_li = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\li" Then   ' Links-Einzug ermitteln
                    lng_li_Pos = lng_FormatPos
                    str_li = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_li.Length > 0 Then
                        bol_li = True
                    End If
                ElseIf bol_ri = False AndAlso str_RTF.Substring(lng_FormatPos, 3) = "\ri" Then   ' Rechts-Einzug ermitteln
                    lng_ri_Pos = lng_FormatPos
                    str_ri = fctReadFormatWert(str_RTF, lng_FormatPos + 3)                      ' Format-Wert holen
                    If str_ri.Length > 0 Then
                        bol_ri = True
                    End If
                End If
            Next
            ' Kennung wraps the single selected character in \highlight1 and \highlight0, each
            ' followed by the space that ends an RTF control word; it uses the fixed number 1, not
            ' FarbNr.
            Kennung = "\highlight1 " & _selText & "\highlight0 "
            ST = _selText
            ' AEDaten entries 0 to 4 are in the same order as fctRTBFormatierung's parameters
            ' _par_StartPos, _par_Startwert, _pard_StartPos, _pard_StartWert and _par_EndePos.
            AEDaten(0) = lng_AbsatzAnfang                      ' Absatzanfang-Pos
            AEDaten(1) = str_AbsatzAnfang                      ' Absatzanfang-Text
            AEDaten(2) = lng_PardAnfang                        ' Paragraph-Anfang-Pos
            AEDaten(3) = str_PardAnfang                        ' Paragraph-Anfang-Text
            AEDaten(4) = lng_AbsatzEnde                        ' Absatzende-Pos
            ' Format-Daten-Eintrag, wenn gefunden
            If bol_SL = True Then
                slDaten(0) = lng_SL_Pos                        ' Zeilenabstand-Pos
                slDaten(1) = str_SL                            ' Zeilenabstand-Text
                slDaten(2) = lng_slmult1                       ' Pos von \slmult1
                slDaten(3) = lng_slmult0                       ' Pos von \slmult0
            Else
                slDaten(0) = 0                                 ' Zeilenabstand-Pos
                slDaten(1) = ""                                ' Zeilenabstand-Text
                slDaten(2) = 0                                 ' Pos von \slmult1
                slDaten(3) = 0                                 ' Pos von \slmult0
            End If
            ' Space-before and space-after are reported only when they lie before the first \line
            ' of the paragraph; otherwise they count as not present.
            If bol_sb = True And lng_ParEnde > lng_sb_Pos Then
                sbDaten(0) = lng_sb_Pos                        ' Abstand Davor-Pos
                sbDaten(1) = str_sb                            ' Abstand Davor-Text
            Else
                sbDaten(0) = 0                                 ' Abstand Davor-Pos
                sbDaten(1) = ""                                ' Abstand Davor-Text
            End If
            If bol_sa = True And lng_ParEnde > lng_sa_Pos Then
                saDaten(0) = lng_sa_Pos                         ' Abstand Danach-Pos
                saDaten(1) = str_sa                             ' Abstand Danach-Text
            Else
                saDaten(0) = 0                                  ' Abstand Danach-Pos
                saDaten(1) = ""                                 ' Abstand Danach-Text
            End If
            If bol_fi = True Then
                fiDaten(0) = lng_fi_Pos                         ' Einzug-Pos
                fiDaten(1) = str_fi                             ' Einzug-Text
            Else
                fiDaten(0) = 0                                  ' Einzug-Pos
                fiDaten(1) = ""                                 ' Einzug-Text
            End If
            If bol_li = True Then
                liDaten(0) = lng_li_Pos                         ' Links-Einzug-Pos
                liDaten(1) = str_li                             ' Links-Einzug-Text
            Else
                liDaten(0) = 0                                  ' Links-Einzug-Pos
                liDaten(1) = ""                                 ' Links-Einzug-Text
            End If
            If bol_ri = True Then
                riDaten(0) = lng_ri_Pos                         ' Rechts-Einzug-Pos
                riDaten(1) = str_ri                             ' Rechts-Einzug-Text
            Else
                riDaten(0) = 0                                  ' Rechts-Einzug-Pos
                riDaten(1) = ""                                 ' Rechts-Einzug-Text
            End If
            ' Assigning the string read above keeps the marker in the box, so the returned
            ' positions refer to the RTF that has just been set.
            RTB.Rtf = str_RTF
        Catch ex As Exception
            MessageBox.Show("Keine Formatierung gefunden!" &
                            vbCrLf & vbCrLf &
                            "Bitte mit neuer Cursor-Position" & vbCrLf &
                            "erneut aufrufen", "Lesefehler")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Format-Zeichen mit Format-Wert im RTF-Text eines Absatzes einfügen, ändern oder entfernen
    ''' </summary>
    ''' <param name="sb">StringBuilder des RTF-Textes</param>
    ''' <param name="Format_Zeichen">Format-Zeichen (z.B. \sb)</param>
    ''' <param name="Format_Pos">Position des vorhandenen Format-Zeichens (0 = nicht vorhanden)</param>
    ''' <param name="Format_Wert">Neuer Format-Wert</param>
    ''' <param name="Format_Wert_Alt">Bisheriger Format-Wert</param>
    ''' <param name="_par_StartPos">Position des Absatzanfangs</param>
    ''' <param name="_par_Startwert">Text des Absatzanfangs</param>
    ''' <param name="_pard_StartPos">Position des Paragraph-Anfangs</param>
    ''' <param name="_pard_StartWert">Text des Paragraph-Anfangs</param>
    ''' <param name="_par_EndePos">Position des Absatzendes</param>
    ''' <param name="Ret">Ob ausgeführt oder nicht</param>
    ''' <returns>Der geänderte StringBuilder</returns>
    Public Function fctRTBFormatierung(sb As StringBuilder,
                                       Format_Zeichen As String,
                                       Format_Pos As Integer,
                                       Format_Wert As String,
                                       Format_Wert_Alt As String,
                                       _par_StartPos As Integer,
                                       _par_Startwert As String,
                                       _pard_StartPos As Integer,
                                       _pard_StartWert As String,
                                       _par_EndePos As Integer,
                                       ByRef Ret As Boolean) As StringBuilder
        ' StringBuilder is a reference type, so sbNeu is the caller's builder itself; every edit
        ' changes the caller's object, and the returned value is that same object.
        Dim sbNeu As StringBuilder = sb
        Try
            Dim bolEingefuegt As Boolean = False
            ' When the \pard lies before the paragraph start, the word is always inserted right
            ' after the start text, whatever Format_Pos and Format_Wert hold; with _par_StartPos
            ' 120 and "\par" as start text, "\sb240" goes in at index 124.
            If _pard_StartPos < _par_StartPos Then
                ' Inserting shifts every later position by the inserted length, so positions taken
                ' before this call that lie beyond the edit point no longer match.
                sbNeu.Insert(_par_StartPos + _par_Startwert.Length, Format_Zeichen & Format_Wert)
                Ret = True
                bolEingefuegt = True
            End If
            If Not bolEingefuegt Then
                ' CInt throws on text that is not numeric, including "", and because And evaluates
                ' both sides this also happens when Format_Pos is 0; the Catch then sets Ret to
                ' False and returns sb.
                If Format_Pos > 0 And CInt(Format_Wert) = 0 Then
                    ' The old word and its value are removed as one unit: at Format_Pos 300 with
                    ' "\sb" and old value "240", six characters are removed starting at 300.
                    sbNeu.Remove(Format_Pos, Format_Zeichen.Length + Format_Wert_Alt.Length)
                    Ret = True
                ElseIf Format_Pos = 0 And CInt(Format_Wert) <> 0 Then
                    ' A new word goes after the \pard when one is known, otherwise after the
                    ' paragraph start text.
                    If _pard_StartPos > 0 Then
                        sbNeu.Insert(_pard_StartPos + _pard_StartWert.Length, Format_Zeichen & Format_Wert)
                        Ret = True
                    Else
                        sbNeu.Insert(_par_StartPos + _par_Startwert.Length, Format_Zeichen & Format_Wert)
                        Ret = True
                    End If
                Else
                    ' This Replace overload changes only text inside the given span, so "\sb240"
                    ' becomes "\sb360" at position 300 and identical text elsewhere is left alone.
                    sbNeu.Replace(Format_Zeichen & Format_Wert_Alt, Format_Zeichen & Format_Wert, Format_Pos, Format_Zeichen.Length + Format_Wert_Alt.Length)
                    Ret = True
                End If
            End If
            ' Every branch above sets Ret to True, so Ret is False only when an exception was
            ' caught.
            fctRTBFormatierung = sbNeu
        Catch ex As Exception
            Ret = False
            fctRTBFormatierung = sb
        End Try
    End Function
    ''' <summary>
    ''' Format-Wert nach Format-Zeichen aus dem RTF-Text eines Absatzes lesen.
    ''' </summary>
    ''' <param name="strText">RTF String des Absatzes</param>
    ''' <param name="intStart">Start Position nach Format-Zeichen</param>
    ''' <param name="bolNumerisch">Numerischen Format-Wert erwarten oder Textausgabe anstatt</param>
    ''' <returns>Den Format-Wert als String</returns>
    ''' <remarks>Formartzeichen werden als Kennzeichnung markiert</remarks>
    Public Function fctReadFormatWert(strText As String, intStart As Integer, Optional bolNumerisch As Boolean = True) As String
        fctReadFormatWert = ""
        Dim i As Integer
        Dim PosE As Integer = 0
        i = 0
        Try
            ' i stops at the first space or backslash after intStart, and that character is
            ' excluded from the value; in "\sb240\sa120" read from after "\sb", this gives "240".
            For i = intStart To strText.Length
                ' If neither delimiter appears before the end of the text, Substring at index
                ' strText.Length throws and the Catch returns "".
                If strText.Substring(i, 1) = " " Then
                    PosE = i
                    Exit For
                End If
                If strText.Substring(i, 1) = "\" Then
                    PosE = i
                    Exit For
                End If
            Next
            If bolNumerisch Then
                ' IsNumeric is False for "", so a control word followed directly by its delimiter
                ' yields "", and signed values such as "-360" pass.
                If IsNumeric(strText.Substring(intStart, i - intStart)) Then
                    fctReadFormatWert = strText.Substring(intStart, i - intStart)
                Else
                    fctReadFormatWert = ""
                End If
            Else
                ' With bolNumerisch False, the raw text up to the delimiter is returned unchecked.
                fctReadFormatWert = strText.Substring(intStart, i - intStart)
            End If
        Catch ex As Exception
            fctReadFormatWert = ""
        End Try
    End Function
    ''' <summary>
    ''' Background-Colorization ausschalten für alle definierten Highlights für bestimmten Absatzbereich
    ''' </summary>
    ''' <param name="AbsatzStart">Pos ab wo im StringBuilder ein Absatz
    '''  mit der Farbnummer ändern</param>
    ''' <param name="FarbNr">Nr. der Farbe, die in den Highlight-Einträgen vorkommt</param>
    ''' <param name="SB">StringBuilder des RTB</param>
    ''' <returns>Boolean ob ausgeführt oder nicht</returns>
    ''' <remarks>
    ''' Funktion nur zulässig wenn StringBuilder des RTB übergeben wird
    ''' und nicht die Rtf-Eigenschaft (.Rtf) des RTB aus Performance-Gründen
    ''' </remarks>
    Public Function fctResetBC(AbsatzStart As Integer, FarbNr As Integer, ByRef SB As StringBuilder) As Boolean
        Dim _hl0 As String
        Dim _hln As String
        Dim _ru As String
        Dim _pos As Integer

        Try
            ' "\highlightN" is only matched when followed by a space or a backslash, so searching
            ' for color 2 does not hit "\highlight21".
            _hln = "\highlight" & FarbNr.ToString
            _hl0 = "\highlight0"
            ' The edits are made on a string copy, and the result is handed back as a new
            ' StringBuilder through the ByRef parameter, so any other reference to the old builder
            ' keeps the old text.
            _ru = SB.ToString
            _pos = 0
            ' Removes the first "\highlightN " at or after AbsatzStart together with the space
            ' that ends it; an AbsatzStart outside the string makes IndexOf throw, which leads to
            ' the message and False.
            If _ru.IndexOf(_hln & " ", AbsatzStart) >= 0 Then
                Dim posN As Integer = _ru.IndexOf(_hln & " ", AbsatzStart)
                _pos = posN
                _ru = _ru.Remove(posN, _hln.Length + 1)
            End If
            ' The backslash form removes only the word and keeps the backslash that begins the
            ' following control word; one occurrence of each form can be removed.
            If _ru.IndexOf(_hln & "\", AbsatzStart) >= 0 Then
                Dim posN As Integer = _ru.IndexOf(_hln & "\", AbsatzStart)
                _pos = posN
                _ru = _ru.Remove(posN, _hln.Length)
            End If
            ' _pos is where \highlightN was removed, or 0 if none was found, in which case the
            ' search starts at the beginning of the text. For example, "\highlight2 x\highlight0
            ' y" becomes "xy".
            If _ru.IndexOf(_hl0 & " ", _pos) >= 0 Then
                Dim posN As Integer = _ru.IndexOf(_hl0 & " ", _pos)
                _ru = _ru.Remove(posN, _hl0.Length + 1)
            End If
            If _ru.IndexOf(_hl0 & "\", _pos) >= 0 Then
                Dim posN As Integer = _ru.IndexOf(_hl0 & "\", _pos)
                _ru = _ru.Remove(posN, _hl0.Length)
            End If
            Dim sbn As New StringBuilder(_ru)
            SB = sbn
            Return True
        Catch ex As Exception
            MessageBox.Show("Probleme aufgetreten bei der Formatierung!", "Formatierung")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' RTF-Umrechnung Twip in Millimeter
    ''' </summary>
    ''' <param name="intTwips">Int Maß in Twip</param>
    ''' <returns>Int Maß in mm</returns>
    Public Function fctTwipsToMillimeter(intTwips As Integer) As Integer
        Try
            ' One inch is 1440 twips and 25.4 mm, so a millimetre is about 56.6928 twips; 1000
            ' twips gives 17.64 and rounds to 18. Math.Round with 0 digits rounds halves to the
            ' even number.
            fctTwipsToMillimeter = Math.Round(intTwips / 56.6928, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctTwipsToMillimeter"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            ' The message array holds the module name, the function name, the error number and
            ' description, and a short text, and is passed to fctShowMessageError; the function
            ' then returns 0.
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' RTF-Umrechnung Millimeter in Twip
    ''' </summary>
    ''' <param name="intMillimeter">Int Maß in Millimeter</param>
    ''' <returns>Int Maß in Twip</returns>
    Public Function fctMillimeterToTwips(intMillimeter As Integer) As Integer
        Try
            ' 10 mm times 56.6928 gives 566.928, which rounds to 567 twips.
            fctMillimeterToTwips = Math.Round(intMillimeter * 56.6928, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctMillimeterToTwips"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctTwipToPixels(cont As System.Windows.Forms.Control, intTwip As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            ' Pixels equal twips times the horizontal DPI of the control's surface divided by
            ' 1440; at 96 DPI, 300 twips gives 20 px.
            fctTwipToPixels = Math.Round(intTwip * g.DpiX / 1440, 0)
            g.Dispose()
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctTwipToPixel"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctPixelToTwip(cont As System.Windows.Forms.Control, intPixel As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            ' This is the inverse of fctTwipToPixels; at 96 DPI, 20 px gives 300 twips.
            fctPixelToTwip = Math.Round(intPixel * 1440 / g.DpiX, 0)
            g.Dispose()
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctPixelToTwip"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctMillimeterToPixel(cont As System.Windows.Forms.Control, intMillimeter As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            ' This conversion uses the vertical DPI; at 96 DPI, 10 mm gives 37.8 and rounds to 38
            ' px.
            fctMillimeterToPixel = Math.Round(intMillimeter * g.DpiY / 25.4, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctMillimeterToPixel"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctPixelToMillimeter(cont As System.Windows.Forms.Control, intPixel As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            ' This is the inverse of fctMillimeterToPixel, also using DpiY; at 96 DPI, 38 px gives
            ' 10.05 and rounds to 10 mm.
            fctPixelToMillimeter = Math.Round(intPixel * 25.4 / g.DpiY, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctPixelToMillimeter"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctMillimeterToTwips(cont As System.Windows.Forms.Control, intMillimeter As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            Dim intCalc As Double
            ' The value passes through pixels using DpiY and goes back to twips using DpiX; when
            ' both DPIs are equal they cancel, and 10 mm gives 567, the same as the one-argument
            ' version.
            intCalc = intMillimeter * g.DpiY / 25.4
            fctMillimeterToTwips = Math.Round(intCalc * 1440 / g.DpiX, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctMillimeterToTwips"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    '
    Public Function fctTwipsToMillimeter(cont As System.Windows.Forms.Control, intTwips As Integer) As Integer
        Try
            Dim g As Graphics = cont.CreateGraphics
            Dim intCalc As Double
            ' DpiX is multiplied in and then divided out, so the result is twips times 25.4 / 1440
            ' regardless of the display; 1440 twips gives 25.
            intCalc = intTwips * g.DpiX / 1440
            fctTwipsToMillimeter = Math.Round(intCalc * 25.4 / g.DpiX, 0)
        Catch ex As Exception
            Dim msgErr(4) As String
            msgErr(0) = "modFormatRTB"
            msgErr(1) = "fctTwipsToMillimeter"
            msgErr(2) = Err.Number
            msgErr(3) = Err.Description
            msgErr(4) = "Umrechnungsfehler"
            fctShowMessageError(msgErr, "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' \pard per Code setzen
    ''' bevor \par im Text steht, bzw. gleiche Absätze abschließt
    ''' von letzten Zeichen ausgehend nach vorne durchlaufen
    ''' </summary>
    ''' <param name="RTB">RTB Control Name</param>
    ''' <returns>Boolean ob ausgeführt oder nicht</returns>
    Public Function fctSetpard(ByRef RTB As System.Windows.Forms.RichTextBox) As Boolean
        Try
            Dim intLen As Integer
            Dim intPos As Integer
            Dim Rtf As String
            Dim lastpardpos As Integer
            Dim lastparpos As Integer
            Dim is_ok As Boolean

            Rtf = RTB.Rtf
            intLen = 0
            intLen = Rtf.Length
            intPos = 0
            ' Starting 7 characters before the end keeps every six-character Substring inside the
            ' string.
            intPos = intLen - 7
            lastparpos = 0
            lastpardpos = 0
            is_ok = False
            ' Backward scan in which lastpardpos > 0 means a \pard has already been seen later in
            ' the text than the current position.
            For intPos = intPos To 0 Step -1
                If Rtf.Substring(intPos, 6) = "\par" & vbCrLf Then
                    lastparpos = intPos
                End If
                If Rtf.Substring(intPos, 6) = "\pard\" Then
                    lastpardpos = intPos
                End If
                If Rtf.Substring(intPos, 6) = "\pard " Then
                    lastpardpos = intPos
                End If
                If lastparpos > 0 Then
                    If lastpardpos <= 0 Then
                        ' "\pard " is inserted right after the CRLF of the last "\par" only if no
                        ' \pard follows it anywhere; setting lastpardpos to 1 blocks further
                        ' insertions, so at most one is made. Inserting at or after intPos leaves
                        ' the indices still to be scanned unchanged.
                        Rtf = Rtf.Insert(intPos + 6, "\pard ")
                        is_ok = True
                        lastpardpos = 1
                    End If
                    lastparpos = 0
                End If
            Next
            ' The box is reassigned only when something was inserted; False is returned both when
            ' nothing was needed and when an exception occurred.
            If is_ok Then RTB.Rtf = Rtf
            Return is_ok
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Funktion, bei der der Text (String) übergeben wird, der einer RTB zugewiesen und dort formatiert wird
    ''' </summary>
    ''' <param name="RTF">String RTF Text</param>
    ''' <returns>Die so geänderten Absätze formatierten Text (String)</returns>
    Public Function fctSetpardText(RTF As String) As String
        Try
            Dim intLen As Integer
            Dim intPos As Integer
            Dim lastpardpos As Integer
            Dim lastparpos As Integer
            Dim parz As Integer
            Dim lastseltextpos As Integer
            Dim is_ok As Boolean

            lastseltextpos = 0
            intLen = RTF.Length
            intPos = 0
            ' parz counts the "\par" endings met since the last insertion.
            intPos = intLen - 15
            lastparpos = 0
            lastpardpos = 0
            is_ok = False
            parz = 0
            For intPos = intPos To 0 Step -1
                If RTF.Substring(intPos, 6) = "\par" & vbCrLf Then
                    lastparpos = intPos
                    parz += 1
                End If
                If RTF.Substring(intPos, 6) = "\pard\" Then
                    lastpardpos = intPos
                End If
                If RTF.Substring(intPos, 6) = "\pard " Then
                    lastpardpos = intPos
                End If
                If lastparpos > 0 Then
                    ' An insertion happens when no \pard has been seen since the last reset, or
                    ' when this is the second \par counted since then. In "\par A … \pard … \par
                    ' B" scanned from the end, B gets "\pard " and A is skipped because of the
                    ' \pard, but the next \par before A gets one because the count reaches 2.
                    If lastpardpos <= 0 Or parz > 1 Then
                        RTF = RTF.Insert(intPos + 6, "\pard ")
                        lastpardpos = 0
                        parz = 0
                    End If
                    lastparpos = 0
                End If
            Next
            ' Unlike fctSetpard, the text is always returned and can receive several insertions;
            ' on an exception the insertions made so far are kept.
            Return RTF
        Catch ex As Exception
            Return RTF
        End Try
    End Function
End Module
