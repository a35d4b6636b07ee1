' Writes one booking line of frmBuchungsDetailsSng to SQL Server, together with the booking
' header's totals and the stock record, inside one SqlTransaction. fctDatenaktualisierung first
' changes the rows in memory. It shifts Umsatz, the two tax columns and GesamtUmsatz of the header
' by the line's net amount and tax. For stocked Rechnung or Gutschrift lines with automatic
' adjustment, it either moves the stock quantity or prepares a new stock record through LagerNEW,
' LagerNEW_Bestand and LagerNEW_MeIdent. It then saves header, stock and line in that order,
' commits and calls subUpdateMulti. Option Compare Text makes string tests such as strAktion =
' "NEW" ignore case.
Option Compare Text

Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports FktDruck

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current line (strAktion NEW, EDIT or DEL), the booking's totals and, for stocked
    ''' articles, the stock record. Returns True, so the dialog stays open, when a check stops the
    ''' save before anything is written to the database, or when the database refused a write and
    ''' the transaction was rolled back, so that OK can save the line again. After a commit, when
    ''' nothing changed, after a concurrency conflict, or on any other error, it returns False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        '=========================

        Dim myConnection As New SqlConnection()
        ' The connection is opened only after the in-memory rows are adjusted and every check has
        ' passed, so each early Exit Function with True returns before anything reaches the
        ' database; the Finally block closes the connection on every path.
        myConnection.ConnectionString = strConnectionString

        ' Stays Nothing for a NEW line, which is inserted by a stored procedure instead of an
        ' adapter; only the EDIT and DEL save path assigns and uses it.
        Dim daDetailsSng As SqlDataAdapter

        ' Receives each quantity that fctDBMengenUmrechnungMe converts into a stock unit; it is
        ' shared by all branches of the Select Case, and each branch fills it before reading it.
        Dim decLagerMenge As Decimal = 0
        ' intError, strQual1, strQual2 and strError go to every fctDBMengenUmrechnungMe call; the
        ' code treats a nonzero intError after a call as a failed unit conversion.
        Dim intError As Integer
        Dim strQual1 As String = ""
        Dim strQual2 As String = ""
        Dim strError As String = ""
        ' Remains Nothing until BeginTransaction runs, and the SqlException handler tests exactly
        ' that before it tries a rollback.
        Dim trans As SqlTransaction = Nothing
        ' The header row is frmBuchungenSng's own, with its edits not saved yet; the SqlException
        ' handler puts its values from before this save back (but for read-only columns) after
        ' rejecting it.
        Dim arrHauptSng As Object() = Nothing



        Try
            ' fctHatGeaendert decides from the Details table and the action whether there is
            ' anything to save; when it returns False nothing is changed or written, only the
            ' Finally block runs, and the function returns False.
            Dim aktDataChanged As Boolean = fctHatGeaendert(dsDetailsSng, "Details", strAktion, "")

            If aktDataChanged = True Then

                ' A BindingSource over the header table of dsBuchungsStammSng; its Current row is
                ' the one whose totals the Select Case shifts, and it is the same data that
                ' daHauptSng later writes back.
                Dim bsBuchungsDetailsHauptSng As New BindingSource
                bsBuchungsDetailsHauptSng.DataMember = "Buchungen"
                bsBuchungsDetailsHauptSng.DataSource = dsBuchungsStammSng
                ' ItemArray returns a new array with the header row's values, taken here before
                ' any total is changed; Rows(0) is read as the booking's header row.
                arrHauptSng = dsBuchungsStammSng.Tables("Buchungen").Rows(0).ItemArray

                ' Each branch adjusts the header totals and the stock row in memory only; every
                ' Exit Function with True inside a branch comes before the transaction is begun,
                ' so nothing has been written to the database at that point.
                Select Case strAktion
                    Case "NEW"
                        Dim decSum As Decimal = 0   'für Update Umsatz in Buchungen
                        Dim decMwst As Decimal = 0  'für Umsatzsteuer ES in der Buchungsliste
                        Dim decPreisGesamtMwSt As Decimal = 0 'für Umsatzsteuer NS in der Buchungsliste
                        Dim decZSonstigeKosten As Decimal = 0
                        ' decSum is the line's net total. The tax goes into decMwst when the
                        ' line's rate equals UStSatzES and into decPreisGesamtMwSt otherwise, so
                        ' each line feeds exactly one of the two tax columns.
                        decSum = bsDetailsSng.Current("PreisGesamt")
                        ' With UmsatzsteuerBefreit both tax amounts stay 0, so only Umsatz and
                        ' GesamtUmsatz grow by the net amount.
                        If UmsatzsteuerBefreit = True Then
                            decMwst = 0
                        Else
                            If bsDetailsSng.Current("UmsatzsteuerSatz") = UStSatzES Then
                                ' Math.Round on a Decimal rounds a midpoint to the even digit:
                                ' PreisGesamt 2.50 at rate 5 gives 0.125, which becomes 0.12, not
                                ' 0.13. PreisGesamt 100.00 at rate 19 gives 19.00.
                                decMwst = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            Else
                                ' Any rate that differs from UStSatzES lands here, a rate of 0
                                ' included, which then adds 0.00 to UmsatzsteuerNS.
                                decPreisGesamtMwSt = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            End If
                        End If
                        ' Stock is moved only for stocked lines that have AutoBestandsanpassung
                        ' set, a booking type of Rechnung or Gutschrift and AlternativProdukt
                        ' False; every other NEW line changes only the header totals.
                        If bsDetailsSng.Current("Lagerhaltig") = True Then
                            ' With intAnzahlLagerSng above 0 the current row of bsLagerSng is
                            ' reduced in place; with 0 there is no stock row to reduce, so a new
                            ' stock record is prepared instead.
                            If intAnzahlLagerSng > 0 Then
                                If bsDetailsSng.Current("AutoBestandsanpassung") = True Then
                                    ' VB's Or and And do not short-circuit, so both booking-type
                                    ' comparisons and the AlternativProdukt lookup are evaluated
                                    ' each time this test runs.
                                    If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                        'Bereits bestehender und geänderter Artikelsatz (HASCHANGES)
                                        If fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER") <> CShort(cbLagerMe.SelectedValue) Then
                                            subBuchungFehlerLagerMe()
                                            'um ACCEPT/CANCEL Buchung/Änderung zunächst zu vermeiden wird fctDatenaktualisierung in 
                                            'frmbuchungdetails und nicht in clsFunktion abgearbeitet!
                                            fctDatenaktualisierung = True
                                            Exit Function
                                        End If
                                        ' Converts the line's Menge from the article's sales unit
                                        ' ("VK") into its stock unit ("LAGER") and hands the
                                        ' result back in decLagerMenge for the checks and the
                                        ' subtraction below.
                                        fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), "VK", "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                        'wenn intfehler dann umrechnungsfehler
                                        If intError <> 0 Then
                                            'dann wurde in Subroutine subBuchungFehlerUmrechnung ausgegeben
                                            subBuchungFehlerUmrechnung(cbVKMe.SelectedValue, cbLagerMe.SelectedValue)
                                            fctDatenaktualisierung = True
                                            Exit Function
                                        Else
                                            ' The booking is refused when it would bring stock
                                            ' below decMindestBestand, unless the line has
                                            ' BuchungUnterbestand set. Example: LagerBestand 20
                                            ' less decLagerMenge 15 leaves 5, and 5 <
                                            ' decMindestBestand 10, so without BuchungUnterbestand
                                            ' the save stops here.
                                            If bsLagerSng.Current("LagerBestand") - decLagerMenge < decMindestBestand Then
                                                If bsDetailsSng.Current("BuchungUnterbestand") = False Then
                                                    MessageBox.Show("Buchung wegen Unterdeckung im Bestand nicht möglich" & vbNewLine & vbNewLine _
                                                        & "Menge und/oder Kontrollkästchen für Unterdeckung" & vbNewLine _
                                                        & "unter dem Reiter Steuerung anpassen." & vbNewLine _
                                                        & "Danach erneut buchen!", "Buchung Unterdeckung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    ' Focus goes to the booking quantity so the user can
                                                    ' change it, or the shortfall checkbox, and press OK
                                                    ' again, as the message asks.
                                                    nbBuchMenge.Focus()
                                                    fctDatenaktualisierung = True
                                                    Exit Function
                                                End If
                                            End If

                                            ' LagerNEW False makes the save part load the existing
                                            ' stock record through daLagerSng and write the
                                            ' reduced LagerBestand back, instead of inserting a
                                            ' new record.
                                            LagerNEW = False

                                            'Buchungsmenge vom Lagerbestand abziehen
                                            bsLagerSng.Current("LagerBestand") -= decLagerMenge

                                            ' BestandAngepasst marks that this line has changed
                                            ' the stock; DEL gives stock back, and EDIT books only
                                            ' a difference, only when this flag is set on the
                                            ' line.
                                            bsDetailsSng.Current("BestandAngepasst") = True

                                        End If
                                    End If  'nach Buchungsart eingrenzen
                                End If
                            Else 'hier einer ohne Lagersätze
                                ' No stock record exists for the article, so the converted
                                ' quantity of this sale becomes the opening amount of a new stock
                                ' record.
                                If bsDetailsSng.Current("AutoBestandsanpassung") = True Then
                                    If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                        'wenn intfehler dann umrechnungsfehler
                                        fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), "VK", "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                        If intError <> 0 Then
                                            'dann wurde in Subroutine subBuchungFehlerUmrechnung ausgegeben
                                            subBuchungFehlerUmrechnung(cbVKMe.SelectedValue, cbLagerMe.SelectedValue)
                                            fctDatenaktualisierung = True
                                            Exit Function
                                        Else
                                            ' With no stock record there is no amount to compare
                                            ' against, so the save continues only when
                                            ' BuchungUnterbestand is set on the line.
                                            If bsDetailsSng.Current("BuchungUnterbestand") = False Then
                                                MessageBox.Show("Buchung wegen Unterdeckung im Bestand nicht möglich" & vbNewLine & vbNewLine _
                                                    & "Menge und/oder Kontrollkästchen für Unterdeckung" & vbNewLine _
                                                    & "unter dem Reiter Steuerung anpassen" & vbNewLine _
                                                    & "Danach erneut buchen!", "Buchung Unterdeckung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                nbBuchMenge.Focus()
                                                fctDatenaktualisierung = True
                                                Exit Function
                                            End If
                                            'Menge aus dem aktuellen DSatz in neuen LagerSatz
                                            LagerNEW = True
                                            ' The new record starts at minus the converted
                                            ' quantity, kept in the unit chosen in cbLagerMe:
                                            ' booking 3 stock units gives LagerNEW_Bestand -3.
                                            LagerNEW_Bestand = decLagerMenge * (-1)
                                            LagerNEW_MeIdent = cbLagerMe.SelectedValue

                                            bsDetailsSng.Current("BestandAngepasst") = True
                                        End If
                                    End If  'nach Buchungsart eingrenzen
                                End If
                            End If
                        End If
                        ' The header totals are shifted only after every stock check above has
                        ' passed. Example: decSum 100.00, decMwst 19.00 and decPreisGesamtMwSt 0
                        ' add 100.00 to Umsatz, 19.00 to UmsatzsteuerES, nothing to UmsatzsteuerNS
                        ' and 119.00 to GesamtUmsatz.
                        bsBuchungsDetailsHauptSng.Current("Umsatz") += decSum
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerES") += decMwst
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerNS") += decPreisGesamtMwSt
                        bsBuchungsDetailsHauptSng.Current("GesamtUmsatz") += (decSum + decMwst + decPreisGesamtMwSt)

                    ' DEL mirrors NEW: the same net amount and tax are computed from the line and
                    ' subtracted, so a line booked and then deleted with unchanged price and rate
                    ' leaves the totals where they were before.
                    Case "DEL"
                        Dim decSum As Decimal = 0
                        Dim decMwst As Decimal = 0
                        Dim decSummeNS As Decimal = 0
                        Dim decMwstNS As Decimal = 0
                        decSum = bsDetailsSng.Current("PreisGesamt")
                        If UmsatzsteuerBefreit = True Then
                            decMwst = 0
                        Else
                            If bsDetailsSng.Current("UmsatzsteuerSatz") = UStSatzES Then
                                decMwst = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            Else
                                decMwstNS = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            End If
                        End If
                        ' Unlike NEW, the totals are reduced here, before the stock checks that
                        ' follow, and those checks can still end the function with True.
                        bsBuchungsDetailsHauptSng.Current("Umsatz") -= decSum
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerES") -= decMwst
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerNS") -= decMwstNS
                        bsBuchungsDetailsHauptSng.Current("GesamtUmsatz") -= (decSum + decMwst + decMwstNS)

                        ' Stock is given back only for stocked Rechnung or Gutschrift lines with
                        ' AutoBestandsanpassung that are not alternatives and whose
                        ' BestandAngepasst flag shows they took stock when they were booked.
                        If bsDetailsSng.Current("Lagerhaltig") = True Then
                            If intAnzahlLagerSng > 0 Then
                                If bsDetailsSng.Current("AutoBestandsanpassung") = True Then
                                    If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                        'Bestand der bestehenden Buchung nur anpassen, wenn Kennung gesetzt ist
                                        If bsDetailsSng.Current("BestandAngepasst") Then

                                            ' fctDBMeDirekt reads the article's current stock and
                                            ' sales units; when either differs from the unit shown
                                            ' in cbLagerMe or cbVKMe, the stored quantities are in
                                            ' units the article no longer uses, so the user is
                                            ' asked whether to convert.
                                            If fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER") <> CShort(cbLagerMe.SelectedValue) Or fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "VK") <> CShort(cbVKMe.SelectedValue) Then
                                                Dim bestaetigung As DialogResult = MessageBox.Show("Die Lager-Mengeneinheit und/oder die Verkaufs-Mengeneinheit" & vbNewLine _
                                                    & "stimmen nicht mit den aktuellen Mengeneinheiten überein" & vbNewLine _
                                                    & "Das System versucht, die Buchung durchzuführen" & vbNewLine _
                                                    & "und den Lagerbestand auf die aktuelle Lager-Me auszurichten!" & vbNewLine & vbNewLine _
                                                    & "Soll eine automatische Umrechnung mit Lageranpassung" & vbNewLine _
                                                    & "durchgeführt werden?", "Unterschiedliche ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                                ' Here and in each later prompt, Cancel puts focus
                                                ' on the quantity and returns True before any write,
                                                ' so the line stays in the dialog unchanged in the
                                                ' database.
                                                If bestaetigung = DialogResult.OK Then
                                                    Dim bolDimFehlerLager As Boolean = False    'false Umrechnung ok, true es trat ein umrechnungsfehler auf
                                                    Dim bolDimFehlerVK As Boolean = False   'false, umrechnung ok, true es trat ein umrechnungsfehler auf
                                                    Dim decDimLagerMe As Decimal = 0
                                                    ' Two conversions into the article's current stock
                                                    ' unit: the current stock shown in
                                                    ' nbAktuellerBestand from the unit in cbLagerMe, and
                                                    ' the line's Menge from the unit in cbVKMe. Each
                                                    ' failure is kept in its own flag so the prompt can
                                                    ' name the cause.
                                                    fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), cbLagerMe.SelectedValue, "LAGER", nbAktuellerBestand.Text, decDimLagerMe, strQual1, strQual2, strError, intError)
                                                    If intError <> 0 Then
                                                        'Menge umrechnungsfehler
                                                        bolDimFehlerLager = True
                                                    End If
                                                    Dim decDimBuchVK As Decimal = 0
                                                    'wenn intfehler dann umrechnungsfehler
                                                    fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), CShort(cbVKMe.SelectedValue), "LAGER", bsDetailsSng.Current("Menge"), decDimBuchVK, strQual1, strQual2, strError, intError)
                                                    If intError <> 0 Then
                                                        'Menge umrechnungsfehler
                                                        bolDimFehlerVK = True
                                                    End If
                                                    ' When either conversion failed, the user chooses
                                                    ' between a new stock record in the sales unit and
                                                    ' stopping; the three prompts differ only in which
                                                    ' unit they name as the cause.
                                                    If bolDimFehlerLager = True And bolDimFehlerVK = False Then
                                                        bestaetigung = MessageBox.Show("Die Lager-Mengeneinheit stimmt nicht mit der aktuellen" & vbNewLine _
                                                            & "Mengeneinheit überein." & vbNewLine _
                                                            & "Eine Umrechnung, einschl. Anpassung der Lagerdaten ist nicht möglich!" & vbNewLine & vbNewLine _
                                                            & "Soll ein  n e u e r  Lagersatz angelegt werden mit der " & vbNewLine _
                                                            & "Verkaufs-Mengeneinheit als Lager-Mengeneinheit?" & vbNewLine _
                                                            & "Danach bitte die Lagerdaten manuell umrechnen auf die" & vbNewLine _
                                                            & "aktuelle Lager-Mengeneinheit", "Unterschiedliche ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                        If bestaetigung = DialogResult.OK Then
                                                        Else
                                                            nbBuchMenge.Focus()
                                                            fctDatenaktualisierung = True
                                                            Exit Function
                                                        End If
                                                    ElseIf bolDimFehlerLager = False And bolDimFehlerVK = True Then
                                                        bestaetigung = MessageBox.Show("Die Verkaufs-Mengeneinheit stimmt nicht mit der aktuellen" & vbNewLine _
                                                            & "Mengeneinheit überein." & vbNewLine _
                                                            & "Eine Umrechnung, einschl. Anpassung der Lagerdaten ist nicht möglich!" & vbNewLine & vbNewLine _
                                                            & "Soll ein  n e u e r  Lagersatz angelegt werden mit der " & vbNewLine _
                                                            & "Verkaufs-Mengeneinheit als Lager-Mengeneinheit?" & vbNewLine _
                                                            & "Danach bitte die Lagerdaten manuell umrechnen auf die" & vbNewLine _
                                                            & "aktuelle Lager-Mengeneinheit", "Unterschiedliche ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                        If bestaetigung = DialogResult.OK Then

                                                        Else
                                                            nbBuchMenge.Focus()
                                                            fctDatenaktualisierung = True
                                                            Exit Function
                                                        End If
                                                    ElseIf bolDimFehlerLager = True And bolDimFehlerVK = True Then
                                                        bestaetigung = MessageBox.Show("Weder die Verkaufs-Mengeneinheit, noch die Lager-Mengeneinheit" & vbNewLine _
                                                            & "stimmen mit den aktuellen Mengeneinheiten überein." & vbNewLine _
                                                            & "Eine Umrechnung, einschl. Anpassung der Lagerdaten ist nicht möglich!" & vbNewLine & vbNewLine _
                                                            & "Soll ein  n e u e r  Lagersatz angelegt werden mit der " & vbNewLine _
                                                            & "Verkaufs-Mengeneinheit als Lager-Mengeneinheit?" & vbNewLine _
                                                            & "Danach bitte die Lagerdaten manuell umrechnen auf die" & vbNewLine _
                                                            & "aktuelle Lager-Mengeneinheit", "Unterschiedliche ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                        If bestaetigung = DialogResult.OK Then

                                                        Else
                                                            nbBuchMenge.Focus()
                                                            fctDatenaktualisierung = True
                                                            Exit Function
                                                        End If
                                                    ElseIf bolDimFehlerLager = False And bolDimFehlerVK = False Then
                                                        'weder beim Lager- noch beim VK-Punkt Fehler
                                                        LagerNEW = False
                                                        ' Both conversions worked: the stock becomes the
                                                        ' converted stock plus the returned quantity, and
                                                        ' its unit switches to the article's current stock
                                                        ' unit. Example: stock 4 converting to 40 and Menge
                                                        ' 2 converting to 20 give LagerBestand 60.
                                                        bsLagerSng.Current("LagerBestand") = decDimLagerMe + decDimBuchVK
                                                        bsLagerSng.Current("LagerMeIdent") = fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER") 'neue Lagerme, nicht diejenige aus Lagersatz!
                                                    End If

                                                    ' After a failed conversion that the user accepted,
                                                    ' the existing stock record is left untouched, and a
                                                    ' new one is prepared holding the booked quantity
                                                    ' from nbBuchMenge in the line's sales unit.
                                                    If bolDimFehlerLager = False And bolDimFehlerVK = False Then
                                                    Else
                                                        'LagerSatz anlegen mit der Verkaufs-Mengeneinheit
                                                        LagerNEW = True
                                                        ' Called with the line's article, supplier and
                                                        ' QualID1 before a new stock record is prepared; on
                                                        ' DEL the save part takes intArtikelvariantenIdent
                                                        ' as the variant of that record.
                                                        subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                        LagerNEW_Bestand = nbBuchMenge.Text
                                                        LagerNEW_MeIdent = CInt(cbVKMe.SelectedValue)
                                                        bsDetailsSng.Current("BestandAngepasst") = True
                                                    End If
                                                Else
                                                    nbBuchMenge.Focus()
                                                    fctDatenaktualisierung = True
                                                    Exit Function
                                                End If
                                            Else
                                                'Menge des aktuellen DSatzes dem Lagersatz wieder zubuchen (LagerNEW = False)
                                                fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), "VK", "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                                'wenn intfehler dann umrechnungsfehler
                                                If intError <> 0 Then
                                                    ' If that conversion fails, the user may still
                                                    ' delete the line and put the booked quantity into a
                                                    ' new stock record kept in the sales unit, which
                                                    ' then has to be corrected by hand.
                                                    Dim bestaetigung As DialogResult = MessageBox.Show("Die Mengeneinheiten für Verkauf und Lager stimmen mit den" & vbNewLine _
                                                        & "aktuellen Mengeneinheit überein. Leider läßt sich die" & vbNewLine _
                                                        & "Verkaufs-Mengeneinheit nicht in die Lager-Mengeneinheit umrechnen!" & vbNewLine & vbNewLine _
                                                        & "Soll die Buchung erfolgen und ein neuer Lagerdatensatz" & vbNewLine _
                                                        & "mit der Verkaufs-Mengeneinheit angelegt werden, der nachträglich" & vbNewLine _
                                                        & "manuell angepasst werden muss?", "Unterschiedliche VK-ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                    If bestaetigung = DialogResult.OK Then
                                                        LagerNEW = True
                                                        subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                        LagerNEW_Bestand = nbBuchMenge.Text
                                                        LagerNEW_MeIdent = CInt(cbVKMe.SelectedValue)
                                                        bsDetailsSng.Current("BestandAngepasst") = True
                                                    Else
                                                        nbBuchMenge.Focus()
                                                        fctDatenaktualisierung = True
                                                        Exit Function
                                                    End If

                                                Else
                                                    'keine Fehler beim Umrechnen
                                                    'Menge aus dem Buchungsdatensatz einsetzen 
                                                    LagerNEW = False
                                                    ' Stock goes back up: LagerBestand 5 and a converted
                                                    ' quantity of 3 give 8.
                                                    bsLagerSng.Current("LagerBestand") += decLagerMenge
                                                End If
                                            End If
                                        End If

                                    End If 'nach Buchungsart eingrenzen
                                End If

                            Else 'hier einer ohne Lagersätze
                                ' With no stock record, deleting a line that had taken stock
                                ' creates a new record holding the returned quantity, which is
                                ' positive.
                                If bsDetailsSng.Current("AutoBestandsanpassung") = True Then
                                    If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                        If bsDetailsSng.Current("BestandAngepasst") Then

                                            ' When the article's sales unit has changed since the
                                            ' booking, the conversion starts from the unit kept in
                                            ' cbVKMe rather than from the article's current sales
                                            ' unit.
                                            If fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "VK") <> CShort(cbVKMe.SelectedValue) Then

                                                fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), CShort(cbVKMe.SelectedValue), "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                                If intError <> 0 Then
                                                    Dim bestaetigung As DialogResult = MessageBox.Show("Die Verkaufs-Mengeneinheit stimmt nicht mit der" & vbNewLine _
                                                        & "aktuellen Mengeneinheit überein!" & vbNewLine _
                                                        & "Auch läßt sich die VK-Me nicht in die Lager-Me umrechnen!" & vbNewLine & vbNewLine _
                                                        & "Soll der Lagersatz mit der Verkaufs-Mengeneinheit" & vbNewLine _
                                                        & "angelegt und nachträglich manuell angepasst werden?" & vbNewLine _
                                                        & "Für die manuelle Anpassung bitte folgende Werte merken:", "Unterschiedliche VK-ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                    If bestaetigung = DialogResult.OK Then
                                                        LagerNEW = True
                                                        subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                        LagerNEW_Bestand = nbBuchMenge.Text
                                                        LagerNEW_MeIdent = CInt(cbVKMe.SelectedValue)
                                                        bsDetailsSng.Current("BestandAngepasst") = True
                                                    Else
                                                        nbBuchMenge.Focus()
                                                        fctDatenaktualisierung = True
                                                        Exit Function
                                                    End If
                                                Else
                                                    ' The conversion worked, so the new record holds the
                                                    ' converted positive quantity in the article's
                                                    ' current stock unit, as read through fctDBMeDirekt.
                                                    LagerNEW = True
                                                    subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                    LagerNEW_Bestand = decLagerMenge
                                                    LagerNEW_MeIdent = fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER")
                                                    bsDetailsSng.Current("BestandAngepasst") = True
                                                End If
                                            Else
                                                ' The same conversion when the sales unit is
                                                ' unchanged; success and failure are handled exactly
                                                ' as in the branch above.
                                                fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), CShort(cbVKMe.SelectedValue), "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                                If intError <> 0 Then
                                                    Dim bestaetigung As DialogResult = MessageBox.Show("Die Verkaufs-Mengeneinheit kann nicht automatisch" & vbNewLine _
                                                        & "in die Lager-Mengeneinheit umgerechnet werden!" & vbNewLine & vbNewLine _
                                                        & "Soll der Lagersatz mit der Verkaufs-Mengeneinheit" & vbNewLine _
                                                        & "angelegt und nachträglich manuell angepasst werden?" & vbNewLine _
                                                        & "Für die manuelle Anpassung bitte folgende Werte merken:", "Unterschiedliche VK-ME", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                                    If bestaetigung = DialogResult.OK Then
                                                        LagerNEW = True
                                                        subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                        ' nbBuchMenge.Text is converted to a number on
                                                        ' assignment, and that amount is kept in the sales
                                                        ' unit selected in cbVKMe rather than in a stock
                                                        ' unit.
                                                        LagerNEW_Bestand = nbBuchMenge.Text
                                                        LagerNEW_MeIdent = CInt(cbVKMe.SelectedValue)
                                                        bsDetailsSng.Current("BestandAngepasst") = True
                                                    Else
                                                        nbBuchMenge.Focus()
                                                        fctDatenaktualisierung = True
                                                        Exit Function
                                                    End If
                                                Else
                                                    LagerNEW = True
                                                    subReadAktuelleArtikelvariantenIdent(bsDetailsSng.Current("ArtikelIdent"), bsDetailsSng.Current("LieferantenIdent"), bsDetailsSng.Current("QualID1"))
                                                    LagerNEW_Bestand = decLagerMenge
                                                    LagerNEW_MeIdent = fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER")
                                                    bsDetailsSng.Current("BestandAngepasst") = True
                                                End If
                                            End If
                                        End If
                                    End If 'nach Buchungsart eingrenzen
                                End If

                            End If  'nach AnzahlLager > 0, hier einer ohne Lagersätze
                        End If  'nach Lagerhaltig = True


                    ' EDIT shifts the header totals by the difference between the edited line and
                    ' its values from before the edit, which DetailPreisGesamtOld and
                    ' DetailMengeOld hold.
                    Case "EDIT"
                        'ÜberlegungSng:
                        'wenn alter Datensatz lagerhaltig = True
                        'dann prüfen ob Anzahl Lagersätze > 0
                        'dann Lager-Bestand um Menge erhöhen (Verkaufsbuchungen)
                        'wenn alter Datensatz Lagherhaltig = False
                        'dann prüfen ob neuer Datensatz lagerhaltig und Anzahl Lagersätze > 0
                        'dann Menge vom neuen Bestand abziehen
                        'beides nur anpassen, wenn AnzahlLager > 0 ist

                        Dim decNeuVK As Decimal = 0
                        Dim decVkUeberGesamt As Decimal = 0
                        Dim decNeuUSt As Decimal = 0
                        Dim decUStUeberGesamt As Decimal = 0
                        Dim decAltUSt As Decimal = 0
                        Dim decAltUStNS As Decimal = 0
                        Dim decNeuUStNS As Decimal = 0

                        ' decNeuVK and decNeuUSt hold the values of the edited line, while
                        ' decAltUSt and decAltUStNS are computed from
                        ' DetailPreisGesamtOld.
                        decNeuVK = bsDetailsSng.Current("PreisGesamt")
                        If UmsatzsteuerBefreit = True Then
                            decNeuUSt = 0
                        Else
                            If bsDetailsSng.Current("UmsatzsteuerSatz") = UStSatzES Then
                                decNeuUSt = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            Else
                                decNeuUStNS = Math.Round(bsDetailsSng.Current("PreisGesamt") * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            End If
                        End If
                        ' The old tax uses the line's current UmsatzsteuerSatz, so the old and new
                        ' tax are taken at the same rate and land in the same tax column.
                        If UmsatzsteuerBefreit = True Then
                            decAltUSt = 0
                        Else
                            If bsDetailsSng.Current("UmsatzsteuerSatz") = UStSatzES Then
                                decAltUSt = Math.Round(DetailPreisGesamtOld * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            Else
                                decAltUStNS = Math.Round(DetailPreisGesamtOld * bsDetailsSng.Current("UmsatzsteuerSatz") / 100, 2)
                            End If
                        End If

                        ' Example: DetailPreisGesamtOld 100.00, new PreisGesamt 150.00, rate 19
                        ' equal to UStSatzES: Umsatz grows by 50.00, UmsatzsteuerES by 28.50 -
                        ' 19.00 = 9.50, and GesamtUmsatz by 59.50.
                        bsBuchungsDetailsHauptSng.Current("Umsatz") += decNeuVK - DetailPreisGesamtOld
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerES") += decNeuUSt - decAltUSt
                        bsBuchungsDetailsHauptSng.Current("UmsatzsteuerNS") += decNeuUStNS - decAltUStNS
                        bsBuchungsDetailsHauptSng.Current("GesamtUmsatz") += (decNeuVK - DetailPreisGesamtOld) + (decNeuUSt - decAltUSt) + (decNeuUStNS - decAltUStNS)

                        If bsDetailsSng.Current("Lagerhaltig") = True Then
                            If intAnzahlLagerSng > 0 Then

                                'bestehender geänderter Buchungssatz, bestehender Lagersatz
                                LagerNEW = False
                                ' With a stock record present, the existing record is always the
                                ' one updated, which is why LagerNEW is cleared first; the
                                ' quantity itself moves only with AutoBestandsanpassung.
                                If bsDetailsSng.Current("AutoBestandsanpassung") = True Then

                                    'Berechnung der Differenz Neumenge - Altmenge
                                    Dim decDiffVKSolist As Decimal
                                    ' decDiffVKSolist is the change of Menge in the line's own
                                    ' unit, taken before any unit conversion: 10 booked before and
                                    ' 12 now gives 2.
                                    decDiffVKSolist = bsDetailsSng.Current("Menge") - DetailMengeOld

                                    ' The stock less that difference is compared with zero.
                                    ' Example: LagerBestand 1 and a difference of 2 give -1 < 0,
                                    ' so without BuchungUnterbestand the save stops here.
                                    If bsLagerSng.Current("LagerBestand") - decDiffVKSolist < 0 Then
                                        If bsDetailsSng.Current("BuchungUnterbestand") = False Then
                                            MessageBox.Show("Buchung wegen Unterdeckung im Bestand nicht möglich" & vbNewLine & vbNewLine _
                                                & "Menge und/oder Kennung für Unterdeckung anpassen", "Buchung Unterdeckung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            nbBuchMenge.Focus()
                                            fctDatenaktualisierung = True
                                            Exit Function
                                        End If
                                    End If

                                    ' If this line already took stock, only the converted
                                    ' difference of old minus new quantity is booked; otherwise
                                    ' the whole new quantity is taken off, as for a NEW line.
                                    If bsDetailsSng.Current("BestandAngepasst") Then
                                        If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                            If fctDBMeDirekt(bsDetailsSng.Current("ArtikelIdent"), "LAGER") <> CShort(cbLagerMe.SelectedValue) Then
                                                subBuchungFehlerLagerMe()
                                                fctDatenaktualisierung = True
                                                Exit Function
                                            End If
                                            'Differenz zwischen alter und neuer Menge umrechnen
                                            fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), cbVKMe.SelectedValue.ToString(), cbLagerMe.SelectedValue.ToString(), DetailMengeOld - bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                            'wenn intfehler dann umrechnungsfehler
                                            If intError <> 0 Then
                                                subBuchungFehlerUmrechnung(cbVKMe.SelectedValue, cbLagerMe.SelectedValue)
                                                fctDatenaktualisierung = True
                                                Exit Function
                                            End If
                                            ' The converted amount is old minus new quantity, so a
                                            ' larger quantity lowers the stock: old 10 and new 12,
                                            ' at one stock unit per sales unit, convert to -2, and
                                            ' LagerBestand 30 becomes 28.
                                            bsLagerSng.Current("LagerBestand") += decLagerMenge
                                            bsDetailsSng.Current("BestandAngepasst") = True
                                        End If
                                    Else
                                        If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                            ' In this branch the chosen unit is checked against
                                            ' the stock record's own LagerMeIdent, not against the
                                            ' article's stock unit from the database.
                                            If bsLagerSng.Current("LagerMeIdent") <> CShort(cbLagerMe.SelectedValue) Then
                                                subBuchungFehlerLagerMe()
                                                fctDatenaktualisierung = True
                                                Exit Function
                                            End If
                                            fctDBMengenUmrechnungMe(bsDetailsSng.Current("ArtikelIdent"), "VK", "LAGER", bsDetailsSng.Current("Menge"), decLagerMenge, strQual1, strQual2, strError, intError)
                                            'wenn intfehler dann umrechnungsfehler
                                            If intError <> 0 Then
                                                subBuchungFehlerUmrechnung(cbVKMe.SelectedValue, cbLagerMe.SelectedValue)
                                                fctDatenaktualisierung = True
                                                Exit Function
                                            End If
                                            ' The whole converted quantity is subtracted, and
                                            ' BestandAngepasst is set so that later edits of the
                                            ' line book only differences.
                                            bsLagerSng.Current("LagerBestand") -= decLagerMenge
                                            bsDetailsSng.Current("BestandAngepasst") = True
                                        End If
                                    End If
                                End If  'wenn AutoBestandsanpassung True

                            Else    'hier einer ohne Lagersätze
                                ' Without a stock record, an edited line that had taken stock
                                ' cannot be balanced; the user is told to delete and rebook, yet
                                ' the save goes on with LagerNEW False, and since
                                ' intAnzahlLagerSng is 0 only the header and the line are written.
                                If bsDetailsSng.Current("BestandAngepasst") Then
                                    If bsDetailsSng.Current("AutoBestandsanpassung") = True Then
                                        If (byteBuchungsArtIdent = eSysBuchart.Rechnung Or byteBuchungsArtIdent = eSysBuchart.Gutschrift) And bsDetailsSng.Current("AlternativProdukt") = False Then
                                            MessageBox.Show("Es wurde kein passender Lagersatz gefunden" & vbNewLine & vbNewLine _
                                                & "Wird ein Buchungssatz verändert, dann ist es notwendig," & vbNewLine _
                                                & "dass diese Änderungen im Lagersatz entsprechend gegengebucht werden!" & vbNewLine & vbNewLine _
                                                & "Bitte zunächst den Buchungssatz löschen und anschließend neu buchen", "Kein Lagersatz", MessageBoxButtons.OK)
                                            LagerNEW = False

                                        End If 'keine Alternativ
                                    End If ' kontrollkästchen automatisch gesetzt
                                End If

                            End If  'nach einer ohne Lager

                        End If  'hier nur mit Lagerhaltigkeit

                End Select  'Zustand EDIT/NEW/DEL

                ' EndEdit pushes pending BindingSource edits into their DataRows, so the adapters
                ' below see them as modified; the stock source is ended only when it has a record.
                If intAnzahlLagerSng > 0 Then
                    bsLagerSng.EndEdit() 'muss nur durchgeführt werden wenn aufzunehmender Satz angelegt wurde nach 30.10
                End If
                bsBuchungsDetailsHauptSng.EndEdit()
                bsDetailsSng.EndEdit()

                ' The SqlConnection created at the start is still closed at this point, so this
                ' opens it, and all commands below share it and its single transaction.
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

                trans = myConnection.BeginTransaction()

                Dim cmdSelect As New SqlClient.SqlCommand
                cmdSelect.Connection = myConnection
                cmdSelect.CommandType = CommandType.StoredProcedure
                cmdSelect.CommandText = "usp_SelectBuchungenSng"
                With cmdSelect.Parameters
                    .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent

                End With

                ' SqlCommandBuilder derives the header's UPDATE from the result of
                ' usp_SelectBuchungenSng, and its commands run on the select command's connection
                ' and transaction; the select command needs trans, because SqlClient refuses a
                ' command without it while the connection has a pending transaction.
                Dim daHauptSng As New SqlClient.SqlDataAdapter(cmdSelect)
                daHauptSng.SelectCommand.Transaction = trans
                Dim cbHauptSng As New SqlClient.SqlCommandBuilder(daHauptSng)
                ' AcceptChangesDuringUpdate False leaves the header row modified after Update, so
                ' the catch blocks can still RejectChanges it; AcceptChanges runs only after
                ' Commit.
                daHauptSng.AcceptChangesDuringUpdate = False

                daDetailsSng = Nothing
                Dim cmdNewDetailsSng As SqlClient.SqlCommand = Nothing
                ' An existing line is written by a builder-driven adapter over
                ' usp_SelectBuchungsDetailsSng; a NEW line is inserted by
                ' usp_IdentityNewBuchungsDetails, which returns the new key in @identity.
                If strAktion <> "NEW" Then
                    Dim cmdSelectDetailsSng As New SqlClient.SqlCommand
                    cmdSelectDetailsSng.Connection = myConnection
                    cmdSelectDetailsSng.CommandType = CommandType.StoredProcedure
                    cmdSelectDetailsSng.CommandText = "usp_SelectBuchungsDetailsSng"
                    With cmdSelectDetailsSng.Parameters
                        .Add("@BuchDetailIdent", SqlDbType.Int).Value = intBuchDetailIdent

                    End With

                    ' This adapter keeps the default AcceptChangesDuringUpdate, so the detail row
                    ' is accepted as soon as its update succeeds.
                    daDetailsSng = New SqlClient.SqlDataAdapter(cmdSelectDetailsSng)
                    daDetailsSng.SelectCommand.Transaction = trans
                    Dim cbDetailsSng As New SqlClient.SqlCommandBuilder(daDetailsSng)
                Else
                    cmdNewDetailsSng = New SqlClient.SqlCommand
                    cmdNewDetailsSng.Connection = myConnection
                    cmdNewDetailsSng.Transaction = trans
                    cmdNewDetailsSng.CommandType = CommandType.StoredProcedure
                    cmdNewDetailsSng.CommandText = "usp_IdentityNewBuchungsDetails"

                    With cmdNewDetailsSng.Parameters
                        ' Each column of the current detail row is passed by name, with the sizes
                        ' given as maximum lengths; @LagerIdent is added only after the stock
                        ' step, once a new stock record's key can be known.
                        .Add("@BuchungsIdent", SqlDbType.Int).Value = bsDetailsSng.Current("BuchungsIdent")
                        .Add("@BuchungsDetailHGIdent", SqlDbType.Int).Value = bsDetailsSng.Current("BuchungsDetailHGIdent")
                        .Add("@PositionsNummer", SqlDbType.VarChar, 5).Value = bsDetailsSng.Current("PositionsNummer")
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = bsDetailsSng.Current("ArtikelIdent")
                        .Add("@QualID1", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID1")
                        .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID2")
                        .Add("@LieferantenIdent", SqlDbType.Int).Value = bsDetailsSng.Current("LieferantenIdent")
                        .Add("@ArtikelNrLieferant", SqlDbType.VarChar, 30).Value = bsDetailsSng.Current("ArtikelNrLieferant")
                        .Add("@BestandAngepasst", SqlDbType.Bit).Value = bsDetailsSng.Current("BestandAngepasst")
                        .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Value = bsDetailsSng.Current("ArtikelNummer")
                        .Add("@InfoBasis", SqlDbType.Bit).Value = bsDetailsSng.Current("InfoBasis")
                        .Add("@ArtikelBezeichnung1", SqlDbType.VarChar, 70).Value = bsDetailsSng.Current("ArtikelBezeichnung1")
                        .Add("@ArtikelBezeichnung2", SqlDbType.VarChar, 70).Value = bsDetailsSng.Current("ArtikelBezeichnung2")
                        .Add("@Merkmale", SqlDbType.Text).Value = bsDetailsSng.Current("Merkmale")
                        .Add("@DruckenMerkmale", SqlDbType.Bit).Value = bsDetailsSng.Current("DruckenMerkmale")
                        .Add("@Artikelbeschreibung", SqlDbType.Text).Value = bsDetailsSng.Current("ArtikelBeschreibung")
                        .Add("@DruckenBeschreibung", SqlDbType.Bit).Value = bsDetailsSng.Current("DruckenBeschreibung")
                        .Add("@AlternativProdukt", SqlDbType.Bit).Value = bsDetailsSng.Current("AlternativProdukt")
                        .Add("@KopfInfo", SqlDbType.Text).Value = bsDetailsSng.Current("KopfInfo")
                        .Add("@FussInfo", SqlDbType.Text).Value = bsDetailsSng.Current("FussInfo")
                        .Add("@UmsatzsteuerSatz", SqlDbType.Decimal, 4).Value = bsDetailsSng.Current("UmsatzsteuerSatz")
                        .Add("@MeIdent", SqlDbType.SmallInt).Value = bsDetailsSng.Current("MeIdent")
                        .Add("@PreisSTD", SqlDbType.Money).Value = bsDetailsSng.Current("PreisSTD")
                        .Add("@Preis", SqlDbType.Money).Value = bsDetailsSng.Current("Preis")
                        .Add("@Menge", SqlDbType.Decimal, 9).Value = bsDetailsSng.Current("Menge")
                        .Add("@PreisGesamt", SqlDbType.Money).Value = bsDetailsSng.Current("PreisGesamt")
                        .Add("@DirektRabatt", SqlDbType.Money).Value = bsDetailsSng.Current("DirektRabatt")
                        .Add("@DirektrabattartIdent", SqlDbType.TinyInt).Value = bsDetailsSng.Current("DirektrabattartIdent")
                        .Add("@PEGruppenIdent", SqlDbType.TinyInt).Value = bsDetailsSng.Current("PEGruppenIdent")
                        .Add("@PEVerfahrenIdent", SqlDbType.Int).Value = bsDetailsSng.Current("PEVerfahrenIdent")
                        .Add("@Skonto", SqlDbType.Bit).Value = bsDetailsSng.Current("Skonto")
                        .Add("@Provision", SqlDbType.Bit).Value = bsDetailsSng.Current("Provision")
                        .Add("@SonderPreis", SqlDbType.Bit).Value = bsDetailsSng.Current("SonderPreis")
                        .Add("@KategoriePreis", SqlDbType.Bit).Value = bsDetailsSng.Current("KategoriePreis")
                        .Add("@KundenPreis", SqlDbType.Bit).Value = bsDetailsSng.Current("KundenPreis")
                        .Add("@ArtikelRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("ArtikelRabatt")
                        .Add("@KundenRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KundenRabatt")
                        .Add("@KategorieRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KategorieRabatt")
                        .Add("@WarenGrpRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("WarenGrpRabatt")
                        .Add("@AktionsRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("AktionsRabatt")
                        .Add("@Lagerhaltig", SqlDbType.Bit).Value = bsDetailsSng.Current("Lagerhaltig")
                        .Add("@AutoBestellung", SqlDbType.Bit).Value = bsDetailsSng.Current("AutoBestellung")
                        .Add("@BuchungUnterbestand", SqlDbType.Bit).Value = bsDetailsSng.Current("BuchungUnterbestand")
                        .Add("@AutoBestandsanpassung", SqlDbType.Bit).Value = bsDetailsSng.Current("AutoBestandsanpassung")
                        .Add("@StrgSW", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgSW")
                        .Add("@StrgSWPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgSWPosition")
                        .Add("@StrgZS", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgZS")
                        .Add("@StrgZSPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgZSPosition")
                        .Add("@StrgZSText", SqlDbType.VarChar, 50).Value = bsDetailsSng.Current("StrgZSText")
                        .Add("@StrgTL", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgTL")
                        .Add("@StrgTLPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgTLPosition")
                        .Add("@StrgTLDicke", SqlDbType.TinyInt).Value = bsDetailsSng.Current("StrgTLDicke")
                        .Add("@StrgFT", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgFT")
                        .Add("@StrgFTPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgFTPosition")
                        .Add("@StrgFTBeschreibung", SqlDbType.Text).Value = bsDetailsSng.Current("StrgFTBeschreibung")
                        .Add("@StrgAS", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgAS")
                        .Add("@StrgASPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgASPosition")
                        .Add("@StrgASHoehe", SqlDbType.SmallInt).Value = bsDetailsSng.Current("StrgASHoehe")
                        .Add("@Bemerkung", SqlDbType.Text).Value = bsDetailsSng.Current("Bemerkung")
                        ' @identity is an output parameter, and its value is read after
                        ' ExecuteNonQuery.
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                End If

                Dim daLagerSng As SqlClient.SqlDataAdapter = Nothing
                Dim cmdNewLagerSng As SqlClient.SqlCommand = Nothing

                ' For stocked lines the stock record is either written back through an adapter
                ' when LagerNEW is False, or inserted by usp_IdentityNewLagerBuchungen when
                ' LagerNEW is True.
                If bsDetailsSng.Current("Lagerhaltig") = True Then
                    If LagerNEW = False Then
                        'bestehenden Lagersatz anpassen
                        Dim cmdSelectLagerSng As New SqlClient.SqlCommand
                        cmdSelectLagerSng.Connection = myConnection
                        cmdSelectLagerSng.CommandType = CommandType.StoredProcedure
                        cmdSelectLagerSng.CommandText = "usp_SelectBuchungsDetails_LagerSng"
                        With cmdSelectLagerSng.Parameters
                            ' The adapter selects the stock record by the line's LagerIdent, so
                            ' the builder's UPDATE targets that key.
                            .Add("@LagerIdent", SqlDbType.Int).Value = bsDetailsSng.Current("LagerIdent")
                        End With

                        daLagerSng = New SqlClient.SqlDataAdapter(cmdSelectLagerSng)
                        daLagerSng.SelectCommand.Transaction = trans
                        Dim cbLagerSng As New SqlClient.SqlCommandBuilder(daLagerSng)
                        daLagerSng.AcceptChangesDuringUpdate = False

                    Else

                        ' A new stock record is prepared only for NEW and for DEL with LagerNEW
                        ' set.
                        If (strAktion = "NEW") Or (strAktion = "DEL" And LagerNEW = True) Then

                            'neuen Lagersatz anlegen

                            cmdNewLagerSng = New SqlClient.SqlCommand
                            cmdNewLagerSng.Connection = myConnection
                            cmdNewLagerSng.Transaction = trans
                            cmdNewLagerSng.CommandType = CommandType.StoredProcedure
                            cmdNewLagerSng.CommandText = "usp_IdentityNewLagerBuchungen"

                            Dim intNewArtIdent As Integer = 0
                            Dim intNewArtVariIdent As Integer = 0
                            ' For NEW the article and variant come from the current row of
                            ' bsAVLagerMulti; for DEL they come from the line and from
                            ' intArtikelvariantenIdent.
                            If strAktion = "NEW" Then
                                intNewArtIdent = bsAVLagerMulti.Current("ArtikelIdent")
                                intNewArtVariIdent = bsAVLagerMulti.Current("ArtikelvariantenIdent")
                            ElseIf strAktion = "DEL" And LagerNEW = True Then
                                intNewArtIdent = bsDetailsSng.Current("ArtikelIdent")
                                intNewArtVariIdent = intArtikelvariantenIdent
                            End If
                            With cmdNewLagerSng.Parameters

                                .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = intNewArtVariIdent
                                .Add("@ArtikelIdent", SqlDbType.Int).Value = intNewArtIdent
                                .Add("@LID1", SqlDbType.VarChar, 10).Value = "---"
                                .Add("@LagerMeIdent", SqlDbType.TinyInt).Value = LagerNEW_MeIdent
                                ' LagerNEW_Bestand is negative on NEW, where stock was taken, and
                                ' positive on DEL, where stock is returned, in the unit given by
                                ' LagerNEW_MeIdent.
                                .Add("@LagerBestand", SqlDbType.Decimal, 9).Value = LagerNEW_Bestand
                                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output

                            End With

                        End If
                    End If
                End If

                ' Writing order: header first, then stock, then the line, because a NEW line must
                ' carry the key of a newly inserted stock record in @LagerIdent.
                daHauptSng.Update(dsBuchungsStammSng, "Buchungen")

                Dim intLager As Integer
                ' intLager starts as the line's existing LagerIdent and is replaced by the new key
                ' whenever a stock record is inserted.
                intLager = bsDetailsSng.Current("LagerIdent")
                If bsDetailsSng.Current("Lagerhaltig") = True Then
                    If LagerNEW = True Then

                        cmdNewLagerSng.ExecuteNonQuery()
                        intLager = cmdNewLagerSng.Parameters("@identity").Value
                        bsDetailsSng.Current("LagerIdent") = intLager
                    Else
                        ' The stock adapter writes only when a stock record was loaded; the EDIT
                        ' path that found no record leaves the stock untouched.
                        If intAnzahlLagerSng > 0 Then
                            daLagerSng.Update(dsLagerSng, "Lager")
                        End If
                    End If
                End If

                If strAktion <> "NEW" Then
                    ' For EDIT and DEL the adapter sends an UPDATE or a DELETE according to the
                    ' detail row's RowState.
                    daDetailsSng.Update(dsDetailsSng, "Details")
                Else
                    With cmdNewDetailsSng.Parameters
                        .Add("@LagerIdent", SqlDbType.Int).Value = intLager
                    End With

                    cmdNewDetailsSng.ExecuteNonQuery()
                    ' The new key is stored both in the detail row and in intBuchDetailIdent,
                    ' which the non-NEW path passes as @BuchDetailIdent.
                    bsDetailsSng.Current("BuchDetailIdent") = cmdNewDetailsSng.Parameters("@identity").Value
                    intBuchDetailIdent = cmdNewDetailsSng.Parameters("@identity").Value
                End If

                ' After Commit, CloseOnlyWithOK is set and the header and stock rows are accepted,
                ' making their current values the new originals; the function then returns False.
                trans.Commit()
                Me.CloseOnlyWithOK = True
                dsBuchungsStammSng.Tables("Buchungen").AcceptChanges()
                ' daLagerSng is Nothing when the line is not stocked or a new stock record was
                ' inserted, so only a stock table that the adapter wrote back is accepted.
                If daLagerSng IsNot Nothing AndAlso intAnzahlLagerSng > 0 Then
                    dsLagerSng.Tables("Lager").AcceptChanges()
                End If

                ' subUpdateMulti("") runs after the commit for every action listed, with the same
                ' argument each time.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti("")

                    Case "COPY"
                        subUpdateMulti("")

                    Case "DEL"
                        subUpdateMulti("")

                End Select

            End If  'Zustand geändert ja

        Catch expErrDB As DBConcurrencyException

            ' Only the adapter updates, which all run after BeginTransaction, raise this exception
            ' here, so trans is set when this rollback runs.
            trans.Rollback()
            ' The header and stock adapters left their rows unaccepted, so rejecting them brings
            ' the dataset back to what the database holds.
            dsBuchungsStammSng.Tables("Buchungen").RejectChanges()
            If intAnzahlLagerSng > 0 Then dsLagerSng.Tables("Lager").RejectChanges()
            ' Keys handed out during the failed save are cleared: a NEW line goes back to
            ' BuchDetailIdent 0, and a line given a new stock record goes back to LagerIdent 0.
            If strAktion = "NEW" Then
                bsDetailsSng.Current("BuchDetailIdent") = 0
            End If
            If LagerNEW = True Then
                bsDetailsSng.Current("LagerIdent") = 0
            End If
            MessageBox.Show("Es ist ein Konflikt mit einem anderen" & vbNewLine & "Nutzer aufgetreten! " & vbNewLine & vbNewLine _
                            & "Aktion abgebrochen! Bitte neu laden.", "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The result was never set on this path, so the function returns False.
            Exit Function

        Catch expErrDB As SqlException
            Dim strMsgBoxText As String
            strMsgBoxText = "Datenaktualisierung"
            ' Err.Number and Err.Description come from the caught exception, and
            ' fctShowMessageError shows them with the form's name and this function's name.
            Dim strErrorInfo As String() = {Me.Name, "fctDatenaktualisierung", Err.Number, Err.Description, _
                "Wegen technischer Probleme wurde die Aktualisierung abgebrochen"}
            fctShowMessageError(strErrorInfo, strMsgBoxText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' trans is still Nothing when the connection could not be opened, so a rollback is
            ' only tried when a transaction exists. After it the header (with the edits made in
            ' frmBuchungenSng) and the stock are as before this save, and the dialog stays open
            ' with the line.
            If trans IsNot Nothing Then
                trans.Rollback()
                dsBuchungsStammSng.Tables("Buchungen").RejectChanges()
                For Each dcHauptSng As DataColumn In dsBuchungsStammSng.Tables("Buchungen").Columns
                    ' Assigning to a ReadOnly DataColumn throws, so those columns keep the values
                    ' that RejectChanges restored.
                    If Not dcHauptSng.ReadOnly Then dsBuchungsStammSng.Tables("Buchungen").Rows(0)(dcHauptSng) = arrHauptSng(dcHauptSng.Ordinal)
                Next
                If intAnzahlLagerSng > 0 Then dsLagerSng.Tables("Lager").RejectChanges()
                fctDatenaktualisierung = True
            End If
            Exit Function
        Catch expError As Exception
            Dim strMsgBoxText As String
            strMsgBoxText = "Datenaktualisierung"
            Dim strErrorInfo As String() = {Me.Name, "fctDatenaktualisierung", Err.Number, Err.Description, _
                "Wegen technischer Probleme wurde die Aktualisierung abgebrochen"}
            fctShowMessageError(strErrorInfo, strMsgBoxText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Function

        Finally
            ' Runs on every path, including the early returns before the connection was opened,
            ' where closing an already closed SqlConnection does nothing.
            myConnection.Close()

        End Try

    End Function

End Class
