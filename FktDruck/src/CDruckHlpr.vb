
''' <summary>
''' Builds the text blocks a print layout needs: number masks, a block of delivery notes and
''' multi-line recipient addresses. The address functions for CAdresse, CLieferant and
''' CAlternativAdresse apply identical layout rules to the same fields, so a change to one must be
''' copied to the other two. Referenced records such as salutation, place, country and delivery note
''' are resolved through CDataMan with the given CDB, and one that comes back Nothing adds no text.
''' Functions taking an object return an empty string when it is Nothing.
''' </summary>
Public Class CDruckHlpr


    ''' <summary>
    ''' With decimals the mask is "-,---,--&amp;" plus a point and one '&amp;' per decimal place,
    ''' e.g. 2 gives "-,---,--&amp;.&amp;&amp;"; 0 or any negative count gives the fixed
    ''' "---,---,--&amp;".
    ''' </summary>
    Friend Shared Function CreateLLZahlenFormat(ByVal parAnzahlDezimalstellen As Integer) As String
        Dim Fmt As String = ""
        If parAnzahlDezimalstellen > 0 Then
            Fmt = "-,---,--&." & New String("&"c, parAnzahlDezimalstellen)
        Else
            Fmt = "---,---,--&"
        End If

        Return Fmt
    End Function


#Region "Zustellvermerk"
    ''' <summary>
    ''' Takes the three note idents from the booking; a Nothing booking yields an empty string
    ''' without any database access.
    ''' </summary>
    Friend Shared Function CreateZustellvermerkeText(ByVal parBuchung As CBuchung, ByVal parDatenbank As CDB) As String
        Dim Res As String = ""

        If Not parBuchung Is Nothing Then
            Res = CreateZustellvermerkeText(parBuchung.VersendungsformIdent,
                parBuchung.SendungsartIdent, parBuchung.VorausverfuegungsIdent, parDatenbank)
        End If

        Return Res
    End Function
    ''' <summary>
    ''' Same as the booking overload, reading the idents from a dunning record instead.
    ''' </summary>
    Friend Shared Function CreateZustellvermerkeText(ByVal parMahnung As CMahnung, ByVal parDatenbank As CDB) As String
        Dim Res As String = ""

        If Not parMahnung Is Nothing Then
            Res = CreateZustellvermerkeText(parMahnung.VersendungsformIdent,
                parMahnung.SendungsartIdent, parMahnung.VorausverfuegungsIdent, parDatenbank)
        End If

        Return Res
    End Function
    ''' <summary>
    ''' Looks up to three delivery notes in fixed order (Versendungsform, Sendungsart,
    ''' Vorausverfuegung), skips idents of 0 and notes that cannot be loaded, and joins their texts
    ''' with CrLf.
    ''' </summary>
    Friend Shared Function CreateZustellvermerkeText(ByVal pVersendungsformIdent As Integer, ByVal pSendungsartIdent As Integer, ByVal pVorausverfuegungsIdent As Integer, ByVal parDatenbank As CDB) As String
        Dim Res As String = ""

        Dim arrVermerke As New List(Of String)
        Dim o As CZustellungsvermerk

        ' An ident of 0 means no note is set, so no lookup is made for it.
        If Not pVersendungsformIdent = 0 Then
            o = CDataMan.GetZustellvermerk(pVersendungsformIdent, parDatenbank)
            If Not o Is Nothing Then
                arrVermerke.Add(o.Zustellungsvermerk)
            End If
        End If
        If Not pSendungsartIdent = 0 Then
            o = CDataMan.GetZustellvermerk(pSendungsartIdent, parDatenbank)
            If Not o Is Nothing Then
                arrVermerke.Add(o.Zustellungsvermerk)
            End If
        End If
        If Not pVorausverfuegungsIdent = 0 Then
            o = CDataMan.GetZustellvermerk(pVorausverfuegungsIdent, parDatenbank)
            If Not o Is Nothing Then
                arrVermerke.Add(o.Zustellungsvermerk)
            End If
        End If

        ' E.g. notes "A" and "C" found give "A" & CrLf & "C", which the step below extends to "A"
        ' & CrLf & "C" & CrLf; with none found the result stays empty.
        If arrVermerke.Count > 0 Then
            Res = arrVermerke(0)
            If arrVermerke.Count > 1 Then
                For i As Integer = 1 To arrVermerke.Count - 1
                    Res = Res & vbCrLf & arrVermerke(i)
                Next
            End If
        End If

        ' The trailing CrLf is added only to non-empty text, so no notes yield an empty string
        ' instead of a blank line.
        If CString.HatInhalt(Res) Then Res = Res & vbCrLf

        Return Res
    End Function
#End Region

#Region "Adresse"
    ''' <summary>
    ''' Composes the recipient block line by line from a CAdresse; the result ends without a line
    ''' break.
    ''' </summary>
    Friend Shared Function GetAdressenText(ByVal parAdresse As CAdresse, ByVal pDB As CDB) As String
        Dim objAnrede As CAnrede

        Dim objOrt As COrt = Nothing
        Dim objLand As CLand = Nothing

        Dim AdressenText As String = ""

        If Not parAdresse Is Nothing Then
            ' AdressTyp True selects the person layout: salutation (with job title) on its own
            ' line, then optional title and the name as Adresse2 followed by Adresse; False prints
            ' Adresse and, if present, Adresse2 on separate lines.
            If parAdresse.AdressTyp Then
                ' The salutation line, job title included, is written only when the salutation can
                ' be loaded; a job title without a salutation is not printed.
                If Not parAdresse.AnredeIdent = 0 Then
                    objAnrede = CDataMan.GetAnrede(parAdresse.AnredeIdent, pDB)
                    If Not objAnrede Is Nothing Then
                        AdressenText = objAnrede.Anrede
                        If Not parAdresse.BerufsbezeichnungsIdent = 0 Then
                            Dim objBerufsbezeichnung As New CBerufsbezeichnung(parAdresse.BerufsbezeichnungsIdent, pDB)
                            If Not objBerufsbezeichnung Is Nothing Then
                                AdressenText = AdressenText & " " & objBerufsbezeichnung.Berufsbezeichnung
                            End If
                        End If
                        AdressenText = AdressenText & vbCrLf
                    End If
                End If
                ' The title precedes the name on the same line with one space, e.g. title "Dr."
                ' with Adresse2 "Max" and Adresse "Muster" gives "Dr. Max Muster".
                If Not parAdresse.TitelIdent = 0 Then
                    Dim objTitel As New CTitel(parAdresse.TitelIdent, pDB)
                    If Not objTitel Is Nothing Then
                        AdressenText = AdressenText & objTitel.Titel & " "
                    End If
                End If
                ' Trim removes the joining space when one part is empty, e.g. only Adresse
                ' "Muster" gives "Muster", not " Muster".
                AdressenText = AdressenText & (CString.DeNull(parAdresse.Adresse2) & " " & CString.DeNull(parAdresse.Adresse)).Trim
            Else
                AdressenText = CString.DeNull(parAdresse.Adresse)
                If CString.HatInhalt(parAdresse.Adresse2) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAdresse.Adresse2)
                End If
            End If

            ' The address suffix is printed only for street addresses; with PFPrivileg set it is
            ' left out.
            If Not parAdresse.PFPrivileg Then
                If CString.HatInhalt(parAdresse.Adressenzusatz) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAdresse.Adressenzusatz)
                End If
            End If

            ' PFPrivileg switches to a post-box address: a "Postfach" line with the box number and
            ' the place from PFOrtIdent instead of OrtIdent; the street is then not printed.
            If parAdresse.PFPrivileg Then
                AdressenText = AdressenText & vbCrLf & "Postfach " & CString.DeNull(parAdresse.Postfach)
                objOrt = CDataMan.GetOrt(parAdresse.PFOrtIdent, pDB)
            Else
                If CString.HatInhalt(parAdresse.Strasse) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAdresse.Strasse)
                End If
                objOrt = CDataMan.GetOrt(parAdresse.OrtIdent, pDB)
            End If

            ' If no place can be loaded, no place line is added and the country is skipped as
            ' well.
            If Not objOrt Is Nothing Then
                If Not objOrt.LandIdent = 0 Then
                    objLand = CDataMan.GetLand(objOrt.LandIdent, pDB)

                    ' A country matching "Deutschland" via CString.SindGleich is dropped as if
                    ' none were set.
                    If Not objLand Is Nothing Then
                        'Land löschen, wenn es Deutschland ist
                        If CString.SindGleich(objLand.Land, "Deutschland", True) Then
                            objLand = Nothing
                        End If
                    End If
                End If
                ' With a remaining country both the place line and the country line are
                ' uppercased, e.g. country "Österreich" prints as "ÖSTERREICH"; otherwise the
                ' place is printed as COrt.ToString returns it.
                If Not objLand Is Nothing Then
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString.ToUpper
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(objLand.Land).ToUpper
                Else
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString
                End If
            End If
        End If

        Return AdressenText
    End Function
    ''' <summary>
    ''' Same layout as the CAdresse overload, applied to the identical fields of a CLieferant; keep
    ''' both in step.
    ''' </summary>
    Friend Shared Function GetAdressenText(ByVal pLieferant As CLieferant, ByVal pDB As CDB) As String
        Dim objAnrede As CAnrede

        Dim objOrt As COrt = Nothing
        Dim objLand As CLand = Nothing

        Dim AdressenText As String = ""

        If Not pLieferant Is Nothing Then
            If pLieferant.AdressTyp Then
                If Not pLieferant.AnredeIdent = 0 Then
                    objAnrede = CDataMan.GetAnrede(pLieferant.AnredeIdent, pDB)
                    If Not objAnrede Is Nothing Then
                        AdressenText = objAnrede.Anrede
                        If Not pLieferant.BerufsbezeichnungsIdent = 0 Then
                            Dim objBerufsbezeichnung As New CBerufsbezeichnung(pLieferant.BerufsbezeichnungsIdent, pDB)
                            If Not objBerufsbezeichnung Is Nothing Then
                                AdressenText = AdressenText & " " & objBerufsbezeichnung.Berufsbezeichnung
                            End If
                        End If
                        AdressenText = AdressenText & vbCrLf
                    End If
                End If
                If Not pLieferant.TitelIdent = 0 Then
                    Dim objTitel As New CTitel(pLieferant.TitelIdent, pDB)
                    If Not objTitel Is Nothing Then
                        AdressenText = AdressenText & objTitel.Titel & " "
                    End If
                End If
                AdressenText = AdressenText & (CString.DeNull(pLieferant.Adresse2) & " " & CString.DeNull(pLieferant.Adresse)).Trim
            Else
                AdressenText = CString.DeNull(pLieferant.Adresse)
                If CString.HatInhalt(pLieferant.Adresse2) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(pLieferant.Adresse2)
                End If
            End If

            If Not pLieferant.PFPrivileg Then
                If CString.HatInhalt(pLieferant.Adressenzusatz) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(pLieferant.Adressenzusatz)
                End If
            End If

            If pLieferant.PFPrivileg Then
                AdressenText = AdressenText & vbCrLf & "Postfach " & CString.DeNull(pLieferant.Postfach)
                objOrt = CDataMan.GetOrt(pLieferant.PFOrtIdent, pDB)
            Else
                If CString.HatInhalt(pLieferant.Strasse) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(pLieferant.Strasse)
                End If
                objOrt = CDataMan.GetOrt(pLieferant.OrtIdent, pDB)
            End If

            If Not objOrt Is Nothing Then
                If Not objOrt.LandIdent = 0 Then
                    objLand = CDataMan.GetLand(objOrt.LandIdent, pDB)

                    If Not objLand Is Nothing Then
                        'Land löschen, wenn es Deutschland ist
                        If CString.SindGleich(objLand.Land, "Deutschland", True) Then
                            objLand = Nothing
                        End If
                    End If
                End If
                If Not objLand Is Nothing Then
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString.ToUpper
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(objLand.Land).ToUpper
                Else
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString
                End If
            End If
        End If

        Return AdressenText
    End Function
#End Region

#Region "AlternativAdresse"
    ''' <summary>
    ''' Same layout again for a CAlternativAdresse; any rule change in the two address functions
    ''' above has to be repeated here.
    ''' </summary>
    Friend Shared Function GetAlternativAdressenText(ByVal parAlternativAdresse As CAlternativAdresse, ByVal pDB As CDB) As String
        Dim objAnrede As CAnrede

        Dim objOrt As COrt = Nothing
        Dim objLand As CLand = Nothing

        Dim AdressenText As String = ""

        If Not parAlternativAdresse Is Nothing Then
            If parAlternativAdresse.AdressTyp Then
                If Not parAlternativAdresse.AnredeIdent = 0 Then
                    objAnrede = CDataMan.GetAnrede(parAlternativAdresse.AnredeIdent, pDB)
                    If Not objAnrede Is Nothing Then
                        AdressenText = objAnrede.Anrede
                        If Not parAlternativAdresse.BerufsbezeichnungsIdent = 0 Then
                            Dim objBerufsbezeichnung As New CBerufsbezeichnung(parAlternativAdresse.BerufsbezeichnungsIdent, pDB)
                            If Not objBerufsbezeichnung Is Nothing Then
                                AdressenText = AdressenText & " " & objBerufsbezeichnung.Berufsbezeichnung
                            End If
                        End If
                        AdressenText = AdressenText & vbCrLf
                    End If
                End If
                If Not parAlternativAdresse.TitelIdent = 0 Then
                    Dim objTitel As New CTitel(parAlternativAdresse.TitelIdent, pDB)
                    If Not objTitel Is Nothing Then
                        AdressenText = AdressenText & objTitel.Titel & " "
                    End If
                End If
                AdressenText = AdressenText & (CString.DeNull(parAlternativAdresse.Adresse2) & " " & CString.DeNull(parAlternativAdresse.Adresse)).Trim
            Else
                AdressenText = CString.DeNull(parAlternativAdresse.Adresse)
                If CString.HatInhalt(parAlternativAdresse.Adresse2) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAlternativAdresse.Adresse2)
                End If
            End If

            If Not parAlternativAdresse.PFPrivileg Then
                If CString.HatInhalt(parAlternativAdresse.Adressenzusatz) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAlternativAdresse.Adressenzusatz)
                End If
            End If

            If parAlternativAdresse.PFPrivileg Then
                AdressenText = AdressenText & vbCrLf & "Postfach " & CString.DeNull(parAlternativAdresse.Postfach)
                objOrt = CDataMan.GetOrt(parAlternativAdresse.PFOrtIdent, pDB)
            Else
                If CString.HatInhalt(parAlternativAdresse.Strasse) Then
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(parAlternativAdresse.Strasse)
                End If
                objOrt = CDataMan.GetOrt(parAlternativAdresse.OrtIdent, pDB)
            End If

            If Not objOrt Is Nothing Then
                If Not objOrt.LandIdent = 0 Then
                    objLand = CDataMan.GetLand(objOrt.LandIdent, pDB)

                    If Not objLand Is Nothing Then
                        'Land löschen, wenn es Deutschland ist
                        If CString.SindGleich(objLand.Land, "Deutschland", True) Then
                            objLand = Nothing
                        End If
                    End If
                End If
                If Not objLand Is Nothing Then
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString.ToUpper
                    AdressenText = AdressenText & vbCrLf & CString.DeNull(objLand.Land).ToUpper
                Else
                    AdressenText = AdressenText & vbCrLf & objOrt.ToString
                End If
            End If
        End If

        Return AdressenText
    End Function
#End Region

End Class
