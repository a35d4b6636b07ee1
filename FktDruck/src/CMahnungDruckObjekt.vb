' Prints a dunning notice (Mahnung) from the settings in the inherited Parameter collection.
' Drucken first checks the Mahnung ident, the connection string and the report file, and only then
' opens the database. It loads the Mahnung and its address, and collects named CItem header
' fields. It also builds a list of C_DruckPosition rows from the journal. Both lists go to
' CListLabel.Drucken together with the report path. Validation failures raise exceptions whose
' German message comes from GetExceptionText, and the database is closed in Finally on every path.
Imports Microsoft.VisualBasic
Imports SystemHelper
Imports System


''' <summary>
''' Instances are built through the Friend constructor, so only code in the same assembly can create
''' one.
''' </summary>
Public Class CMahnungDruckObjekt : Inherits CDruckObjekt

#Region "Classvariablen"
    Private fBuchungsIdent As Integer
    ''' <summary>
    ''' Opened and closed inside Drucken; as a field it keeps its last reference after a call ends.
    ''' </summary>
    Private mDatenbank As CDB
#End Region

#Region "Parameter"
    ''' <summary>
    ''' Key names looked up in Parameter through CParameter's SindGleich comparison; several also
    ''' serve as the item names under which layout values reach the report.
    ''' </summary>
    Private Const cPRM_AdresseDrucken As String = "AdresseDrucken"
    Private Const cPRM_ConnectionString As String = "ConnectionString"
    Private Const cPRM_KopfgrafikErsteSeite As String = "KopfgrafikErsteSeite"
    Private Const cPRM_KopfgrafikFolgeseiten As String = "KopfgrafikFolgeseiten"
    Private Const cPRM_Fussgrafik As String = "Fussgrafik"
    Private Const cPRM_KopfRTFErsteSeite As String = "KopfRTFErsteSeite"
    Private Const cPRM_KopfRTFFolgeseiten As String = "KopfRTFFolgeseiten"
    Private Const cPRM_FussRTF As String = "FussRTF"
    Private Const cPRM_InformationsblockRTF As String = "InformationsblockRTF"
    Private Const cPRM_MahnungIdent As String = "MahnungIdent"
    Private Const cPRM_NurVorschau As String = "NurVorschau"
    Private Const cPRM_ReportDatei As String = "ReportDatei"
    Private Const cPRM_RTF_Bereinigen As String = "RTF_Bereinigen"
    Private Const cPRM_RTF_LLSkipReturnAtEndOfRTF As String = "RTF_LLSkipReturnAtEndOfRTF"
    Private Const cPRM_RTF_ParEntfernen As String = "RTF_ParEntfernen"
    Private Const cPRM_RTF_SelektiertenTextVerwenden As String = "RTF_SelektiertenTextVerwenden"
    Private Const cPRM_RTFObertext As String = "RTFObertext"
    Private Const cPRM_RTFUntertext As String = "RTFUntertext"
    Private Const cPRM_RuecksendeAdresse As String = "Ruecksendeadresse"
    Private Const cPRM_VorgabeDateiname As String = "VorgabeDateiname"

    ''' <summary>
    ''' Zeilentyp marker for journal rows; the empty-list placeholder row uses "X" instead.
    ''' </summary>
    Private Const cZT_Normal As String = "N"
    Private Const cZT_Saldo As String = "S"
#End Region

#Region "Classenum"
    ''' <summary>
    ''' Each member selects a message in GetExceptionText; Standard has no own case and gets the
    ''' generic text.
    ''' </summary>
    Private Enum enumExceptions
        Standard = 0
        AdresseNichtGefunden = 1
        BuchungsArtNichtGefunden = 2
        BuchungsNrNichtAngegeben = 3
        BuchungNichtGefunden = 4
        ConnectionStringNichtAngegeben = 5
        MahnungNichtAngegeben = 6
        MahnungNichtGefunden = 7
        ParameterNichtAngegeben = 8
        ReportDateiNichtAngegeben = 9
        ReportDateiNichtGefunden = 10
    End Enum
#End Region

#Region "Classfunctions/Subs"
    ''' <summary>
    ''' privater Construktor => Object kann nur ueber Funktion im Haupobjekt erstellt werden
    ''' </summary>
    Friend Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns True once CListLabel.Drucken completes; every failure is rethrown from the Catch, so
    ''' callers either get True or an exception, never False.
    ''' </summary>
    Friend Overrides Function Drucken() As Boolean
        Dim mReturnValue As Boolean = False
        Dim ExceptionObject As Exception = Nothing

        Dim Gewaehlt As CAdresse
        Dim mLL As CListLabel
        Dim mPictureFiles As List(Of String)
        Dim KundenNr As String = ""
        Dim tmpPos As List(Of C_DruckPosition)
        Dim items As List(Of CItem)
        Dim mdbMahnung As CMahnung

        Dim mPrintOptions As CH_PrintOptions
        Dim mConnectionString As String
        Dim mMahnungIdent As Integer
        Dim lReportDatei As String
        Dim mWaehrungssymbol As String
        Dim mVorgabeDateiname As String

        Dim SaldoGesamt As Decimal = 0

        ' Stores the exception before throwing it so the Catch below can tell a deliberate
        ' validation error from an unexpected one and rethrow it unwrapped.
        Dim RaiseException = Sub(ExType As enumExceptions, ZusatzText As String)
                                 ExceptionObject = CreateException(ExType, ZusatzText)
                                 Throw ExceptionObject
                             End Sub

        Parameter.DebugPrintParameters()

        Try
            mPrintOptions = New CH_PrintOptions

            ' A present but empty collection is rejected just like a missing one.
            If Me.Parameter Is Nothing OrElse Me.Parameter.Count = 0 Then RaiseException(enumExceptions.ParameterNichtAngegeben, "")

            ' GetIntValue yields 0 for a missing key, so both an absent ident and an explicit 0
            ' lead to MahnungNichtAngegeben.
            mMahnungIdent = Parameter.GetIntValue(cPRM_MahnungIdent)
            If mMahnungIdent = 0 Then RaiseException(enumExceptions.MahnungNichtAngegeben, "")

            mConnectionString = Parameter.GetStringValue(cPRM_ConnectionString)
            If CString.IstLeer(mConnectionString) Then RaiseException(enumExceptions.ConnectionStringNichtAngegeben, "")

            lReportDatei = Parameter.GetStringValue(cPRM_ReportDatei)
            If CString.IstLeer(lReportDatei) Then RaiseException(enumExceptions.ReportDateiNichtAngegeben, "")
            ' Path.Combine returns the second part unchanged when it is rooted, so absolute report
            ' paths are kept and relative ones resolve against the application directory; the
            ' not-found message carries the full combined path.
            lReportDatei = IO.Path.Combine(CGH.GetAppDir, lReportDatei)
            If Not CFilesystem.FileExists(lReportDatei) Then RaiseException(enumExceptions.ReportDateiNichtGefunden, lReportDatei)

            ' Only "1" or "-1" switch preview on; any other value, including a missing key (empty
            ' string), leaves it off.
            If Parameter.GetStringValue(cPRM_NurVorschau) = "1" OrElse Parameter.GetStringValue(cPRM_NurVorschau) = "-1" Then
                mPrintOptions.PreviewOnly = True
            End If
            mPrintOptions.SkipReturnAtEndOfRTF = Parameter.GetStringValue(cPRM_RTF_LLSkipReturnAtEndOfRTF) = "1" OrElse Parameter.GetStringValue(cPRM_RTF_LLSkipReturnAtEndOfRTF) = "-1"

            ' The currency symbol is fixed and does not depend on any parameter.
            mWaehrungssymbol = "EUR"

            ' Opened only after all parameter checks pass, so those errors never need a
            ' connection; the Finally closes it.
            mDatenbank = New CDB(mConnectionString)
            mDatenbank.Open()

            'Mahnung holen
            mdbMahnung = CDataMan.GetMahnung(mMahnungIdent, mDatenbank)
            ' The message gets the ident appended, e.g. ident 42 gives "... nicht gefunden.
            ' Id:42".
            If mdbMahnung Is Nothing Then RaiseException(enumExceptions.MahnungNichtGefunden, "Id:" & CStr(mMahnungIdent))

            'Adresse Holen
            Gewaehlt = Nothing
            KundenNr = ""
            Gewaehlt = CDataMan.GetAdresse(mdbMahnung.AdressenIdent, mDatenbank)
            If Gewaehlt Is Nothing Then RaiseException(enumExceptions.AdresseNichtGefunden, "Id:" & CStr(mdbMahnung.AdressenIdent))
            KundenNr = Gewaehlt.AdressenNummer

            mLL = New CListLabel
            items = New List(Of CItem)

            ' Each CItem is a named field handed to CListLabel.Drucken; the names here are the
            ' keys the report file sees.
            items.Add(New CItem("Absender", Parameter.GetStringValue(cPRM_RuecksendeAdresse)))

            ' The flag is lowercased before comparison, so "JA" or "True" also count; when it is
            ' off, both items are still added with empty text so the fields always exist.
            If CGH.IsIn(Parameter.GetStringValue(cPRM_AdresseDrucken).ToLower, "ja", "true", "1", "-1") Then
                items.Add(New CItem("Zustellungsvermerk", CDruckHlpr.CreateZustellvermerkeText(mdbMahnung, mDatenbank)))
                items.Add(New CItem("Adresse", CDruckHlpr.GetAdressenText(Gewaehlt, mDatenbank)))
            Else
                items.Add(New CItem("Zustellungsvermerk", ""))
                items.Add(New CItem("Adresse", ""))
            End If

            ' Contact-person fields are always sent empty.
            items.Add(New CItem("Ansprechpartner", ""))
            items.Add(New CItem("AP_EMail", ""))
            items.Add(New CItem("AP_Telefax", ""))
            items.Add(New CItem("AP_Telefon", ""))
            items.Add(New CItem("Titel", mdbMahnung.Mahntitel))
            items.Add(New CItem("Datum", CKalender.Heute))
            ' The Untertext is normalized by RTFBereinigen first, then RemoveLastRTFAbsaetze with
            ' parRemoveAll False strips at most one trailing paragraph end, and only when that
            ' removal is switched on in CRTF.
            items.Add(New CItem("Fussinfo", CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Parameter.GetStringValue(cPRM_RTFUntertext)), False)))
            items.Add(New CItem("KopfZeile2_Drucken", "0"))
            items.Add(New CItem("Kopfinfo", CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(Parameter.GetStringValue(cPRM_RTFObertext)), False)))
            items.Add(New CItem("KundenNr", KundenNr))
            items.Add(New CItem("Mitarbeiter", ""))
            items.Add(New CItem("Logo_Drucken", "1"))
            items.Add(New CItem("Währungssymbol", mWaehrungssymbol))

            tmpPos = New List(Of C_DruckPosition)

            'Offene Posten ermitteln
            If mdbMahnung.Journalausgabe Then
                items.Add(New CItem("Journal_Drucken", "1"))
                Dim Summe As Decimal = 0

                Dim lJournalEintraege As List(Of CJournalEintrag)

                SaldoGesamt = 0
                ' Sorted by posting date, with LfdNr breaking ties within the same day.
                lJournalEintraege = CDataMan.GetJournal(mdbMahnung.BuchungsIdent, True, mDatenbank) _
                                      .OrderBy(Function(j) j.BuchungsDatum) _
                                      .ThenBy(Function(j) j.LfdNr) _
                                      .ToList

                ' Betrag is Soll minus Haben: a charge with Soll 100 and Haben 30 gives 70, and a
                ' payment with Soll 0 and Haben 50 gives -50.
                tmpPos.AddRange(lJournalEintraege.Select(Function(j) New C_DruckPosition With {.Betrag = j.Soll - j.Haben _
                                                                                    , .Buchungstext = j.BuchungsText _
                                                                                    , .Datum = j.BuchungsDatum _
                                                                                    , .LfdNr = j.LfdNr _
                                                                                    , .Zeilentyp = cZT_Normal}))

                ' The open amount is the sum of all row amounts, e.g. 70 + (-50) = 20, printed
                ' under the title "Offener Betrag".
                SaldoGesamt = tmpPos.Sum(Function(j) j.Betrag)

                items.Add(New CItem("Saldo", SaldoGesamt))
                items.Add(New CItem("SaldoTitel", "Offener Betrag"))

                ' OrderBy is stable, so the final order is by LfdNr alone and the earlier date
                ' order only decides between rows with equal LfdNr.
                tmpPos = tmpPos.OrderBy(Function(p) p.LfdNr).ToList
            Else
                ' Without journal output, Saldo is 0 and the title is empty, but both fields still
                ' exist.
                items.Add(New CItem("Journal_Drucken", "0"))
                items.Add(New CItem("Saldo", 0))
                items.Add(New CItem("SaldoTitel", ""))
            End If


            ' Guarantees at least one row reaches the report: a placeholder of type "X" whose text
            ' is a single space.
            If tmpPos.Count = 0 Then
                tmpPos.Add(New C_DruckPosition With {.Zeilentyp = "X", .Buchungstext = " "})
            End If

            ' Collects only the graphic file parameters that have content; RTF headers and footers
            ' go into items only.
            mPictureFiles = New List(Of String)

            ' Each optional layout parameter becomes an item named after its own key; a missing or
            ' blank value yields an empty item so the field is always defined.
            If Parameter.ParameterExists(cPRM_KopfRTFErsteSeite) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfRTFErsteSeite)) Then
                items.Add(New CItem(cPRM_KopfRTFErsteSeite, Parameter.GetStringValue(cPRM_KopfRTFErsteSeite)))
            Else
                items.Add(New CItem(cPRM_KopfRTFErsteSeite, ""))
            End If
            If Parameter.ParameterExists(cPRM_KopfgrafikErsteSeite) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite)) Then
                mPictureFiles.Add(Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite))
                items.Add(New CItem(cPRM_KopfgrafikErsteSeite, Parameter.GetStringValue(cPRM_KopfgrafikErsteSeite)))
            Else
                items.Add(New CItem(cPRM_KopfgrafikErsteSeite, ""))
            End If

            If Parameter.ParameterExists(cPRM_KopfRTFFolgeseiten) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfRTFFolgeseiten)) Then
                items.Add(New CItem(cPRM_KopfRTFFolgeseiten, Parameter.GetStringValue(cPRM_KopfRTFFolgeseiten)))
            Else
                items.Add(New CItem(cPRM_KopfRTFFolgeseiten, ""))
            End If
            If Parameter.ParameterExists(cPRM_KopfgrafikFolgeseiten) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten)) Then
                mPictureFiles.Add(Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten))
                items.Add(New CItem(cPRM_KopfgrafikFolgeseiten, Parameter.GetStringValue(cPRM_KopfgrafikFolgeseiten)))
            Else
                items.Add(New CItem(cPRM_KopfgrafikFolgeseiten, ""))
            End If

            If Parameter.ParameterExists(cPRM_FussRTF) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_FussRTF)) Then
                items.Add(New CItem(cPRM_FussRTF, Parameter.GetStringValue(cPRM_FussRTF)))
            Else
                items.Add(New CItem(cPRM_FussRTF, ""))
            End If
            If Parameter.ParameterExists(cPRM_Fussgrafik) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_Fussgrafik)) Then
                mPictureFiles.Add(Parameter.GetStringValue(cPRM_Fussgrafik))
                items.Add(New CItem(cPRM_Fussgrafik, Parameter.GetStringValue(cPRM_Fussgrafik)))
            Else
                items.Add(New CItem(cPRM_Fussgrafik, ""))
            End If

            If Parameter.ParameterExists(cPRM_InformationsblockRTF) AndAlso CString.HatInhalt(Parameter.GetStringValue(cPRM_InformationsblockRTF)) Then
                items.Add(New CItem(cPRM_InformationsblockRTF, Parameter.GetStringValue(cPRM_InformationsblockRTF)))
            Else
                items.Add(New CItem(cPRM_InformationsblockRTF, ""))
            End If

            ' The PDF name is the string form of the loaded Mahnung object followed by ".pdf"; the
            ' second placeholder is filled with an empty string.
            mPrintOptions.DefaultPDFExportFilename = String.Format("{0}{1}.pdf", mdbMahnung, "")
            mVorgabeDateiname = Parameter.GetStringValue(cPRM_VorgabeDateiname)

            mLL.Drucken(lReportDatei, tmpPos, items, mPictureFiles, mPrintOptions, Nothing, mVorgabeDateiname)
            mReturnValue = True
        Catch vbException As Exception
            If Not ExceptionObject Is Nothing Then
                Throw ExceptionObject
            Else
                Throw CreateException(enumExceptions.Standard, "", vbException)
            End If
        Finally
            ' Runs whether printing succeeded or threw.
            If Not mDatenbank Is Nothing Then
                mDatenbank.Close(True, True)
            End If
        End Try

        Return mReturnValue
    End Function

    ''' <summary>
    ''' One row of the position list passed to the report; its property values are what each printed
    ''' row receives.
    ''' </summary>
    Private Class C_DruckPosition
        Public Property LfdNr As Int32
        Public Property Datum As Date
        Public Property Buchungstext As String
        Public Property Betrag As Decimal
        Public Property Uebertrag As Decimal
        Public Property ZusatzLeerzeile As Boolean
        Public Property Zeilentyp As String
    End Class

    ''' <summary>
    ''' The message is the type text plus a space and the extra text when that has content, e.g.
    ''' "Die angegebene Mahnung wurde nicht gefunden. Id:42"; an inner exception is attached only
    ''' when one is passed.
    ''' </summary>
    Private Function CreateException(ByVal parExType As enumExceptions, Optional ByVal parZusatzText As String = "", Optional ByVal parException As Exception = Nothing) As Exception
        Dim exText As String = ""
        exText = GetExceptionText(parExType)
        If CString.HatInhalt(parZusatzText) Then exText &= " " & parZusatzText
        If Not parException Is Nothing Then
            Return New Exception(exText, parException)
        Else
            Return New Exception(exText)
        End If
    End Function

    ''' <summary>
    ''' Standard and any value without its own case fall to the generic message in Case Else.
    ''' </summary>
    Private Function GetExceptionText(ByVal parExType As enumExceptions) As String
        Dim retValue As String = ""
        Select Case parExType
            Case enumExceptions.AdresseNichtGefunden
                retValue = "Die angegebene Adresse wurde nicht gefunden."
            Case enumExceptions.BuchungNichtGefunden
                retValue = "Die angegebene Buchung wurde nicht gefunden."
            Case enumExceptions.BuchungsArtNichtGefunden
                retValue = "Die angegebene BuchungsArt wurde nicht gefunden."
            Case enumExceptions.BuchungsNrNichtAngegeben
                retValue = "Es wurden keine Buchungs-Nr. angegeben."
            Case enumExceptions.ConnectionStringNichtAngegeben
                retValue = "Es wurden kein Connectionstring angegeben."
            Case enumExceptions.ParameterNichtAngegeben
                retValue = "Es wurden keine Druckparameter angegeben."
            Case enumExceptions.MahnungNichtAngegeben
                retValue = "Es wurden keine Mahnung angegeben."
            Case enumExceptions.MahnungNichtGefunden
                retValue = "Die angegebene Mahnung wurde nicht gefunden."
            Case enumExceptions.ReportDateiNichtAngegeben
                retValue = "Es wurden keine Report-Datei angegeben."
            Case enumExceptions.ReportDateiNichtGefunden
                retValue = "Die Report-Datei konnte nicht gefunden werden oder es ist kein Zugriff möglich."
            Case Else
                retValue = "Beim Drucken ist ein Fehler aufgetreten."
        End Select

        Return retValue
    End Function

#End Region

End Class
