Imports System.IO

''' <summary>
''' General helpers: version information, reflection on properties, tolerant conversion of text to
''' numbers and dates, and German-style formatting.
''' </summary>
Class CGH

    ''' <summary>
    ''' Comes from the file version resource of the assembly, which can differ from the assembly
    ''' version returned by Version.
    ''' </summary>
    Friend Shared ReadOnly Property FileVersion As String
        Get

            Return FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileVersion.ToString

        End Get
    End Property

    Friend Shared ReadOnly Property Version As String
        Get

            Dim ver As New System.Version(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString)

            Return ver.Major.ToString & "." & ver.Minor.ToString & "." & ver.Build.ToString & "." & ver.Revision.ToString

        End Get
    End Property

    ''' <summary>
    ''' Sets every writable public and non-public instance property to Nothing. Value-type
    ''' properties get their default (0, False, Date.MinValue). Read-only properties keep their
    ''' values.
    ''' </summary>
    Friend Shared Sub ClearObjectProperties(Obj As Object)

        '*** Mit Hilfe von .NET alle Eigenschaften der vorgegebenen Einheit mit Leer- bzw Standardwerte füllen

        '*** Vorgehensweise: Alle beschreibbaren Eigenschaften durchlaufen und mit "Nothing" belegen 
        Dim pis As System.Reflection.PropertyInfo() = Obj.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
        For Each pi As System.Reflection.PropertyInfo In pis
            If pi.CanWrite Then pi.SetValue(Obj, Nothing, Nothing)
        Next

    End Sub

    ''' <summary>
    ''' Reads the property list from the type of Src and applies it to Dest, so Dest must be of that
    ''' type or a type derived from it. Values are assigned as they are, so reference-type
    ''' properties end up shared between both objects.
    ''' </summary>
    Friend Shared Function CopyObjectProperties(Src As Object, Dest As Object) As Boolean

        '*** Hilfsfunktion, um mit Hilfe von Reflection alle Eigenschaften von einem Objekt in ein anderes zu kopieren

        Dim result As Boolean = False
        Dim srcProperties() As System.Reflection.PropertyInfo

        srcProperties = Src.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)

        '*** Zu kopierende Eigenschaften des Quellobjekts durchlaufen 
        For Each pi As System.Reflection.PropertyInfo In srcProperties
            '*** Prüfung, ob ein Wertezuweisung möglich sein sollte, und wenn zuweisbar, dann die Eigenschaft kopieren 
            If pi.CanWrite Then pi.SetValue(Dest, pi.GetValue(Src, Nothing), Nothing)
        Next

        result = True

        Return result

    End Function

    Friend Shared Function DateIsEmpty(Datum As Date?) As Boolean

        ' A date counts as empty if it is Nothing or equals CKalender.EmptyDate.
        If Datum = CKalender.EmptyDate Or Not Datum.HasValue Then Return True

        Return False

    End Function

    Friend Shared Function DateIsNotEmpty(Datum As Date?) As Boolean

        Return Not DateIsEmpty(Datum)

    End Function

    Public Shared Function GetAppDir() As String

        Dim result As String

        '*** Feststellung, wo die Anwendung selber innerhalb des Arbeitsverzeichnisses liegt und wo die "Standardauswahl" gezogen wird
        result = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)

        If Not result.EndsWith("\") Then
            result = result & "\"
        End If

        Return result

    End Function

    ''' <summary>
    ''' Blank or non-date text returns CKalender.EmptyDate instead of throwing. IsDate and the
    ''' conversion both use the current culture. DatumsAusdruck must not be Nothing.
    ''' </summary>
    Public Shared Function GetDatum(DatumsAusdruck As String) As Date

        Dim result As Date

        '*** Hilfsfunktion, das einen Datum-Wert übergeben und aufbereiten - immer zum korrekten Format und inklusive Fehlereingaben-Umgang
        '*** Das Ergebnis wird zurückgegeben

        result = CKalender.EmptyDate

        '*** Daten bereinigen
        DatumsAusdruck = DatumsAusdruck.Trim

        '*** Prüfungen 
        If DatumsAusdruck.Length = 0 Then
            '*** Prüfung, ob der eingelesene Datumsausdruck "leer" ist
            '*** Ergebnis ist ein leeres "Referenzdatum"
            result = CKalender.EmptyDate
        ElseIf IsDate(DatumsAusdruck) Then
            '*** Sind die Ausgangsdaten so aufbereitet, dass ein Datum "abgeleitet" werden kann?
            Try
                ' If the conversion fails, the exception is swallowed and the result stays
                ' CKalender.EmptyDate.
                result = DatumsAusdruck
            Catch ex As Exception

            End Try
        End If


        Return result

    End Function

    ''' <summary>
    ''' Blank or non-numeric text returns 0. Unlike GetInt, the input is not passed through
    ''' CString.DeNull, so it must not be Nothing.
    ''' </summary>
    Public Shared Function GetDec(ZahlAusdruck As String, Optional AusdruckHatEnglischesFormat As Boolean = False) As Decimal

        Dim result As Decimal

        '*** Hilfsfunktion, um aus einem Zahlen-String einen Wert zu generieren - immer zum korrekten Format und inklusive Fehlereingaben-Umgang
        '*** Das Dezimalresultat wird zurückgegeben

        result = 0

        '*** Daten bereinigen
        ZahlAusdruck = ZahlAusdruck.Trim

        '*** Prüfungen
        If ZahlAusdruck.Length = 0 Then
            '*** Prüfung, ob der eingelesene Zahlausdruck "leer" ist
            '*** Ergebnis ist 0 - (noch) keine Korrekturnachricht, wenn ein Leereintrag vorliegt
            result = 0
        ElseIf IsNumeric(ZahlAusdruck) Then
            '*** Sind die Ausgangsdaten so aufbereitet, dass ein Zahlenwert "abgeleitet" werden kann?
            Try
                ' Thousands commas are removed and the decimal point becomes a comma, e.g.
                ' "1,234.5" -> "1234,5". The conversion then uses the current culture, which must
                ' read "," as the decimal separator.
                If AusdruckHatEnglischesFormat Then
                    '*** Englisches Format in das deutsche Format umwandeln
                    ZahlAusdruck = ZahlAusdruck.Replace(",", "")
                    ZahlAusdruck = ZahlAusdruck.Replace(".", ",")
                    result = ZahlAusdruck
                Else
                    result = ZahlAusdruck
                End If
            Catch ex As Exception

            End Try
        End If

        Return result

    End Function

    Friend Shared Function GetHighest(Wert1 As Integer, Wert2 As Integer) As Integer

        '*** Hilfsfunktion, um von zwei Werten einen wert zurück zu geben
        '*** Rückgabe des grösseren Wertes

        If Wert1 > Wert2 Then Return Wert1
        Return Wert2

    End Function

    Friend Shared Function GetHighest(Wert1 As Double, Wert2 As Double) As Double

        '*** Hilfsfunktion, um von zwei Werten einen wert zurück zu geben
        '*** Rückgabe des grösseren Wertes

        If Wert1 > Wert2 Then Return Wert1
        Return Wert2

    End Function

    ''' <summary>
    ''' Datum1 is returned only if it is later and not empty. In every other case Datum2 is
    ''' returned, even when Datum2 itself is empty.
    ''' </summary>
    Friend Shared Function GetHighest(Datum1 As Date, Datum2 As Date) As Date

        '*** Hilfsfunktion, um von zwei Datumswerten einen zurück zu geben
        '*** Rückgabe des grösseren, und damit besseren, der zu vergleichenden Datumsangaben

        If Datum1 > Datum2 AndAlso DateIsEmpty(Datum1) = False Then Return Datum1
        Return Datum2

    End Function

    ''' <summary>
    ''' Nothing is treated like blank text and gives 0. Text with decimals is rounded by the Integer
    ''' conversion, e.g. "2,5" -&gt; 2 and "3,5" -&gt; 4. Values outside the Integer range fail, the
    ''' error is swallowed, and 0 is returned.
    ''' </summary>
    Public Shared Function GetInt(ZahlAusdruck As String, Optional AusdruckHatEnglischesFormat As Boolean = False) As Integer

        Dim result As Integer

        '*** Hilfsfunktion, um aus einem Zahlen-String einen Wert zu generieren - immer zum korrekten Format und inklusive Fehlereingaben-Umgang
        '*** Das Integerresultat wird zurückgegeben

        result = 0

        '*** Daten bereinigen
        ZahlAusdruck = CString.DeNull(ZahlAusdruck).Trim

        '*** Prüfungen
        If ZahlAusdruck.Length = 0 Then
            '*** Prüfung, ob der eingelesene Zahlausdruck "leer" ist
            '*** Ergebnis ist 0 - (noch) keine Korrekturnachricht, wenn ein Leereintrag vorliegt
            result = 0
        ElseIf IsNumeric(ZahlAusdruck) Then
            '*** Sind die Ausgangsdaten so aufbereitet, dass ein Zahlenwert "abgeleitet" werden kann?
            Try
                If AusdruckHatEnglischesFormat Then
                    '*** Englisches Format in das deutsche Format umwandeln
                    ZahlAusdruck = ZahlAusdruck.Replace(",", "")
                    ZahlAusdruck = ZahlAusdruck.Replace(".", ",")
                    result = ZahlAusdruck
                Else
                    result = ZahlAusdruck
                End If
            Catch ex As Exception

            End Try
        End If

        Return result

    End Function

    Friend Shared Function GetLowest(Wert1 As Integer, Wert2 As Integer) As Integer

        '*** Hilfsfunktion, um von zwei Werten einen wert zurück zu geben
        '*** Rückgabe des kleineren Wertes

        If Wert1 < Wert2 Then Return Wert1
        Return Wert2

    End Function

    ''' <summary>
    ''' An empty Datum1 is never chosen, so an empty date does not count as the earliest one. An
    ''' empty Datum2 can still be returned.
    ''' </summary>
    Friend Shared Function GetLowest(Datum1 As Date, Datum2 As Date) As Date

        '*** Hilfsfunktion, um von zwei Datumswerten einen zurück zu geben
        '*** Rückgabe des kleineren, nicht leeren, der zu vergleichenden Datumsangaben

        If Datum1 < Datum2 AndAlso DateIsEmpty(Datum1) = False Then Return Datum1
        Return Datum2

    End Function

    ''' <summary>
    ''' Full pixel size of the primary screen only, including the taskbar area.
    ''' </summary>
    Friend Shared Function GetScreenHeight() As Integer

        '*** Hilfsfunktion, um die Pixel-Screen-Masse feststellen zu können (Anwendung bei Fensterpositionierung)
        '***
        '*** Funktion benötigt die Imports-Referenz 'System.Windows.Forms'
        '***

        Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

    End Function

    Friend Shared Function GetScreenWidth() As Integer

        '*** Hilfsfunktion, um die Pixel-Screen-Masse feststellen zu können (Anwendung bei Fensterpositionierung)
        '***
        '*** Funktion benötigt die Imports-Referenz 'System.Windows.Forms'
        '***

        Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

    End Function

    ''' <summary>
    ''' The button only supplies a Graphics object for reading the DPI. The ByRef values are written
    ''' only on success. On failure False is returned and the arguments may be left unchanged.
    ''' </summary>
    Public Shared Function GetSystemDPI(ByRef SystemDPIX As Integer, ByRef SystemDPIY As Integer) As Boolean

        Dim result As Boolean

        '*** Funktion, um die DPI-Werte des Systems festzustellen
        '***
        '*** Funktion benötigt die Imports-Referenz 'System.Windows.Forms'
        '***

        result = False

        Try
            '*** Button für eine Instanz der DPI/Grafikabfrage
            Using MyButton As New System.Windows.Forms.Button

                '*** DPI feststellen und Funktion erfolgreich "durchlaufen"
                Using g As System.Drawing.Graphics = MyButton.CreateGraphics()
                    SystemDPIX = CInt(g.DpiX)
                    SystemDPIY = CInt(g.DpiY)
                End Using
            End Using
            result = True
        Catch ex As Exception

        End Try

        Return result

    End Function

    Shared Function GetTempDir() As String

        Dim result As String

        ' The result is padded to end with "\", matching GetAppDir and CheckPfadBackslash.
        result = IO.Path.GetTempPath()

        If Not result.EndsWith("\") Then
            result = result & "\"
        End If

        Return result

    End Function

    ''' <summary>
    ''' Returns False for an empty list. The first match ends the search.
    ''' </summary>
    Public Shared Function IsIn(Wert As String, ParamArray Liste() As String) As Boolean

        Dim result As Boolean = False
        Dim val As String

        For Each val In Liste
            If Wert = val Then
                result = True
                Exit For
            End If
        Next

        Return result

    End Function

    ''' <summary>
    ''' Rounds to two decimal places, with halves rounded away from zero: 2.345 -&gt; 2.35 and
    ''' -2.345 -&gt; -2.35. Math.Round's default would give 2.34 here.
    ''' </summary>
    Friend Shared Function RoundCur(ByVal Wert As Decimal) As Decimal

        Dim result As Decimal

        '*** Funktion um Wert auf 2 Nachkommastellen (also hundertstel) zu runden, um Anomalien in der Formatierung bei der Ausgabe zu verhindern
        '*** (Etwas, das bei Darstellung in Exceltabellen zu Papagein-Effekten führt, wenn Summenprüfungen nicht korrekt sind - Summe Excel-Einzelposten <> Excel-Rechnungssumme)

        Wert = Wert * 100

        If Wert < 0 Then
            result = (-(Int(Math.Abs(Wert) + 0.5))) / 100
        Else
            result = Int(Wert + 0.5) / 100
        End If

        Return result

    End Function

    ''' <summary>
    ''' Rounds with RoundCur before formatting. Separators come from the current culture; under
    ''' German settings 1234.5 -&gt; "1.234,50". Zero gives "0,00" unless LeerStringWenn0 is set.
    ''' </summary>
    Public Shared Function StdFormatBetrag(Betrag As Decimal, Optional LeerStringWenn0 As Boolean = False, Optional MitWaehrungssymbol As Boolean = False) As String

        '*** Hilfsfunktion, um Beträge aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        Dim result As String = ""

        '*** Aufbereitung auf Grundlage der eingabe
        If Betrag = 0 AndAlso LeerStringWenn0 <> False Then
            result = ""
        Else
            Betrag = RoundCur(Betrag)
            result = Betrag.ToString("###,###,##0.00")
            If MitWaehrungssymbol Then result = result & " EUR"
        End If

        Return result

    End Function

    ''' <summary>
    ''' Nothing always gives "". With LeerStringWenn0, CKalender.EmptyDate, 1.1.1900 and 30.12.1899
    ''' also give "". A non-empty FormatString takes priority over Jahreszahl2stellig and
    ''' MitTagesKuerzel.
    ''' </summary>
    Public Shared Function StdFormatDatum(Datum? As Date, Optional ByVal LeerStringWenn0 As Boolean = False, Optional ByVal Jahreszahl2stellig As Boolean = False, Optional FormatString As String = "", Optional MitTagesKuerzel As Boolean = False) As String

        '*** Hilfsfunktion, um Datum-Werte aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        Dim result As String = ""
        Dim MyDatum As Date

        '*** Leerdatum feststellen
        If Datum Is Nothing Then
            result = ""
        Else
            If LeerStringWenn0 Then

                '*** Leerdatum feststellen
                If DateIsEmpty(Datum) OrElse Datum = Date.Parse("1.1.1900") OrElse Datum = Date.Parse("30.12.1899") Then
                    result = ""
                    Return result
                End If

            End If

            MyDatum = CDate(Datum)
            If FormatString.Length > 0 Then
                '*** Alternative

                result = MyDatum.ToString(FormatString)

            Else
                '*** Bestimmung, ob die Rückgabe eine Kurzform ist
                If Jahreszahl2stellig Then
                    result = MyDatum.ToString("dd.MM.yy")
                Else
                    result = MyDatum.ToString("dd.MM.yyyy")
                End If

                If MitTagesKuerzel Then

                    '*** Tagesname ermitteln
                    result = WeekdayName(Weekday(MyDatum, vbMonday), True, vbMonday) & ", " & result

                End If

            End If

        End If

        Return result

    End Function

    ''' <summary>
    ''' Same rules as StdFormatDatum plus hours and minutes. Here only CKalender.EmptyDate and
    ''' 1.1.1900 count as empty, not 30.12.1899.
    ''' </summary>
    Public Shared Function StdFormatDatumMitZeit(DatumInklUhrzeit? As Date, Optional LeerStringWenn0 As Boolean = False, Optional Jahreszahl2stellig As Boolean = False, Optional FormatString As String = "", Optional MitTagesKuerzel As Boolean = False) As String

        '*** Hilfsfunktion, um Datum-Werte aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        Dim result As String = ""
        Dim MyDatum As Date

        If DatumInklUhrzeit Is Nothing Then
            result = ""
        Else
            If LeerStringWenn0 Then

                '*** Leerdatum feststellen
                If DateIsEmpty(DatumInklUhrzeit) OrElse DatumInklUhrzeit = Date.Parse("1.1.1900") Then
                    result = ""
                    Return result
                End If

            End If

            '*** Datum und Uhrzeit aufbereiten - immer zum korrekten Format
            MyDatum = CDate(DatumInklUhrzeit)
            If FormatString.Length > 0 Then
                '*** Alternative

                result = MyDatum.ToString(FormatString)

            Else
                '*** Bestimmung, ob die Rückgabe eine Kurzform ist
                If Jahreszahl2stellig Then
                    result = MyDatum.ToString("dd.MM.yy HH:mm")
                Else
                    result = MyDatum.ToString("dd.MM.yyyy HH:mm")
                End If

                If MitTagesKuerzel Then

                    '*** Tagesname ermitteln
                    result = WeekdayName(Weekday(MyDatum, vbMonday), True, vbMonday) & ", " & result

                End If

            End If
        End If

        Return result

    End Function

    ''' <summary>
    ''' The default "0000" pads the year to four digits, e.g. 5 -&gt; "0005".
    ''' </summary>
    Public Shared Function StdFormatJahr(Jahr As Integer, Optional LeerStringWenn0 As Boolean = False, Optional FormatString As String = "") As String

        '*** Hilfsfunktion, um Jahres-Werte aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        Dim result As String
        Dim h As String

        If Jahr = 0 AndAlso LeerStringWenn0 <> False Then
            result = ""
        Else
            If FormatString = "" Then
                h = "0000"
            Else
                h = FormatString
            End If

            result = Jahr.ToString(h)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Whole numbers are shown without decimals. Fractions are shown with up to four decimals, so
    ''' exported values are not cut to two places, e.g. 1234.5 -&gt; "1.234,5" under German
    ''' settings. A fraction with more digits is rounded at the fourth decimal.
    ''' </summary>
    Public Shared Function StdFormatZahl(Zahl As Decimal, Optional LeerStringWenn0 As Boolean = False, Optional OhneTausenderTrennzeichen As Boolean = False, Optional FormatString As String = "") As String

        '*** Hilfsfunktion, um Betragswerte aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        Dim result As String
        Dim h As String

        '*** Aufbereitung auf Grundlage der Eingabe
        If Zahl = 0 AndAlso LeerStringWenn0 <> False Then
            result = ""
        ElseIf FormatString = "" Then
            If OhneTausenderTrennzeichen Then
                h = "#################0"
            Else
                h = "###,###,###,###,###,##0"
            End If

            '*** Sind Nachkommastellen vorhanden
            '*** Formatstring mit bis zu 4 Nachkommastellen, um Exporte nicht vermeintlich zu "runden"
            If Fix(Zahl) <> Zahl Then h = h & ".####"

            result = Zahl.ToString(h)

        Else
            Select Case FormatString

                ' Reads Zahl as decimal hours and formats it through CUhrzeit.
                Case "hh:mm"

                    '*** Dezimalwerte in stundenzeiten umrechenen und zuweisen
                    result = CUhrzeit.MakeZeitString(CUhrzeit.ConvertStundenToZeit(Zahl))

                Case "h:m"

                    '*** Dezimalwerte in stundenzeiten umrechenen und zuweisen
                    result = CUhrzeit.MakeZeitString(CUhrzeit.ConvertStundenToZeit(Zahl))
                    ' Leading zeros are removed, and a single zero is put back if nothing is left
                    ' before the colon, e.g. "00:45" -> ":45" -> "0:45".
                    result = result.TrimStart("0".ToCharArray)
                    If result.Substring(0, 1) = ":" Then result = "0" & result

                Case Else

                    result = Zahl.ToString(FormatString)

            End Select
        End If

        Return result

    End Function

    ''' <summary>
    ''' Integer overload: a non-empty FormatString is passed straight to ToString.
    ''' </summary>
    Public Shared Function StdFormatZahl(Zahl As Integer, Optional LeerStringWenn0 As Boolean = False, Optional OhneTausenderTrennzeichen As Boolean = False, Optional FormatString As String = "") As String

        '*** Hilfsfunktion, um Betragswerte aller Ansichten aufzubereiten - immer zum korrekten Format
        '*** Das Ergebnis wird zurückgegeben

        '*** Aufbereitung auf Grundlage der Eingabe
        If Zahl = 0 AndAlso LeerStringWenn0 <> False Then
            Return ""
        Else
            Dim h As String

            If FormatString = "" Then
                If OhneTausenderTrennzeichen Then
                    h = "#################0"
                Else
                    h = "###,###,###,###,###,##0"
                End If
            Else
                h = FormatString
            End If

            Return Zahl.ToString(h)
        End If

    End Function

End Class
