''' <summary>
''' Turns integer keys into display text from lookup tables in the dsCrossRefArtikel,
''' dsCrossRefAdressen and dsCrossRefZusatz datasets, so those tables must be filled before any
''' call. Each function builds a fresh DataView over its table, sorts it by the key column and calls
''' Find, which returns a row index or -1. A key of 0 returns at once without touching the data: an
''' empty string for WarenGruppe and BuchungsStatus, a single space for the others. A key with no
''' matching row always yields an empty string.
''' </summary>
Module modAllerlei
    Public Function fctLookupWarenGruppe(WGIdent As Integer) As String
        Dim dvWarenGruppen As DataView
        Dim sWarenGruppe As String = ""
        Dim iRow As Integer
        If WGIdent = 0 Then Return ""

        dvWarenGruppen = New DataView(dsCrossRefArtikel.Tables("WarenGruppen"))
        dvWarenGruppen.Sort = "WarenGruppenIdent"
        ' Find relies on the Sort set just above. For WGIdent 7 it returns the index of the row
        ' whose WarenGruppenIdent is 7, or -1 when none has it.
        iRow = dvWarenGruppen.Find(WGIdent)
        If iRow <> -1 Then
            sWarenGruppe = dvWarenGruppen(iRow).Item("WarenGruppe")
        End If
        Return sWarenGruppe
    End Function
    Public Function fctLookupOrt(OrtIdent As Integer) As String
        Dim dvOrte As DataView
        Dim sOrt As String = ""
        Dim iRow As Integer
        If IsDBNull(OrtIdent) OrElse OrtIdent = 0 Then Return " "

        dvOrte = New DataView(dsCrossRefAdressen.Tables("Orte"))
        dvOrte.Sort = "OrtIdent"
        iRow = dvOrte.Find(OrtIdent)
        If iRow <> -1 Then
            sOrt = dvOrte(iRow).Item("Ort")
        End If
        Return sOrt
    End Function
    ''' <summary>
    ''' Same lookup on the Orte table as fctLookupOrt, but it returns the Postleitzahl column for
    ''' the key.
    ''' </summary>
    Public Function fctLookupPostleitzahl(OrtIdent As Integer) As String
        Dim dvOrte As DataView
        Dim sPostleitzahl As String = ""
        Dim iRow As Integer
        If IsDBNull(OrtIdent) OrElse OrtIdent = 0 Then Return " "

        dvOrte = New DataView(dsCrossRefAdressen.Tables("Orte"))
        dvOrte.Sort = "OrtIdent"
        iRow = dvOrte.Find(OrtIdent)
        If iRow <> -1 Then
            sPostleitzahl = dvOrte(iRow).Item("Postleitzahl")
        End If
        Return sPostleitzahl
    End Function
    Public Function fctLookupAdressart(AdressartIdent As Integer) As String
        Dim sAdressArt As String = ""
        If IsDBNull(AdressartIdent) OrElse AdressartIdent = 0 Then Return " "

        Dim dvAdressarten As New DataView(dsCrossRefAdressen.Tables("Adressarten"))
        dvAdressarten.Sort = "AdressartIdent"
        Dim iRow As Integer = dvAdressarten.Find(AdressartIdent)
        If iRow <> -1 Then
            sAdressArt = dvAdressarten(iRow).Item("Adressart")
        End If
        Return sAdressArt
    End Function
    Public Function fctLookupBuchungsart(BuchungsartIdent As Integer) As String
        Dim sBuchungsart As String = ""
        If IsDBNull(BuchungsartIdent) OrElse BuchungsartIdent = 0 Then Return " "

        Dim dvBuchungsart As New DataView(dsCrossRefZusatz.Tables("Buchungsarten"))
        dvBuchungsart.Sort = "BuchungsartIdent"
        Dim iRow As Integer = dvBuchungsart.Find(BuchungsartIdent)
        If iRow <> -1 Then
            sBuchungsart = dvBuchungsart(iRow).Item("BuchungsArt")
        End If
        Return sBuchungsart
    End Function
    Public Function fctLookupBuchungsStatus(BSIdent As Integer) As String
        Dim sBuchungsStatus As String = ""
        If BSIdent = 0 Then Return ""

        Dim dvBuchungsStatus As New DataView(dsCrossRefZusatz.Tables("BuchungsStatus"))
        dvBuchungsStatus.Sort = "BuchungsStatusIdent"
        Dim iRow As Integer = dvBuchungsStatus.Find(BSIdent)
        If iRow <> -1 Then
            sBuchungsStatus = dvBuchungsStatus(iRow).Item("BuchungsStatus")
        End If
        Return sBuchungsStatus
    End Function

End Module
