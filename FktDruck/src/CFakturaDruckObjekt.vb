' Builds and prints one commercial document (offer, order, invoice, delivery note and similar) for
' the booking whose ident is passed in the print parameters. Drucken checks the parameters, opens
' the database, and loads the booking, its kind, its address and its detail lines. It then fills
' two inputs for CListLabel: a list of named header fields (CItem) and a flat list of rows
' (C_DruckPosition). It also keeps running subtotals and per-main-group totals while walking the
' details, and appends the group summary rows last. Failures are turned into exceptions with
' German messages through CreateException, and the database connection is closed in every case
' once it was created.
Imports System.IO
Imports combit.ListLabel17

Public Class CFakturaDruckObjekt : Inherits CDruckObjekt

  'Parameter
  Private fBuchungsIdent As Integer
  ''' <summary>
  ''' Keys looked up in Parameter; the header/footer keys further down are also reused as field
  ''' names passed to the report.
  ''' </summary>
  Private Const cPRM_AdresseDrucken As String = "AdresseDrucken"
  Private Const cPRM_BezeichnungQualID1 As String = "BezeichnungQualID1"
  Private Const cPRM_BezeichnungQualID2 As String = "BezeichnungQualID2"
  Private Const cPRM_BuchungsIdent As String = "BuchungsIdent"
  Private Const cPRM_ConnectionString As String = "ConnectionString"

  Private Const cPRM_KopfgrafikErsteSeite As String = "KopfgrafikErsteSeite"
  Private Const cPRM_KopfgrafikFolgeseiten As String = "KopfgrafikFolgeseiten"
  Private Const cPRM_Fussgrafik As String = "Fussgrafik"

  Private Const cPRM_KopfRTFErsteSeite As String = "KopfRTFErsteSeite"
  Private Const cPRM_KopfRTFFolgeseiten As String = "KopfRTFFolgeseiten"
  Private Const cPRM_FussRTF As String = "FussRTF"
  Private Const cPRM_InformationsblockRTF As String = "InformationsblockRTF"

  Private Const cPRM_NurVorschau As String = "NurVorschau"

  Private Const cPRM_ReportDatei As String = "ReportDatei"

  Private Const cPRM_RTF_Bereinigen As String = "RTF_Bereinigen"
  Private Const cPRM_RTF_LLSkipReturnAtEndOfRTF As String = "RTF_LLSkipReturnAtEndOfRTF"
  Private Const cPRM_RTF_ParEntfernen As String = "RTF_ParEntfernen"
  Private Const cPRM_RTF_SelektiertenTextVerwenden As String = "RTF_SelektiertenTextVerwenden"
  Private Const cPRM_RuecksendeAdresse As String = "Ruecksendeadresse"

  Private Const cPRM_TrennerGueteTonalitaet As String = "TrennerGueteTonalitaet"
  Private Const cPRM_VorgabeDateiname As String = "VorgabeDateiname"

  'Zeilentypen
  Private Const cZT_Freiraum As String = "FR"
  ''' <summary>
  ''' Row-type codes written into C_DruckPosition.ZeilenTyp, so the report layout can tell free
  ''' space, footer info, text, normal article rows and subtotal rows apart.
  ''' </summary>
  Private Const cZT_Fussinfo As String = "FI"
  Private Const cZT_Text As String = "X"
  Private Const cZT_Normal As String = "N"
  Private Const cZT_Zwischensumme As String = "Z"

  'Buchungsarten
  Private Const cBAIdent_Angebot As Integer = 8
  ''' <summary>
  ''' Booking-kind idents compared with Buchung.BuchungsArtIdent and BuchungsArt.Primarykey to
  ''' choose number labels, price printing, the article-number column and offer alternatives.
  ''' </summary>
  Private Const cBAIdent_Auftrag As Integer = 1
  Private Const cBAIdent_Bestellung As Integer = 6
  Private Const cBAIdent_Direktverkauf As Integer = 7
  Private Const cBAIdent_Gutschrift As Integer = 4
  Private Const cBAIdent_Lieferschein As Integer = 3
  Private Const cBAIdent_Rechnung As Integer = 2
  Private Const cBAIdent_VorlaeufigeBestellung As Integer = 5

  Friend Sub New()
  End Sub

  ''' <summary>
  ''' Returns True only after CListLabel.Drucken has run without throwing; every failure leaves as
  ''' an exception, never as a False result.
  ''' </summary>
  Friend Overrides Function Drucken() As Boolean
    Dim bRet As Boolean = False
    Dim db As CDB = Nothing
    Dim Exception As Exception = Nothing

    ' Stores the created exception in the captured local before throwing it, so the Catch block
    ' can tell its own validation errors from unexpected ones.
    Dim ThrowExceptionX = Sub(ByVal ExType As enumExceptions, ByVal ZusatzText As String)
                            Exception = CreateException(ExType, ZusatzText)
                            Throw Exception
                          End Sub

    ' Runs before the Try block, so anything it throws is not wrapped by CreateException.
    Parameter.DebugPrintParameters()

    Try
      Dim TrennerGueteTonalitäten As String

      'Hauptgruppen
      Dim BuchungsHGList As New Dictionary(Of Integer, C_BuchungsHG)

      ' Collects preview, RTF and PDF-name settings that are handed to CListLabel.Drucken at the
      ' end.
      Dim printOptions As New CH_PrintOptions

      'Parameter checken
      If Parameter Is Nothing OrElse Parameter.Count = 0 Then
        ThrowExceptionX.Invoke(enumExceptions.ParameterNichtAngegeben, "")
      End If

      ' A missing or zero ident both stop the print here, before any database access.
      Dim BuchungsIdent As Integer = Parameter.GetIntValue(cPRM_BuchungsIdent)
      If BuchungsIdent = 0 Then
        ThrowExceptionX.Invoke(enumExceptions.BuchungsNrNichtAngegeben, "")
      End If

      Dim ConnectionString As String = Parameter.GetStringValue(cPRM_ConnectionString)
      If CString.IstLeer(ConnectionString) Then
        ThrowExceptionX.Invoke(enumExceptions.ConnectionStringNichtAngegeben, "")
      End If

      Dim ReportDatei As String = Parameter.GetStringValue(cPRM_ReportDatei)
      If CString.IstLeer(ReportDatei) Then
        ThrowExceptionX.Invoke(enumExceptions.ReportDateiNichtAngegeben, "")
      End If

      ' The report file name is resolved relative to the application directory; Path.Combine keeps
      ' the second part unchanged if it is already an absolute path.
      ReportDatei = System.IO.Path.Combine(CGH.GetAppDir, ReportDatei)
      If Not CFilesystem.FileExists(ReportDatei) Then
        ThrowExceptionX.Invoke(enumExceptions.ReportDateiNichtGefunden, ReportDatei)
      End If

      ' Both "1" and "-1" count as true, matching the numeric forms of a VB boolean; any other
      ' value leaves preview-only off.
      If Parameter.GetStringValue(cPRM_NurVorschau) = "1" OrElse Parameter.GetStringValue(cPRM_NurVorschau) = "-1" Then
        printOptions.PreviewOnly = True
      End If

      ' Stored as the integer 1 or 0 rather than a Boolean, using the same "1"/"-1" convention.
      printOptions.SkipReturnAtEndOfRTF = If(Parameter.GetStringValue(cPRM_RTF_LLSkipReturnAtEndOfRTF) = "1" OrElse Parameter.GetStringValue(cPRM_RTF_LLSkipReturnAtEndOfRTF) = "-1", 1, 0)


      ' The presence of these parameters switches the quality lines on, and their values are
      ' printed as the label between the separator and the detail value.
      Dim BezeichnungQualID1_Drucken As Boolean = Parameter.ParameterExists(cPRM_BezeichnungQualID1)
      Dim BezeichnungQualID2_Drucken As Boolean = Parameter.ParameterExists(cPRM_BezeichnungQualID2)

      Dim QualID1Trenner As String = Parameter.GetStringValue(cPRM_BezeichnungQualID1)
      Dim QualID2Trenner As String = Parameter.GetStringValue(cPRM_BezeichnungQualID2)

      ' Currency text is fixed and is used both for the currency field and the absolute-discount
      ' title.
      Dim StdWährungsString As String = "EUR"

      ' Created only after all parameter checks, so the Finally block sees Nothing when validation
      ' fails early.
      db = New CDB(ConnectionString)
      db.Open()

      Dim Buchung As CBuchung = CDataMan.GetBuchung(BuchungsIdent, db)
      If Buchung Is Nothing Then ThrowExceptionX.Invoke(enumExceptions.BuchungNichtGefunden, "Id:" & BuchungsIdent)

      Dim BuchungsArt As CBuchungsArt = CDataMan.GetBuchungsArt(Buchung.BuchungsArtIdent, db)
      If BuchungsArt Is Nothing Then ThrowExceptionX.Invoke(enumExceptions.BuchungsArtNichtGefunden, "Id:" & Buchung.BuchungsArtIdent)

      Dim Adresse As CAdresse = Nothing
      Dim Lieferant As CLieferant = Nothing
      Dim Alternativadresse As CAlternativAdresse = Nothing

      Dim AdresseInfoName As String = ""
      ' An alternative address takes precedence over the booking's own address; the customer
      ' number then comes from the main address it belongs to, plus "/" and the running number
      ' when that is non-zero, e.g. "10045/2".
      If Buchung.AlternativadressenIdent <> 0 Then
        Alternativadresse = CDataMan.GetAlternativAdresse(Buchung.AlternativadressenIdent, db)
        If Alternativadresse Is Nothing Then ThrowExceptionX.Invoke(enumExceptions.AdresseNichtGefunden, "Alternativ-Id:" & Buchung.AlternativadressenIdent)

        Dim Adr2 As CAdresse = CDataMan.GetAdresse(Alternativadresse.AdressenIdent, db)

        If Not Adr2 Is Nothing Then
          AdresseInfoName = Adr2.AdressenNummer
          If Alternativadresse.LfdNummer <> 0 Then
            AdresseInfoName &= "/" & Alternativadresse.LfdNummer
          End If
        End If

      Else
        ' Orders address a supplier instead of a customer, so KundenNr stays empty for them.
        If Buchung.BuchungsArtIdent = cBAIdent_Bestellung Then
          Lieferant = CDataMan.GetLieferant(Buchung.AdressenIdent, db)
        Else
          Adresse = CDataMan.GetAdresse(Buchung.AdressenIdent, db)
          If Adresse Is Nothing Then ThrowExceptionX.Invoke(enumExceptions.AdresseNichtGefunden, "Id:" & Buchung.AdressenIdent)

          AdresseInfoName = Adresse.AdressenNummer
        End If

      End If


      Dim Fussinfo As String = CDataMan.GetFussinfo(Buchung, db)

      Dim LL As New CListLabel

      Dim Details As IList(Of CBuchungsDetail) = CDataMan.GetBuchungsDetails(Buchung.Primarykey, db)

      Dim Fields As New List(Of CItem)

      Fields.Add(New CItem("Absender", Parameter.GetStringValue(cPRM_RuecksendeAdresse)))

      ' The flag is compared case-insensitively against "ja", "true", "1" and "-1"; otherwise the
      ' address and delivery-note fields are still added but left empty, so the report always
      ' finds them.
      If CGH.IsIn(Parameter.GetStringValue(cPRM_AdresseDrucken).ToLower, "ja", "true", "1", "-1") Then
        Fields.Add(New CItem("Zustellungsvermerk", CDruckHlpr.CreateZustellvermerkeText(Buchung, db)))
        ' The address text is chosen in the order supplier, normal address, alternative address,
        ' matching whichever object the lookup above filled.
        If Not Lieferant Is Nothing Then
          Fields.Add(New CItem("Adresse", CDruckHlpr.GetAdressenText(Lieferant, db)))
        ElseIf Not Adresse Is Nothing Then
          Fields.Add(New CItem("Adresse", CDruckHlpr.GetAdressenText(Adresse, db)))
        Else
          Fields.Add(New CItem("Adresse", CDruckHlpr.GetAlternativAdressenText(Alternativadresse, db)))
        End If
      Else
        Fields.Add(New CItem("Zustellungsvermerk", ""))
        Fields.Add(New CItem("Adresse", ""))
      End If

      ' These fields are always empty here but must exist because the report layout references
      ' them.
      Fields.Add(New CItem("Ansprechpartner", ""))
      Fields.Add(New CItem("AP_EMail", ""))
      Fields.Add(New CItem("AP_Telefax", ""))
      Fields.Add(New CItem("AP_Telefon", ""))
      Fields.Add(New CItem("BestellNr", ""))
      Fields.Add(New CItem("Bezeichnung_BestellNr", ""))
      Fields.Add(New CItem("BezeichnungNummernfeld", GetNummernFeldBezeichnung(BuchungsArt)))
      Fields.Add(New CItem("Nummer", Buchung.BuchungsNummer))
      Fields.Add(New CItem("Datum", Buchung.BuchungsDatum))


      Fields.Add(New CItem("DruckTyp", BuchungsArt.BuchungsArtKB))
      Fields.Add(New CItem("Fussinfo", Fussinfo))

      Fields.Add(New CItem("KopfZeile2_Drucken", "0"))

      Fields.Add(New CItem("Kopfinfo", CDataMan.GetKopfinfo(Buchung, db)))
      Fields.Add(New CItem("KundenNr", AdresseInfoName))
      Fields.Add(New CItem("Mitarbeiter", ""))
      Fields.Add(New CItem("Logo_Drucken", "1"))

      ' The article-number column is printed only for orders.
      If BuchungsArt.Primarykey = cBAIdent_Bestellung Then
        Fields.Add(New CItem("SpalteArtikelNr_Drucken", True))
      Else
        Fields.Add(New CItem("SpalteArtikelNr_Drucken", False))
      End If

      Fields.Add(New CItem("SpaltePosition_Drucken", Buchung.PosSpalteDrucken))

      Fields.Add(New CItem("PreiseDrucken", PreiseDrucken(Buchung)))

      Fields.Add(New CItem("MengenFormat", CreateLLZahlenFormat(Buchung.ADSMenge)))

      Fields.Add(New CItem("OhneMwSt", Buchung.UmsatzsteuerBefreit))

      ' Rates stay 0 when the booking is tax-exempt or has no tax amount at that rate, so the
      ' printed percentages match the amounts in SummeMwStBetrag1/2.
      Dim MwStProzentNS As Decimal = 0
      Dim MwStProzentES As Decimal = 0

      If Buchung.UmsatzsteuerBefreit = False Then
        If Buchung.UmsatzsteuerNS <> 0 Then
          MwStProzentNS = Buchung.UStSatzNS
        End If
        If Buchung.UmsatzsteuerES <> 0 Then
          MwStProzentES = Buchung.UStSatzES
        End If


        ' The VAT column is shown only when non-deleted details exist at both the normal and the
        ' reduced rate; with a single rate the per-line marker would add nothing.
        If Details.Where(Function(d) Not d.DelFlag AndAlso d.UmsatzsteuerSatz = MwStProzentNS).Count > 0 AndAlso Details.Where(Function(d) Not d.DelFlag AndAlso d.UmsatzsteuerSatz = MwStProzentES).Count > 0 Then
          Fields.Add(New CItem("SpalteMwSt_Drucken", True))
        Else
          Fields.Add(New CItem("SpalteMwSt_Drucken", False))
        End If
      Else
        Fields.Add(New CItem("SpalteMwSt_Drucken", False))
      End If

      Fields.Add(New CItem("MwStProzent1", CGH.StdFormatZahl(MwStProzentNS, True, False, "")))
      Fields.Add(New CItem("MwStProzent2", CGH.StdFormatZahl(MwStProzentES, True, False, "")))
      Fields.Add(New CItem("PreisbasisBrutto", IsBuchungBruttoRechnung(Buchung)))

      ' Gross bookings use the gross decimal places for unit and total prices, net bookings the
      ' net ones; CreateLLZahlenFormat turns each count into a report number format.
      If IsBuchungBruttoRechnung(Buchung) Then
        Fields.Add(New CItem("PreisFormat", CreateLLZahlenFormat(Buchung.ADSPreisBrutto)))
        Fields.Add(New CItem("GesamtPreisFormat", CreateLLZahlenFormat(Buchung.ADSSumPreisBrutto)))
      Else
        Fields.Add(New CItem("PreisFormat", CreateLLZahlenFormat(Buchung.ADSPreisNetto)))
        Fields.Add(New CItem("GesamtPreisFormat", CreateLLZahlenFormat(Buchung.ADSSumPreisNetto)))
      End If


      Fields.Add(New CItem("SummeGesamtBetrag", CGH.StdFormatBetrag(Buchung.GesamtUmsatz, False, False)))
      Fields.Add(New CItem("SummeMwStBetrag1", CGH.StdFormatBetrag(Buchung.UmsatzsteuerNS, False, False)))
      Fields.Add(New CItem("SummeMwStBetrag2", CGH.StdFormatBetrag(Buchung.UmsatzsteuerES, False, False)))
      Fields.Add(New CItem("SummeNettobetrag", CGH.StdFormatBetrag(Buchung.Umsatz, False, False)))

      Fields.Add(New CItem("Titel", BuchungsArt.BuchungsArt))

      Fields.Add(New CItem("TitelGesamtbetrag", "Gesamtsumme"))

      ' RabattartIdent 1 labels the discount as a percentage, any other value as an absolute
      ' amount in the fixed currency; with no discount both fields are empty.
      If Buchung.SummenRabatt <> 0 Then
        If Buchung.RabattartIdent = 1 Then
          Fields.Add(New CItem("SummenRabattTitel", "Summenrabatt %"))
        Else
          Fields.Add(New CItem("SummenRabattTitel", "Summenrabatt " & StdWährungsString))
        End If
        Fields.Add(New CItem("SummenRabatt", CGH.StdFormatBetrag(Buchung.SummenRabatt, False, False)))
      Else
        Fields.Add(New CItem("SummenRabatt", ""))
        Fields.Add(New CItem("SummenRabattTitel", ""))
      End If

      Fields.Add(New CItem("Währungssymbol", StdWährungsString))
      Fields.Add(New CItem("Zahlungsbedingungen", ""))
      Fields.Add(New CItem("Skontotext", CDataMan.GetSkontotext(Buchung, db)))
      Fields.Add(New CItem("Summenbild_Drucken", Buchung.SummenBild))

      Dim DruckList As New List(Of C_DruckPosition)

      ' Running total of normal rows since the last subtotal row; each subtotal row takes this
      ' value and resets it to 0.
      Dim GesamtPreis As Decimal = 0

      ' Loads each distinct non-zero main group of the non-deleted details once, keyed by its
      ' ident, so the loop below can count and sum positions per group.
      For Each dtl In Details.Where(Function(d) Not d.DelFlag AndAlso d.BuchungsDetailHGIdent <> 0)
        If Not BuchungsHGList.ContainsKey(dtl.BuchungsDetailHGIdent) Then
          Dim BuchungsHG As New C_BuchungsHG
          BuchungsHG.InitByPrimarykey(dtl.BuchungsDetailHGIdent, db)
          BuchungsHGList.Add(dtl.BuchungsDetailHGIdent, BuchungsHG)
        End If
      Next

      ' Details without a main group have ident 0; this placeholder gives them a group entry, so
      ' the lookup in the main loop finds them too.
      If Not BuchungsHGList.ContainsKey(0) Then
        Dim hg As New C_BuchungsHG
        hg.HGKennung = ""
        hg.HGText = "Keiner Hauptgruppe zugewiesen"
        BuchungsHGList.Add(0, hg)
      End If

      Dim AktHG As C_BuchungsHG = Nothing

      'Positionen einlesen

      If Parameter.ParameterExists(cPRM_TrennerGueteTonalitaet) Then
        ' Without the parameter, a single space separates the parts of the additional text line.
        TrennerGueteTonalitäten = Parameter.GetStringValue(cPRM_TrennerGueteTonalitaet)
      Else
        TrennerGueteTonalitäten = " "
      End If

      ' Details are read in their stored order; each non-deleted detail can add several rows, in
      ' the order header info, subtotal before, article row, second name, additional line,
      ' features, description, footer info, separator line, free space, subtotal after, page break
      ' after.
      For Each Detail As CBuchungsDetail In Details

        If Detail.DelFlag = False Then
          'KopfInfos
          If CString.HatInhalt(Detail.KopfInfo) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.KopfInfo), True), .ZeilenTyp = cZT_Text})
          End If

          'Zwichensumme davor
          If Detail.StrgZS AndAlso Not Detail.StrgSWPosition Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = Detail.StrgZSText, .Zwischensumme = GesamtPreis, .ZeilenTyp = cZT_Zwischensumme})
            GesamtPreis = 0
          End If

          'Hyperlinks   http://www.list-and-label-support.templates.combit.net/templates/preview/OrderLines-Item-Text2.htm

          Dim rec As New C_DruckPosition
          With rec
            .ArtikelNrLieferant = Detail.ArtikelNrLieferant
            .Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.ArtikelBezeichnung1), True)
            ' For gross bookings the stored net price is converted with the line's VAT rate,
            ' unless the booking is tax-exempt.
            If IsBuchungBruttoRechnung(Buchung) AndAlso Not Buchung.UmsatzsteuerBefreit Then
              .Einzelpreis = CalcBruttopreis(Detail.Preis, Detail.UmsatzsteuerSatz)
            Else
              .Einzelpreis = Detail.Preis
            End If

            'Gesamtpreis
            If BuchungsArt.Primarykey = cBAIdent_Angebot AndAlso Detail.AlternativProdukt Then
              .Gesamtpreis = 0
            Else
              ' Gross totals are recomputed from the gross unit price and rounded, e.g. quantity 3
              ' × 11.90 = 35.70; net totals use the stored PreisGesamt.
              If IsBuchungBruttoRechnung(Buchung) Then
                .Gesamtpreis = CGH.RoundCur(Detail.Menge * .Einzelpreis)
              Else
                .Gesamtpreis = Detail.PreisGesamt
              End If
            End If

            .IstAlternativPosition = Detail.AlternativProdukt
            .IstSummenbildZeile = False

            If IsBuchungBruttoRechnung(Buchung) AndAlso Not Buchung.UmsatzsteuerBefreit Then
              .Listenpreis = CalcBruttopreis(Detail.PreisSTD, Detail.UmsatzsteuerSatz)
            Else
              .Listenpreis = Detail.PreisSTD
            End If

            ' A page break placed before the detail is set on the article row itself; a break
            ' placed after gets its own blank row further down.
            .ManuellerSeitenwechsel = If(Detail.StrgSW AndAlso Not Detail.StrgSWPosition, True, False)

            .Menge = Detail.Menge


            Dim Mengeneinheit As CMengeneinheit = CDataMan.GetMengeneinheit(Detail.MEIdent, db)
            If Not Mengeneinheit Is Nothing Then
              .Mengeneinheit = Mengeneinheit.MeBezeichnungKurz
            End If

            ' Tax-exempt bookings leave the VAT marker empty; otherwise it is the formatted rate
            ' plus "%".
            If Not Buchung.UmsatzsteuerBefreit Then
              .MwStKennzeichen = CGH.StdFormatZahl(Detail.UmsatzsteuerSatz, False, False, "") & "%"
            End If

            .PositionsNr = Detail.PositionsNummer
            .ZeilenTyp = cZT_Normal

            ' Added for every article row, including offer alternatives whose total is 0.
            GesamtPreis += .Gesamtpreis

            ' A group identifier is prefixed to the position number, e.g. group "A" and position
            ' "3" give "A.3"; offer alternatives are not counted in the group's position count or
            ' revenue.
            If BuchungsHGList.TryGetValue(Detail.BuchungsDetailHGIdent, AktHG) Then
              If CString.HatInhalt(AktHG.HGKennung.Trim) Then
                .PositionsNr = AktHG.HGKennung.Trim & "." & .PositionsNr
              End If

              If BuchungsArt.Primarykey = cBAIdent_Angebot AndAlso Detail.AlternativProdukt Then
              Else
                AktHG.AnzahlPositionen += 1
                AktHG.Gesamtumsatz += .Gesamtpreis
              End If
            End If

          End With
          DruckList.Add(rec)

          If CString.HatInhalt(Detail.ArtikelBezeichnung2) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.ArtikelBezeichnung2), True), .ZeilenTyp = cZT_Text})
          End If

          'Zusatzzeile2..8
          Dim zs As String = ""
          ' Each part is added with the separator in front, so the combined text starts with one
          ' separator before the next call is applied.
          If BezeichnungQualID1_Drucken Then
            If CString.HatInhalt(Detail.QualID1) Then
              zs &= String.Format("{0}{1}{2}", TrennerGueteTonalitäten, QualID1Trenner, Detail.QualID1)
            End If
          End If

          If BezeichnungQualID2_Drucken Then
            If CString.HatInhalt(Detail.QualID2) Then
              zs &= String.Format("{0}{1}{2}", TrennerGueteTonalitäten, QualID2Trenner, Detail.QualID2)
            End If
          End If

          If Detail.LieferantenIdent <> 0 Then
            Dim Hersteller As CLieferant = CDataMan.GetLieferant(Detail.LieferantenIdent, db)

            If Not Hersteller Is Nothing AndAlso CString.HatInhalt(Hersteller.AdressenKurzkennung) Then
              zs &= String.Format("{0}Hersteller: {1}", TrennerGueteTonalitäten, Hersteller.AdressenKurzkennung)
            End If
          End If

          ' Applied before the article number is appended, so the "Art-Nr.:" part keeps its
          ' leading separator when other parts precede it.
          zs = CString.RemoveTextAtBeginning(zs, TrennerGueteTonalitäten, False)

          If CString.HatInhalt(Detail.ArtikelNummer) Then
            zs &= String.Format("{0}Art-Nr.: {1}", TrennerGueteTonalitäten, Detail.ArtikelNummer)
          End If

          ' Trimming removes a leading space separator left when the article number is the only
          ' part.
          zs = zs.Trim

          ' Only a non-empty additional line becomes a text row.
          If CString.HatInhalt(zs) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = zs, .ZeilenTyp = cZT_Text})
          End If

          'Merkmale
          If Detail.DruckenMerkmale AndAlso CString.HatInhalt(Detail.Merkmale) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.Merkmale), True), .ZeilenTyp = cZT_Text})
          End If

          'Beschreibung
          If Detail.DruckenBeschreibung AndAlso CString.HatInhalt(Detail.ArtikelBeschreibung) Then
            DruckList.Add(New C_DruckPosition With {.Beschreibung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.ArtikelBeschreibung), True), .ZeilenTyp = cZT_Text})
          End If

          'FussInfos
          If CString.HatInhalt(Detail.FussInfo) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.FussInfo), True), .ZeilenTyp = cZT_Text})
          End If

          If Detail.StrgFT AndAlso CString.HatInhalt(Detail.StrgFTBeschreibung) Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Detail.StrgFTBeschreibung), True), .ZeilenTyp = cZT_Text})
          End If

          'Trennlinie
          If Detail.StrgTL Then
            DruckList.Add(New C_DruckPosition With {.Trennlinie = True, .TrennlinienHoehe = CGH.GetHighest(Detail.StrgTLDicke, 1), .ZeilenTyp = cZT_Text})
          End If

          'Freiraum danach
          If Detail.StrgAS AndAlso Detail.StrgASHoehe > 0 Then
            DruckList.Add(New C_DruckPosition With {.FreiraumHoehe = Detail.StrgASHoehe, .ZeilenTyp = cZT_Freiraum})
          End If

          'Zwichensumme danach
          If Detail.StrgZS AndAlso Detail.StrgSWPosition Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = Detail.StrgZSText, .Zwischensumme = GesamtPreis, .ZeilenTyp = cZT_Zwischensumme})
            GesamtPreis = 0
          End If

          'Seitenwechsel danach
          If Detail.StrgSW AndAlso Detail.StrgSWPosition Then
            DruckList.Add(New C_DruckPosition With {.Bezeichnung = " ", .ManuellerSeitenwechsel = True, .ZeilenTyp = cZT_Text})
          End If
        End If

      Next

      'Wenn sonst nichts angedruckt
      If DruckList.Count = 0 Then
        DruckList.Add(New C_DruckPosition With {.ZeilenTyp = cZT_Text, .Bezeichnung = " "})
      End If

      ' The footer info is added to the header fields and, when not empty, also appended as its
      ' own row after all detail rows.
      If CString.HatInhalt(Fussinfo) Then
        DruckList.Add(New C_DruckPosition With {.ZeilenTyp = cZT_Fussinfo, .Bezeichnung = Fussinfo})
      End If

      'Summenbildung HG
      If BuchungsHGList.ContainsKey(0) AndAlso BuchungsHGList(0).AnzahlPositionen = 0 Then BuchungsHGList.Remove(0)

      ' The placeholder group 0 is dropped first if no position used it; the remaining groups
      ' become summary rows sorted by identifier, with Menge carrying the position count and
      ' Gesamtpreis the summed revenue.
      For Each hg In BuchungsHGList.Values.OrderBy(Function(d) d.HGKennung).ToList
        DruckList.Add(New C_DruckPosition With {.IstSummenbildZeile = True, .PositionsNr = hg.HGKennung, .Bezeichnung = hg.HGText,
                                              .Menge = hg.AnzahlPositionen, .Gesamtpreis = hg.Gesamtumsatz})

      Next

      'Seitenweise Grafiken
      Dim PagesPicture As New List(Of String)


      ' Each header/footer RTF or graphic parameter becomes a field under its parameter name, with
      ' an empty value when missing or blank, so the layout can always reference it.
      If Parameter.ParameterExists(cPRM_KopfRTFErsteSeite) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfRTFErsteSeite)) Then
        Fields.Add(New CItem(cPRM_KopfRTFErsteSeite, Parameter.GetStringValue(cPRM_KopfRTFErsteSeite)))
      Else
        Fields.Add(New CItem(cPRM_KopfRTFErsteSeite, ""))
      End If

      If Parameter.ParameterExists(cPRM_KopfgrafikErsteSeite) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite)) Then
        PagesPicture.Add(Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite))
        Fields.Add(New CItem(cPRM_KopfgrafikErsteSeite, Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite)))
      Else
        Fields.Add(New CItem(cPRM_KopfgrafikErsteSeite, ""))
      End If

      If Parameter.ParameterExists(cPRM_KopfRTFFolgeseiten) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfRTFFolgeseiten)) Then
        Fields.Add(New CItem(cPRM_KopfRTFFolgeseiten, Parameter.GetStringValue(cPRM_KopfRTFFolgeseiten)))
      Else
        Fields.Add(New CItem(cPRM_KopfRTFFolgeseiten, ""))
      End If

      If Parameter.ParameterExists(cPRM_KopfgrafikFolgeseiten) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten)) Then
        PagesPicture.Add(Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten))
        Fields.Add(New CItem(cPRM_KopfgrafikFolgeseiten, Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten)))
      Else
        Fields.Add(New CItem(cPRM_KopfgrafikFolgeseiten, ""))
      End If

      If Parameter.ParameterExists(cPRM_FussRTF) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_FussRTF)) Then
        Fields.Add(New CItem(cPRM_FussRTF, Parameter.GetStringValue(cPRM_FussRTF)))
      Else
        Fields.Add(New CItem(cPRM_FussRTF, ""))
      End If

      If Parameter.ParameterExists(cPRM_Fussgrafik) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_Fussgrafik)) Then
        PagesPicture.Add(Parameter.GetStringValue(cPRM_Fussgrafik))
        Fields.Add(New CItem(cPRM_Fussgrafik, Parameter.GetStringValue(cPRM_Fussgrafik)))
      Else
        Fields.Add(New CItem(cPRM_Fussgrafik, ""))
      End If

      If Parameter.ParameterExists(cPRM_InformationsblockRTF) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_InformationsblockRTF)) Then
        Fields.Add(New CItem(cPRM_InformationsblockRTF, Parameter.GetStringValue(cPRM_InformationsblockRTF)))
      Else
        Fields.Add(New CItem(cPRM_InformationsblockRTF, ""))
      End If

      ' Booking-kind name and number are joined with no separator, e.g. "Rechnung" and "4711" give
      ' "Rechnung4711.pdf".
      printOptions.DefaultPDFExportFilename = String.Format("{0}{1}.pdf", BuchungsArt.BuchungsArt, Buchung.BuchungsNummer)

      Dim VorgabeDateiname As String = Parameter.GetStringValue(cPRM_VorgabeDateiname)

      LL.Drucken(ReportDatei, DruckList, Fields, PagesPicture, printOptions, Nothing, VorgabeDateiname)

      bRet = True

    Catch ex As Exception
      If Not Exception Is Nothing Then Throw Exception
      Throw CreateException(enumExceptions.Standard, "", ex)
    Finally
      ' Runs on success and failure alike; db is still Nothing if validation failed before it was
      ' created.
      If Not db Is Nothing Then db.Close(True, True)
    End Try

    Return bRet
  End Function

  ''' <summary>
  ''' Adds the VAT percentage and rounds to currency, e.g. 10.00 at 19 gives 10.00 × 119 / 100 =
  ''' 11.90; a rate of 0 or below returns the net price unchanged.
  ''' </summary>
  Private Function CalcBruttopreis(ByVal parNettopreis As Decimal, ByVal parUstProzent As Decimal) As Decimal
    Dim ret As Decimal = parNettopreis

    If parUstProzent > 0 Then
      ret = CGH.RoundCur(parNettopreis * (100 + parUstProzent) / 100)
    End If

    Return ret
  End Function

  ''' <summary>
  ''' Message is the text for the exception kind, followed by a space and the extra text when that
  ''' has content; a passed exception becomes the inner exception.
  ''' </summary>
  Private Function CreateException(ByVal parExType As enumExceptions, Optional ByVal parZusatzText As String = "", Optional ByVal parException As Exception = Nothing) As Exception
    Dim ret As Exception
    Dim ErrText As String = ""

    ErrText = GetExceptionText(parExType)

    If CString.HatInhalt(parZusatzText) Then
      ErrText &= " " & parZusatzText
    End If

    If Not parException Is Nothing Then
      ret = New Exception(ErrText, parException)
    Else
      ret = New Exception(ErrText)
    End If

    Return ret
  End Function

  ''' <summary>
  ''' Builds a report number mask with the given number of decimal places, e.g. 2 gives
  ''' "-,---,--&amp;.&amp;&amp;"; 0 or a negative count gives the integer mask "---,---,--&amp;".
  ''' </summary>
  Private Function CreateLLZahlenFormat(ByVal parAnzahlDezimalstellen As Integer) As String
    Dim FormatString As String = ""

    If parAnzahlDezimalstellen > 0 Then
      FormatString = "-,---,--&." & New String("&"c, parAnzahlDezimalstellen)
    Else
      FormatString = "---,---,--&"
    End If

    Return FormatString

  End Function

  ''' <summary>
  ''' Kinds without their own case, including Standard, get the general print-error message.
  ''' </summary>
  Private Function GetExceptionText(ByVal parExType As enumExceptions) As String
    Dim errStr As String = ""

    Select Case parExType
      Case enumExceptions.AdresseNichtGefunden
        errStr = "Die angegebene Adresse wurde nicht gefunden."
      Case enumExceptions.BuchungNichtGefunden
        errStr = "Die angegebene Buchung wurde nicht gefunden."
      Case enumExceptions.BuchungsArtNichtGefunden
        errStr = "Die angegebene BuchungsArt wurde nicht gefunden."
      Case enumExceptions.BuchungsNrNichtAngegeben
        errStr = "Es wurden keine Buchungs-Nr. angegeben."
      Case enumExceptions.ConnectionStringNichtAngegeben
        errStr = "Es wurden kein Connectionstring angegeben."
      Case enumExceptions.ParameterNichtAngegeben
        errStr = "Es wurden keine Druckparameter angegeben."
      Case enumExceptions.ReportDateiNichtAngegeben
        errStr = "Es wurden keine Report-Datei angegeben."
      Case enumExceptions.ReportDateiNichtGefunden
        errStr = "Die Report-Datei konnte nicht gefunden werden oder es ist kein Zugriff möglich."
      Case Else
        errStr = "Beim Drucken ist ein Fehler aufgetreten."
    End Select

    Return errStr

  End Function

  ''' <summary>
  ''' A BuchungsArt of Nothing yields an empty label; unknown kinds and direct sales get the plain
  ''' "Nr.".
  ''' </summary>
  Private Function GetNummernFeldBezeichnung(ByVal BuchungsArt As CBuchungsArt)
    Dim NummernFeldBezeichnung As String = ""

    If Not BuchungsArt Is Nothing Then
      Select Case BuchungsArt.Primarykey
        Case cBAIdent_Angebot
          NummernFeldBezeichnung = "Angebots-Nr."
        Case cBAIdent_Auftrag
          NummernFeldBezeichnung = "Auftrags-Nr."
        Case cBAIdent_Bestellung
          NummernFeldBezeichnung = "Bestell-Nr."
        Case cBAIdent_Direktverkauf
          NummernFeldBezeichnung = "Nr."
        Case cBAIdent_Gutschrift
          NummernFeldBezeichnung = "Gutschrifts-Nr."
        Case cBAIdent_Lieferschein
          NummernFeldBezeichnung = "Lieferschein-Nr."
        Case cBAIdent_Rechnung
          NummernFeldBezeichnung = "Rechnungs-Nr."
        Case cBAIdent_VorlaeufigeBestellung
          NummernFeldBezeichnung = "Bestell-Nr."
        Case Else
          NummernFeldBezeichnung = "Nr."
      End Select
    End If

    Return NummernFeldBezeichnung
  End Function

  ''' <summary>
  ''' A booking of Nothing counts as net.
  ''' </summary>
  Private Function IsBuchungBruttoRechnung(ByVal parBuchung As CBuchung) As Boolean
    If Not parBuchung Is Nothing AndAlso parBuchung.BuchungsBasisIdent = enumBuchungsbasis.cBrutto Then
      Return True
    End If
    Return False
  End Function


  ''' <summary>
  ''' Delivery notes, provisional orders and orders are printed without prices; every other kind
  ''' shows them.
  ''' </summary>
  Private Function PreiseDrucken(ByVal pBuchung As CBuchung) As Boolean
    Select Case pBuchung.BuchungsArtIdent
      Case cBAIdent_Lieferschein, cBAIdent_VorlaeufigeBestellung, cBAIdent_Bestellung
        Return False
      Case Else
        Return True
    End Select

  End Function

#Region "Helper"
  ''' <summary>
  ''' One row of the flat list handed to the report; which properties are filled depends on
  ''' ZeilenTyp and on whether it is a group summary row.
  ''' </summary>
  Private Class C_DruckPosition
    Public Property ArtikelNrLieferant As String
    Public Property Beschreibung As String
    Public Property Bezeichnung As String
    Public Property Einzelpreis As Decimal
    Public Property FreiraumHoehe As Decimal
    Public Property Gesamtpreis As Decimal
    Public Property IstAlternativPosition As Boolean
    Public Property IstSummenbildZeile As Boolean
    Public Property Kursivdruck As Boolean
    Public Property Langtext As String
    Public Property LetzteZeile As Boolean
    Public Property Listenpreis As Decimal
    Public Property ManuellerSeitenwechsel As Boolean
    Public Property Menge As Decimal
    Public Property Mengeneinheit As String
    Public Property Merkmale As String
    Public Property MwStKennzeichen As String
    Public Property PositionsNr As String
    Public Property PosLiefertermin As DateTime
    Public Property RabattProzent As Decimal
    Public Property Trennlinie As Boolean
    Public Property TrennlinienHoehe As Decimal
    Public Property Uebertrag As Decimal
    Public Property ZeilenTyp As String
    Public Property ZusatzLeerzeile As Boolean
    Public Property Zwischensumme As Decimal
  End Class


  ''' <summary>
  ''' Adds per-print counters to a main group; Drucken increases them while reading the details and
  ''' prints them as the group summary rows.
  ''' </summary>
  Private Class C_BuchungsHG : Inherits CBuchungsDetailsHG
    Public Property AnzahlPositionen As Integer
    Public Property Gesamtumsatz As Decimal

  End Class

#End Region

  ''' <summary>
  ''' Each value selects its message in GetExceptionText; Standard is used when an unexpected
  ''' exception is wrapped.
  ''' </summary>
  Private Enum enumExceptions
    Standard
    AdresseNichtGefunden
    BuchungsArtNichtGefunden
    BuchungsNrNichtAngegeben
    BuchungNichtGefunden
    ConnectionStringNichtAngegeben
    ParameterNichtAngegeben
    ReportDateiNichtAngegeben
    ReportDateiNichtGefunden


  End Enum


End Class
