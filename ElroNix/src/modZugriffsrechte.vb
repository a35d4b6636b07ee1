' Decides what the logged-in user, projAnwenderIdent, may do under a rights key, reading tables of
' the shared DataSet dsAnwenderPool, and shows German denial messages. ZRRef returns a seven-slot
' flag array for reference data, and ZRAlle returns one yes/no for a named action. Both grant
' everything to ident 1. Otherwise they look for an AnwenderZR row keyed by user, key and Sperre 0
' that lies inside its date period, and failing that fall back to the AnwenderDetails row. There a
' ZRAnwenderVerweis of 2 or more hands over to ZRRefVerweis or ZRAlleVerweis, which follow no
' further reference. Option Compare Text makes the action Select Case comparisons
' case-insensitive.
Option Compare Text

Imports ElroNix.modDB
Imports ElroNix.modUser

''' <summary>
''' The module holds no fields, so each rights check rereads dsAnwenderPool and projAnwenderIdent
''' when it is called, and changed table contents take effect on the next call without any cache to
''' clear.
''' </summary>
Module modZugriffsrechte

    ''' <summary>
    ''' Funktion checkt, Zugriffsrechte im Bereich der Referenz-Daten vorhanden sind.
    ''' </summary>
    ''' <param name="ZRKennung">Gibt die Zugriffsrechte-Kennung für die "schützes" Referent-Daten an</param>
    Public Function ZRRef(ByVal ZRKennung As String) As Boolean()

        ' The order of resolution matters. The ident-1 shortcut wins first, then an AnwenderZR row
        ' for this user and key, and only when no such row exists the AnwenderDetails fallback. A
        ' matching AnwenderZR row outside its period yields all False even if the details row
        ' would allow more, because the fallback is never reached.
        Dim dvFind As DataView
        Dim dataRow As Integer
        Dim arrayKeys As Object()
        ' VB array bounds are upper indices, so ZR(6) has seven slots, 0 to 6. Slots 0-4 are Read,
        ' Write, New, Delete and Execute, slot 5 is the any-right flag, and slot 6 is set True
        ' only on the two master paths below.
        Dim ZR(6) As Boolean

        ' ##############################################################################################
        ' Initialiserung der Variable ZR (CheckStateArray)
        ' 
        ' Von links nach rechts: User-ZR = Read, Write, New, Delete, Execute
        ' Gesamt ZR = Read/Write/New/Delete/Execute - In Worten: Mindestens ein "User-Recht" ist gesetzt 
        ' = CanDo
        ' ##############################################################################################
        ZR(0) = False
        ZR(1) = False
        ZR(2) = False
        ZR(3) = False
        ZR(4) = False
        ZR(5) = False
        ' Boolean array elements already start as False, so these assignments only make the
        ' starting state explicit. Later branches rely on it; for example, the blocked branches
        ' never touch ZR(6).
        ZR(6) = False

        ' An exception anywhere below, such as a DBNull in a rights column failing the Boolean
        ' conversion, is shown in a message box, and the array is returned as filled up to that
        ' point.
        Try
            ' ##############################################################################################
            ' Checks für Anwender "ADMIN", er darf ohne Einschränkung alles
            ' ##############################################################################################
            If projAnwenderIdent = 1 Then
                ' ##############################################################################################
                ' Master-User-Zugriffsrecht
                ' ##############################################################################################
                ' Über alles darf verfügt werden!
                ' ##############################################################################################
                ZR(0) = True
                ZR(1) = True
                ZR(2) = True
                ZR(3) = True
                ZR(4) = True
                ZR(5) = True
                ZR(6) = True
                ' Returning here skips every table lookup, so ident 1 gets all seven flags True
                ' regardless of any AnwenderZR or AnwenderDetails rows.
                Return ZR
            End If

            ' ##############################################################################################
            ' ab hier "normale" User
            ' Zugriffsrechte-Abfragen
            ' 1. Verweis von AnwenderIdent -> AnwenderZR / AnwenderIdent -> ZR-Kennung
            ' 2. Verweis von AnwenderIdent -> ZR-Kennung -> AnwenderZR / AnwederDetails
            ' ##############################################################################################
            dvFind = New DataView(dsAnwenderPool.Tables("AnwenderZR"))
            ' DataView.Find needs Sort to be set, and its key array must follow these columns in
            ' this order: ident, rights key, Sperre.
            dvFind.Sort = "AnwenderdetailsIdent, ZRKennung, Sperre"
            arrayKeys = New Object(2) {}
            arrayKeys(0) = projAnwenderIdent
            arrayKeys(1) = ZRKennung
            ' Sperre is matched against 0, so a row with any other Sperre value is invisible to
            ' Find. That user and key then goes to the AnwenderDetails fallback rather than
            ' straight to a denial.
            arrayKeys(2) = 0
            ' Find returns the index of a matching row in the sorted view, or -1 when none
            ' matches. The index is then used with dvFind below.
            dataRow = dvFind.Find(arrayKeys)

            ' Fall a covers an explicit rights row for this user and key; Fall b is the fallback
            ' when none exists.
            If dataRow <> -1 Then
                ' Fall a.)
                If fctCheckHeuteInZeitraum(dvFind(dataRow)("ZRDatumVon"), dvFind(dataRow)("ZRDatumBis")) Then
                    ' Herauslesen / Saven + Ausgeben von Zugriffsrechten
                    ZR(0) = dvFind(dataRow)("ZRRead")
                    ' Each Boolean column maps to one slot: ZRRead 0, ZRWrite 1, ZRNew 2, ZRDelete
                    ' 3, ZRExecute 4. A DBNull in any of them fails the conversion and lands in
                    ' the Catch.
                    ZR(1) = dvFind(dataRow)("ZRWrite")
                    ZR(2) = dvFind(dataRow)("ZRNew")
                    ZR(3) = dvFind(dataRow)("ZRDelete")
                    ZR(4) = dvFind(dataRow)("ZRExecute")

                    ' ZR(5) is the OR of slots 0-4. A row with only ZRDelete True gives False,
                    ' False, False, True, False and ZR(5) True; a row with all five False leaves
                    ' ZR(5) False.
                    If ZR(0) = True OrElse ZR(1) = True OrElse ZR(2) = True OrElse ZR(3) = True OrElse ZR(4) = True Then
                        ZR(5) = True
                    End If

                Else
                    ' außerhalb des Zeitraums im AnwenderZR
                    ZR(0) = False
                    ' Outside the period the row still counts as found, so the fallback is skipped
                    ' and the result is all False.
                    ZR(1) = False
                    ZR(2) = False
                    ZR(3) = False
                    ZR(4) = False
                    ZR(5) = False
                    ZR(6) = False
                End If
            Else
                ' Fall b.)
                dvFind = New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                ' The fallback reads the user's AnwenderDetails row by ident alone, with no rights
                ' key, so its Sperre and ZugriffsrechteUmkehr apply to every ZRKennung alike.
                dvFind.Sort = "AnwenderdetailsIdent"
                dataRow = dvFind.Find(projAnwenderIdent)

                If dataRow <> -1 Then
                    ' A null ZRAnwenderVerweis counts as 0, meaning no reference. A value of 1
                    ' means master rights, 2 or more delegates, and 0 or a negative value uses
                    ' this row's own Sperre and ZugriffsrechteUmkehr.
                    Dim iVerweisAnwenderIdent As Integer = If(IsDBNull(dvFind(dataRow)("ZRAnwenderVerweis")) = True, 0, dvFind(dataRow)("ZRAnwenderVerweis"))

                    ' A null Sperre is taken as True, so a row with no lock value denies access.
                    Dim bolGesperrt As Boolean = If(IsDBNull(dvFind(dataRow)("Sperre")) = True, True, dvFind(dataRow)("Sperre"))
                    ' A null ZugriffsrechteUmkehr also defaults to True, which the branch below
                    ' turns into a denial; only an explicit False lets the row grant rights.
                    Dim bolZugrUmkehr As Boolean = If(IsDBNull(dvFind(dataRow)("ZugriffsrechteUmkehr")) = True, True, dvFind(dataRow)("ZugriffsrechteUmkehr"))

                    ' Zugriffsrechteverweis Anwender - Anwender
                    If iVerweisAnwenderIdent = 1 Then
                        ' Master-User-Verweis
                        ' ##############################################################################################
                        ' Über alles darf verfügt werden!
                        ' ##############################################################################################
                        ZR(0) = True
                        ZR(1) = True
                        ZR(2) = True
                        ZR(3) = True
                        ZR(4) = True
                        ZR(5) = True
                        ZR(6) = True
                        ' Referencing ident 1 gives the same seven True flags as being ident 1,
                        ' including ZR(6). The Sperre and ZugriffsrechteUmkehr of this row are not
                        ' consulted.
                        Return ZR
                        ' #######################################

                    ElseIf iVerweisAnwenderIdent > 0 Then
                        ' Interogiert Verweisanwender einzeln !!
                        ' #######################################
                        Dim ZRVrw(6) As Boolean
                        ZRVrw(0) = Nothing
                        ZRVrw(1) = Nothing
                        ZRVrw(2) = Nothing
                        ZRVrw(3) = Nothing
                        ZRVrw(4) = Nothing
                        ZRVrw(5) = Nothing
                        ZRVrw(6) = Nothing


                        ' The result of ZRRefVerweis is returned unchanged, and this user's own
                        ' Sperre is not tested first. For example, ZRAnwenderVerweis 5 returns
                        ' whatever ZRRefVerweis(5, ZRKennung) computes.
                        Return ZRRefVerweis(iVerweisAnwenderIdent, ZRKennung)
                        ' #######################################
                    Else

                        ' Abfrage Zugriffs-Rechte Sperre und Umkehr_zugriffsrechte
                        'Sperre = fettes NEIN
                        If bolGesperrt = True Then
                            ' A blocked row denies even when ZugriffsrechteUmkehr is False; ZR(6)
                            ' keeps its initial False.
                            ZR(0) = False
                            ZR(1) = False
                            ZR(2) = False
                            ZR(3) = False
                            ZR(4) = False
                            ZR(5) = False
                            Return ZR
                        End If

                        'keine Sperre aber umkehr_zugriffsrechte = TRUE = fettes NEIN
                        If bolZugrUmkehr = True Then
                            ' This is reached only with Sperre False. ZugriffsrechteUmkehr True,
                            ' including a null read as True, also denies everything.
                            ZR(0) = False
                            ZR(1) = False
                            ZR(2) = False
                            ZR(3) = False
                            ZR(4) = False
                            ZR(5) = False
                            Return ZR
                        End If

                        'keine Sperre und umkehr_zugriffsrechte = grünes FAST alles (also fast TRUE)
                        ZR(0) = True
                        ' With Sperre False and ZugriffsrechteUmkehr False, slots 0-5 become True
                        ' but ZR(6) stays False. ZR(6) is therefore the only slot that tells this
                        ' broad grant apart from the master grants.
                        ZR(1) = True
                        ZR(2) = True
                        ZR(3) = True
                        ZR(4) = True
                        ZR(5) = True
                        Return ZR
                    End If
                Else
                    ' nicht im AnwenderDetails
                    ZR(0) = False
                    ' No AnwenderDetails row for the user means no rights. Unlike the other
                    ' denials, this falls through to the final Return instead of returning here.
                    ZR(1) = False
                    ZR(2) = False
                    ZR(3) = False
                    ZR(4) = False
                    ZR(5) = False
                End If
            End If
        Catch ex As Exception
            ' After the message the code continues to the final Return, so the caller receives the
            ' partly filled array rather than an exception.
            MessageBox.Show(ex.Message)
        End Try

        Return ZR

    End Function

    ''' <summary>
    ''' Prüft analog zur Funktion ZRRef nur im Detail, welche Zugriffsrechte gesetzt sind
    ''' </summary>
    Public Function ZRRefVerweis(ByVal VerweisanwenderIdent As Integer, ByVal ZRKennung As String) As Boolean()

        ' Mirrors ZRRef for a referenced ident. The ident-1 check and the AnwenderZR lookup use
        ' VerweisanwenderIdent, while the AnwenderDetails fallback reads the current user's row.
        ' ZRAnwenderVerweis is never read here, so a reference is followed at most one step and
        ' cannot loop.
        Dim dvFind As DataView
        Dim dataRow As Integer
        Dim arrayKeys As Object()
        Dim ZR(6) As Boolean
        ' Holds the Sperre value of the AnwenderDetails row found in the fallback, with null read
        ' as True.
        Dim bolGesperrtVerweis As Boolean

        ' ##############################################################################################
        ' Initialiserung der Variable ZR (CheckStateArray)
        ' 
        ' Von links nach rechts: User-ZR = Read, Write, New, Delete, Execute
        ' Gesamt ZR = Read/Write/New/Delete/Execute - In Worten: Mindestens ein "User-Recht" ist gesetzt 
        ' = CanDo
        ' ##############################################################################################
        ZR(0) = False
        ZR(1) = False
        ZR(2) = False
        ZR(3) = False
        ZR(4) = False
        ZR(5) = False
        ZR(6) = False

        Try
            ' ##############################################################################################
            ' Checks für Anwender "ADMIN", er darf ohne Einschränkung alles
            ' ##############################################################################################
            If VerweisanwenderIdent = 1 Then
                ' ##############################################################################################
                ' Master-User-Zugriffsrecht
                ' ##############################################################################################
                ' Über alles darf verfügt werden!
                ' ##############################################################################################
                ZR(0) = True
                ZR(1) = True
                ZR(2) = True
                ZR(3) = True
                ZR(4) = True
                ZR(5) = True
                ZR(6) = True
                ' ZRRef calls this only with references of 2 or more, so this shortcut matters
                ' only for direct calls; ident 1 yields all seven flags True.
                Return ZR
            End If

            ' ##############################################################################################
            ' ab hier "normale" User
            ' Zugriffsrechte-Abfragen
            ' 1. Verweis von AnwenderIdent -> AnwenderZR / AnwenderIdent -> ZR-Kennung
            ' 2. Verweis von AnwenderIdent -> ZR-Kennung -> AnwenderZR / AnwederDetails
            ' ##############################################################################################
            dvFind = New DataView(dsAnwenderPool.Tables("AnwenderZR"))
            dvFind.Sort = "AnwenderdetailsIdent, ZRKennung, Sperre"
            arrayKeys = New Object(2) {}
            ' The referenced ident, not the current user, is the first key, so the referenced
            ' user's rights row applies to this ZRKennung.
            arrayKeys(0) = VerweisanwenderIdent
            arrayKeys(1) = ZRKennung
            arrayKeys(2) = 0
            dataRow = dvFind.Find(arrayKeys)

            If dataRow <> -1 Then
                ' Fall a.)

                If fctCheckHeuteInZeitraum(dvFind(dataRow)("ZRDatumVon"), dvFind(dataRow)("ZRDatumBis")) Then
                    ' Herauslesen / Saven + Ausgeben von Zugriffsrechten
                    ZR(0) = dvFind(dataRow)("ZRRead")
                    ' Slots are filled from the referenced user's row in the same column order as
                    ' ZRRef; a null column raises into the Catch.
                    ZR(1) = dvFind(dataRow)("ZRWrite")
                    ZR(2) = dvFind(dataRow)("ZRNew")
                    ZR(3) = dvFind(dataRow)("ZRDelete")
                    ZR(4) = dvFind(dataRow)("ZRExecute")

                    If ZR(0) = True OrElse ZR(1) = True OrElse ZR(2) = True OrElse ZR(3) = True OrElse ZR(4) = True Then
                        ' Slot 5 is the OR of slots 0-4, as in ZRRef; slot 6 is never set on this
                        ' path.
                        ZR(5) = True
                    End If
                Else
                    ' außerhalb des Zeitraums im AnwenderZR
                    ZR(0) = False
                    ' When fctCheckHeuteInZeitraum rejects the row's ZRDatumVon and ZRDatumBis,
                    ' all flags are False and AnwenderDetails is not consulted.
                    ZR(1) = False
                    ZR(2) = False
                    ZR(3) = False
                    ZR(4) = False
                    ZR(5) = False
                    ZR(6) = False
                End If
            Else
                ' Fall b.)
                dvFind = New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                dvFind.Sort = "AnwenderdetailsIdent"
                ' This lookup uses projAnwenderIdent, so Sperre and ZugriffsrechteUmkehr come from
                ' the current user's row, not from the referenced ident's row. For example, user 7
                ' referencing user 5, with no AnwenderZR row for 5, gets rights decided by row 7.
                dataRow = dvFind.Find(projAnwenderIdent)

                If dataRow <> -1 Then


                    bolGesperrtVerweis = If(IsDBNull(dvFind(dataRow)("Sperre")) = True, True, dvFind(dataRow)("Sperre"))
                    ' A null ZugriffsrechteUmkehr is read as True, which denies below.
                    Dim bolZugrUmkehr As Boolean = If(IsDBNull(dvFind(dataRow)("ZugriffsrechteUmkehr")) = True, True, dvFind(dataRow)("ZugriffsrechteUmkehr"))

                    ' Sperre is checked before ZugriffsrechteUmkehr; either one being True returns
                    ' all False.
                    If bolGesperrtVerweis = True Then
                        ' Gesperrt oder Umkehr_Zugriffsrechte deaktiviert
                        ZR(0) = False
                        ZR(1) = False
                        ZR(2) = False
                        ZR(3) = False
                        ZR(4) = False
                        ZR(5) = False
                        Return ZR
                    ElseIf bolZugrUmkehr = True Then
                        ' Gesperrt oder Umkehr_Zugriffsrechte deaktiviert
                        ZR(0) = False
                        ZR(1) = False
                        ZR(2) = False
                        ZR(3) = False
                        ZR(4) = False
                        ZR(5) = False
                        Return ZR
                    Else
                        ' When neither flag is set, slots 0-5 are granted; ZR(6) stays False, as
                        ' in ZRRef.
                        ZR(0) = True
                        ZR(1) = True
                        ZR(2) = True
                        ZR(3) = True
                        ZR(4) = True
                        ZR(5) = True
                        Return ZR
                    End If
                Else
                    ' nicht im AnwenderDetails
                    ZR(0) = False
                    ZR(1) = False
                    ZR(2) = False
                    ZR(3) = False
                    ZR(4) = False
                    ' A missing details row falls through to the final Return with all flags
                    ' False.
                    ZR(5) = False
                End If

            End If

        Catch ex As Exception
            ' The message is shown and the array built so far is returned.
            MessageBox.Show(ex.Message)
        End Try

        Return ZR

    End Function

    ''' <summary>
    ''' Funktion checkt, Zugriffsrechte im Bereich der Alle sonstigen Books + Programmausführung vorhanden sind.
    ''' </summary>
    ''' <param name="ZRKennung">Gibt die Zugriffsrechte-Kennung für die "schützes" Daten an</param>
    ''' <param name="ZRAktion">Gibt an, welche Aktion ausgeführt werden soll</param>
    Public Function ZRAlle(ByVal ZRKennung As String, ByVal ZRAktion As String, Optional ZRAdmin As Boolean = False) As Boolean

        ' Returns one Boolean for ZRAktion under ZRKennung. The action table applies only when the
        ' current user has an in-period AnwenderZR row with Sperre 0. In the fallback the action
        ' is not examined, so an unblocked details row without ZugriffsrechteUmkehr allows every
        ' action. ZRAdmin matters only in that fallback.
        Dim dvFind As DataView
        Dim dataRow As Integer
        ' dataRowA holds the AnwenderDetails index, kept apart from dataRow, which holds the
        ' AnwenderZR index.
        Dim dataRowA As Integer
        Dim arrayKeys As Object()
        ' There are five slots only, 0-4 for Read, Write, New, Delete and Execute. No aggregate
        ' slot is needed because a single Boolean is returned.
        Dim ZR(4) As Boolean

        ' ##############################################################################################
        ' Initialiserung der Variable ZR (CheckStateArray)
        ' 
        ' Von links nach rechts: User-ZR = Read, Write, New, Delete, Execute
        ' Gesamt ZR = Read/Write/New/Delete/Execute - In Worten: Mindestens ein "User-Recht" ist gesetzt 
        ' = CanDo
        ' ##############################################################################################
        ZR(0) = False
        ZR(1) = False
        ZR(2) = False
        ZR(3) = False
        ZR(4) = False

        ' Ident 1 returns True before the Select Case, so it is allowed every ZRAktion, including
        ' ones that match no Case.
        Try
            ' ##############################################################################################
            ' Checks für Anwender "ADMIN", er darf ohne Einschränkung alles
            ' ##############################################################################################
            If projAnwenderIdent = 1 Then
                ' ##############################################################################################
                ' Master-User-Zugriffsrecht
                ' ##############################################################################################
                ' Über alles darf verfügt werden!
                ' ##############################################################################################

                Return True
            End If

            ' ##############################################################################################
            ' ab hier "normale" User
            ' Zugriffsrechte-Abfragen
            ' 1. Verweis von AnwenderIdent -> AnwenderZR / AnwenderIdent -> ZR-Kennung
            ' 2. Verweis von AnwenderIdent -> ZR-Kennung -> AnwenderZR / AnwederDetails
            ' ##############################################################################################
            dvFind = New DataView(dsAnwenderPool.Tables("AnwenderZR"))
            dvFind.Sort = "AnwenderdetailsIdent, ZRKennung, Sperre"
            arrayKeys = New Object(2) {}
            arrayKeys(0) = projAnwenderIdent
            arrayKeys(1) = ZRKennung
            arrayKeys(2) = 0
            ' This is the same three-column Find as in ZRRef: only a row with Sperre 0 for this
            ' user and key counts as found.
            dataRow = dvFind.Find(arrayKeys)

            If dataRow <> -1 Then
                ' Fall a.)

                If fctCheckHeuteInZeitraum(dvFind(dataRow)("ZRDatumVon"), dvFind(dataRow)("ZRDatumBis")) Then
                    ' Herauslesen / Saven + Ausgeben von Zugriffsrechten
                    ZR(0) = dvFind(dataRow)("ZRRead")
                    ' All five rights are read first so the Select Case below can combine them per
                    ' action. A null column throws into the Catch, which returns False.
                    ZR(1) = dvFind(dataRow)("ZRWrite")
                    ZR(2) = dvFind(dataRow)("ZRNew")
                    ZR(3) = dvFind(dataRow)("ZRDelete")
                    ZR(4) = dvFind(dataRow)("ZRExecute")
                Else
                    ' außerhalb des Zeitraums im AnwenderZR
                    Return False
                End If

                '  Prüfen, welche Aktion ausgeführt werden soll
                Select Case ZRAktion
                    ' READ passes with Read or Write, so write permission implies viewing.
                    Case "READ"
                        If ZR(0) = False AndAlso ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' NEW needs the New flag alone.
                    Case "NEW"
                        If ZR(2) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' EDIT needs Write; Read alone is not enough.
                    Case "EDIT"
                        If ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' COPY needs both Write and New; with Write True and New False it goes to
                    ' NOZR.
                    Case "COPY"
                        If ZR(1) = False OrElse ZR(2) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' DEL needs Delete plus Read or Write. For example, Read False, Write True and
                    ' Delete True passes, while Delete True with Read and Write both False fails.
                    Case "DEL"
                        If ZR(3) = False OrElse (ZR(0) = False AndAlso ZR(1) = False) Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' OV uses the same test as READ.
                    Case "OV"
                        If ZR(0) = False AndAlso ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' NOZR passes when any of the five flags is True, which matches what ZR(5)
                    ' means in ZRRef.
                    Case "NOZR"
                        If ZR(0) = False AndAlso ZR(1) = False AndAlso ZR(2) = False AndAlso ZR(3) = False AndAlso ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' SYSTEM and REPORT both test only the Execute flag.
                    Case "SYSTEM"
                        If ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "REPORT"
                        If ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' DV passes with Read, Write or Execute.
                    Case "DV"
                        If ZR(0) = False AndAlso ZR(1) = False AndAlso ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' Ident 1 already returned True at the top, so on this path the test is False
                    ' and ADMIN always goes to NOZR.
                    Case "ADMIN"
                        ' ACHTUNG:: Admin ist ein Anwender-User, kein Programm nutzer!!!
                        If projAnwenderIdent = 1 Then
                            Return True
                        Else
                            GoTo NOZR
                        End If

                End Select
            Else
                ' Fall b.)
                dvFind = New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                dvFind.Sort = "AnwenderdetailsIdent"
                ' The details lookup uses the current user's ident alone, and its result decides
                ' without looking at ZRAktion.
                dataRowA = dvFind.Find(projAnwenderIdent)

                If dataRowA <> -1 Then
                    ' A null reference counts as 0. A value of 1 grants, 2 or more delegates with
                    ' the same action and ZRAdmin, and 0 or a negative value uses this row's own
                    ' flags.
                    Dim iVerweisAnwenderIdent As Integer = If(IsDBNull(dvFind(dataRowA)("ZRAnwenderVerweis")) = True, 0, dvFind(dataRowA)("ZRAnwenderVerweis"))

                    ' A null Sperre and a null ZugriffsrechteUmkehr both default to True, and
                    ' either one being True denies.
                    Dim bolGesperrt As Boolean = If(IsDBNull(dvFind(dataRowA)("Sperre")) = True, True, dvFind(dataRowA)("Sperre"))
                    Dim bolZugUmkehr As Boolean = If(IsDBNull(dvFind(dataRowA)("ZugriffsrechteUmkehr")) = True, True, dvFind(dataRowA)("ZugriffsrechteUmkehr"))

                    ' Zugriffsrechteverweis Anwender - Anwender
                    If iVerweisAnwenderIdent = 1 Then
                        ' Master-User-Verweis
                        ' ##############################################################################################
                        ' Über alles darf verfügt werden!
                        ' ##############################################################################################
                        Return True
                        ' #######################################

                    ElseIf iVerweisAnwenderIdent > 0 Then
                        ' Interogiert Verweisanwender einzeln !!
                        ' #######################################

                        Return ZRAlleVerweis(iVerweisAnwenderIdent, ZRKennung, ZRAktion, ZRAdmin)
                        ' #######################################
                    Else
                        ' Übergabe vom Admin-Zugriff?
                        If ZRAdmin = True Then
                            ' Master-User-Verweis
                            ' ##############################################################################################
                            ' Über alles darf verfügt werden!
                            ' ##############################################################################################
                            If projAnwenderIdent = 1 Then
                                ' projAnwenderIdent cannot be 1 here because ident 1 returned at
                                ' the top, so a ZRAdmin call returns False here whatever Sperre
                                ' and ZugriffsrechteUmkehr hold.
                                Return True
                            Else
                                Return False
                            End If
                            ' #######################################
                        End If

                        ' Abfrage Zugriffs-Rechte Sperre und Umkehr_zugriffsrechte
                        'Sperre = fettes NEIN
                        If bolGesperrt = True Then
                            ' Sperre is tested before ZugriffsrechteUmkehr, but both lead to
                            ' False.
                            Return False
                        End If

                        'keine Sperre aber umkehr_zugriffsrechte = TRUE = fettes NEIN
                        If bolZugUmkehr = True Then
                            ' Past this test the final Return grants True for any ZRAktion, since
                            ' the fallback never consults the action table.
                            Return False
                        End If


                        'keine Sperre und umkehr_zugriffsrechte = grünes FAST alles (also fast TRUE)
                        Return True
                    End If

                Else
                    ' nicht im AnwenderDetails
                    Return False
                End If

            End If


' Every GoTo NOZR lands here, as does a ZRAktion that matches no Case, since there is no Case
' Else. Control leaves the Try without a Return, so the function ends with the Boolean default,
' False.
NOZR:
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Any exception, including a null rights column, is shown and reported as no access.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Funktion checkt, Zugriffsrechte im Bereich der Alle sonstigen Books + Programmausführung vorhanden sind.
    ''' </summary>
    ''' <param name="ZRAnwVerweis">Gibt den AnwenderIdent des Verweises auf</param>
    ''' <param name="ZRKennung">Gibt die Zugriffsrechte-Kennung für die "schützes" Daten an</param>
    ''' <param name="ZRAktion">Gibt an, welche Aktion ausgeführt werden soll</param>
    Public Function ZRAlleVerweis(ByVal ZRAnwVerweis As Integer, ByVal ZRKennung As String, ByVal ZRAktion As String, Optional ZRAdmin As Boolean = False) As Boolean

        ' Applies ZRAlle's rules to a referenced ident. The ident-1 check, the AnwenderZR lookup
        ' and the ADMIN case use ZRAnwVerweis, while Sperre and ZugriffsrechteUmkehr come from the
        ' current user's AnwenderDetails row. ZRAnwenderVerweis is never read here, so delegation
        ' stops after one step.
        Dim dvFind As DataView
        Dim dataRow As Integer
        Dim dataRowA As Integer
        Dim arrayKeys As Object()
        ' Five rights slots, filled from the referenced user's row.
        Dim ZR(4) As Boolean

        ' ##############################################################################################
        ' Initialiserung der Variable ZR (CheckStateArray)
        ' 
        ' Von links nach rechts: User-ZR = Read, Write, New, Delete, Execute
        ' Gesamt ZR = Read/Write/New/Delete/Execute - In Worten: Mindestens ein "User-Recht" ist gesetzt 
        ' = CanDo
        ' ##############################################################################################
        ZR(0) = False
        ZR(1) = False
        ZR(2) = False
        ZR(3) = False
        ZR(4) = False

        ' ZRAnwVerweis 1 returns True for every action. ZRAlle passes only references of 2 or
        ' more, so this shortcut matters only for direct calls.
        Try
            ' ##############################################################################################
            ' Checks für Anwender "ADMIN", er darf ohne Einschränkung alles
            ' ##############################################################################################
            If ZRAnwVerweis = 1 Then
                ' ##############################################################################################
                ' Master-User-Zugriffsrecht
                ' ##############################################################################################
                ' Über alles darf verfügt werden!
                ' ##############################################################################################

                Return True

            End If

            ' ##############################################################################################
            ' ab hier "normale" User
            ' Zugriffsrechte-Abfragen
            ' 1. Verweis von AnwenderIdent -> AnwenderZR / AnwenderIdent -> ZR-Kennung
            ' 2. Verweis von AnwenderIdent -> ZR-Kennung -> AnwenderZR / AnwederDetails
            ' ##############################################################################################
            dvFind = New DataView(dsAnwenderPool.Tables("AnwenderZR"))
            dvFind.Sort = "AnwenderdetailsIdent, ZRKennung, Sperre"
            arrayKeys = New Object(2) {}
            ' The key is the referenced ident with the given rights key and Sperre 0.
            arrayKeys(0) = ZRAnwVerweis
            arrayKeys(1) = ZRKennung
            arrayKeys(2) = 0
            dataRow = dvFind.Find(arrayKeys)

            If dataRow <> -1 Then
                ' Fall a.)

                If fctCheckHeuteInZeitraum(dvFind(dataRow)("ZRDatumVon"), dvFind(dataRow)("ZRDatumBis")) Then
                    ' Herauslesen / Saven + Ausgeben von Zugriffsrechten
                    ZR(0) = dvFind(dataRow)("ZRRead")
                    ' This uses the same column-to-slot mapping as ZRAlle; a null column throws
                    ' into the Catch and yields False.
                    ZR(1) = dvFind(dataRow)("ZRWrite")
                    ZR(2) = dvFind(dataRow)("ZRNew")
                    ZR(3) = dvFind(dataRow)("ZRDelete")
                    ZR(4) = dvFind(dataRow)("ZRExecute")
                Else
                    ' außerhalb des Zeitraums im AnwenderZR
                    Return False
                End If

                '  Prüfen, welche Aktion ausgeführt werden soll
                Select Case ZRAktion
                    ' The action table matches ZRAlle's case by case. READ and OV need Read or
                    ' Write, COPY needs Write and New, DEL needs Delete plus Read or Write, and
                    ' SYSTEM and REPORT need Execute.
                    Case "READ"
                        If ZR(0) = False AndAlso ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "NEW"
                        If ZR(2) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "EDIT"
                        If ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "COPY"
                        If ZR(1) = False OrElse ZR(2) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "DEL"
                        If ZR(3) = False OrElse (ZR(0) = False AndAlso ZR(1) = False) Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "OV"
                        If ZR(0) = False AndAlso ZR(1) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "NOZR"
                        If ZR(0) = False AndAlso ZR(1) = False AndAlso ZR(2) = False AndAlso ZR(3) = False AndAlso ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "SYSTEM"
                        If ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "REPORT"
                        If ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    Case "DV"
                        If ZR(0) = False AndAlso ZR(1) = False AndAlso ZR(4) = False Then
                            GoTo NOZR
                        Else
                            Return True
                        End If
                    ' ZRAnwVerweis 1 already returned True at the top, so ADMIN reaches NOZR here.
                    Case "ADMIN"
                        ' ACHTUNG:: Admin ist ein Anwender-User, kein Programm nutzer!!!
                        If ZRAnwVerweis = 1 Then
                            Return True
                        Else
                            GoTo NOZR
                        End If

                End Select
            Else
                ' Unlike ZRAlle, ZRAdmin is tested before the details lookup. ZRAnwVerweis is
                ' already known not to be 1, so ZRAdmin True returns False.
                If ZRAdmin = True Then
                    ' Master-User-Verweis
                    ' ##############################################################################################
                    ' Über alles darf verfügt werden!
                    ' ##############################################################################################
                    If ZRAnwVerweis = 1 Then
                        Return True
                    Else
                        Return False
                    End If
                    ' #######################################
                End If

                ' Fall b.)
                dvFind = New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                dvFind.Sort = "AnwenderdetailsIdent"
                ' The details row of projAnwenderIdent, not of ZRAnwVerweis, decides Sperre and
                ' ZugriffsrechteUmkehr; ZRAktion is not examined.
                dataRowA = dvFind.Find(projAnwenderIdent)

                If dataRowA <> -1 Then
                    ' Null values default to True and deny, as in ZRAlle.
                    Dim bolGesperrt As Boolean = If(IsDBNull(dvFind(dataRowA)("Sperre")) = True, True, dvFind(dataRowA)("Sperre"))
                    Dim bolZugUmkehr As Boolean = If(IsDBNull(dvFind(dataRowA)("ZugriffsrechteUmkehr")) = True, True, dvFind(dataRowA)("ZugriffsrechteUmkehr"))

                    ' Abfrage Zugriffs-Rechte Sperre und Umkehr_zugriffsrechte
                    'Sperre = fettes NEIN
                    If bolGesperrt = True Then
                        Return False
                    End If

                    'keine Sperre aber umkehr_zugriffsrechte = TRUE = fettes NEIN
                    If bolZugUmkehr = True Then
                        ' Only a row with both flags explicitly False reaches the unconditional
                        ' True below.
                        Return False
                    End If

                    'keine Sperre und umkehr_zugriffsrechte = grünes FAST alles (also fast TRUE)
                    Return True
                Else
                    ' nicht im AnwenderDetails
                    Return False
                End If


            End If


' GoTo targets and an unmatched ZRAktion end here; with no Return after the label, the function
' returns False.
NOZR:
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Exceptions are shown and treated as no access.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Zeigt eine Meldung an, dass keine Berechtigungen zum Ansehen,Bearbeiten der Referenz-Informationen
    ''' nicht ausreichen.
    ''' </summary>
    Public Sub subZRMeldungNoAccessRef()
        ' The message appears only when subReadBoolean returns True for SysZRNoAccessRef;
        ' otherwise the sub does nothing.
        Try
            If subReadBoolean("SysZRNoAccessRef", "A"c, Nothing) = True Then
                MessageBox.Show("Sie besitzen keinerlei Rechte für die" & vbNewLine &
                        "Anzeige oder Anpassung der Referenz-Daten!" & vbNewLine & vbNewLine &
                        "Bitte wenden Sie sich zwecks Freischaltung" & vbNewLine &
                        "an den Systemadministrator!",
                        "Keine ausreichende Zugriffs-Rechte",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Errors from reading the setting are shown rather than propagated.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Zeigt eine Meldung an, dass keine Berechtigungen für die gewünschte Aktion
    ''' ausreichen
    ''' </summary>
    Public Sub subZRMeldundNoAccessAlle(ByVal ZRAktion As String)
        ' Maps ZRAktion to a German phrase and shows it only when subReadBoolean returns True for
        ' SysZRNoAccessAlle. Matching is case-insensitive under Option Compare Text.
        Try
            If subReadBoolean("SysZRNoAccessAlle", "A"c, Nothing) = True Then
                ' An action with no Case here, such as NOZR, leaves this Nothing. VB string
                ' concatenation treats Nothing as empty, so the message then has an empty action
                ' line.
                Dim strText As String = Nothing
                Select Case ZRAktion
                    Case "READ"
                        strText = "- Anzeigen von Informationen -"
                    Case "NEW"
                        strText = "- Neuanlage von Informationen -"
                    Case "EDIT"
                        strText = "- Bearbeiten (Anpassen) von Informationen -"
                    Case "COPY"
                        strText = "- Kopieren von Informationen -"
                    Case "DEL"
                        strText = "- Löschen von Informationen -"
                    Case "OV"
                        strText = "- Anzeigen von Informationen im Überblick -"
                    ' SYSTEM and REPORT share one Execute flag in ZRAlle but get different texts
                    ' here.
                    Case "SYSTEM"
                        strText = "- Ausführen von Befehlen seitens des Betriebssystemes -"
                    Case "REPORT"
                        strText = "- Erstellen eines Berichtes -"
                    Case "DV"
                        strText = "- Vorschau und Drucken eines Berichtes/Dokumentes -"
                    Case "ADMIN"
                        strText = "- Administrator-Berechtigung -"
                End Select
                ' Uses the same title, buttons and icon as the reference-data message, with the
                ' action phrase placed between the fixed lines.
                MessageBox.Show("Für die gewünschte Aktion" & vbNewLine & vbNewLine &
                                strText & vbNewLine & vbNewLine &
                                "haben Sie keine ausreichenden Zugriffs-Rechte!" & vbNewLine & vbNewLine &
                                "Bitte wenden Sie sich zwecks Freischaltung" & vbNewLine &
                                "an den Systemadministrator!",
                                "Keine ausreichende Zugriffs-Rechte",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Errors are shown rather than propagated.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
