' The code fills the address part of the current booking record and the matching controls on the
' form. subReadDB__Adresse_AA takes either a master address ident or an alternative address ident.
' It reads positional arrays from modDBZugriffe and copies each element into a named field of
' bsBuchungenSng.Current, then sets the group box caption. cmstAdresse_miUebersicht_Click lets the
' user pick a new main address in a modal dialog, or a supplier when byteBuchungsArt is
' eSysBuchart.Bestellung. It keeps the lookup result in the form field arrAdressenWerte. Each
' method catches its own exceptions and reports them through modDialoge.fctShowMessageError, so a
' failure leaves the fields already written in place.
Imports System.Windows.Forms.DialogResult
Imports System.Data.OleDb
Imports NumericBox.NumericBox

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form


#Region "Windows Form-Designer generierter Code"

#End Region

#Region "frmBuchungenSng_Stammdaten_AA"


    ''' <summary>
    ''' When bolStamm is True, intIdent is a master address ident; otherwise it is an alternative
    ''' address ident. The two branches read the same logical fields from different array positions,
    ''' so index changes in the lookups must be mirrored here.
    ''' </summary>
    Private Sub subReadDB__Adresse_AA(ByVal intIdent As Integer, ByVal bolStamm As Boolean)
        Try
            ' Declared without a type, so the elements are Object and each assignment below is
            ' late bound.
            Dim arrKDStammdatenAdressen()
            Dim arrKDStammdatenAlternativadressen As Object
            If bolStamm = True Then
                arrKDStammdatenAdressen = modDBZugriffe.fctSelectBuchungen_KD_Adresse_AA("SA", intIdent, False)

                ' The ident comes from the parameter, not from the array, so element 0 of the "SA"
                ' result is the address number rather than the ident.
                bsBuchungenSng.Current("AdressenIdent") = intIdent
                bsBuchungenSng.Current("AdressenNummer") = arrKDStammdatenAdressen(0)
                bsBuchungenSng.Current("AdressTyp") = arrKDStammdatenAdressen(1)
                bsBuchungenSng.Current("Anrede") = arrKDStammdatenAdressen(2)
                bsBuchungenSng.Current("Titel") = arrKDStammdatenAdressen(3)
                bsBuchungenSng.Current("Adresse") = arrKDStammdatenAdressen(4)
                bsBuchungenSng.Current("Adresse2") = arrKDStammdatenAdressen(5)
                bsBuchungenSng.Current("Adressenzusatz") = arrKDStammdatenAdressen(6)
                bsBuchungenSng.Current("Strasse") = arrKDStammdatenAdressen(7)
                bsBuchungenSng.Current("Plz") = arrKDStammdatenAdressen(8)
                bsBuchungenSng.Current("Ort") = arrKDStammdatenAdressen(9)
                bsBuchungenSng.Current("PFPlz") = arrKDStammdatenAdressen(10)
                bsBuchungenSng.Current("Postfach") = arrKDStammdatenAdressen(11)
                bsBuchungenSng.Current("PFPrivileg") = arrKDStammdatenAdressen(12)
                bsBuchungenSng.Current("Land") = arrKDStammdatenAdressen(13)
                bsBuchungenSng.Current("SkontobasisIdent") = arrKDStammdatenAdressen(14)
                ' The record field is written either way. The control is only set when it is
                ' enabled, and the same pattern holds for the next three values.
                If cbSkontoBasis.Enabled = True Then
                    cbSkontoBasis.SelectedValue = arrKDStammdatenAdressen(14)
                End If
                bsBuchungenSng.Current("SkontoIdent") = arrKDStammdatenAdressen(15)
                If cbSkonto.Enabled = True Then
                    cbSkonto.SelectedValue = arrKDStammdatenAdressen(15)
                End If
                bsBuchungenSng.Current("UmsatzsteuerBefreit") = arrKDStammdatenAdressen(16)
                If chbUmsatzsteuerBefreit.Enabled = True Then
                    ' CBool fails on DBNull or on non-boolean text, and control then goes to the
                    ' Catch block with the earlier fields already assigned.
                    chbUmsatzsteuerBefreit.Checked = CBool(arrKDStammdatenAdressen(16))
                End If
                bsBuchungenSng.Current("BuchungsbasisIdent") = arrKDStammdatenAdressen(17)
                If cbBuchungsBasis.Enabled = True Then
                    cbBuchungsBasis.SelectedValue = arrKDStammdatenAdressen(17)
                End If
                gbAdresse.Text = "Adresse (Stammadresse)"
            Else
                ' Element 0 of this result is the ident of the owning master address and element 2
                ' is a counter. The address fields follow from element 3 on, two positions later
                ' than in the master branch.
                Dim arrKDStammdatenAlternativadressenNeu As Object = modDBZugriffe.fctBuchungen_AlternativAdresse(intIdent, False)
                bsBuchungenSng.Current("AdressenIdent") = arrKDStammdatenAlternativadressenNeu(0)
                bsBuchungenSng.Current("AdressenNummer") = arrKDStammdatenAlternativadressenNeu(1)
                bsBuchungenSng.Current("AlternativadressenIdent") = intIdent 'Adressen / IDENT oder Alternativadressen / IDENT
                bsBuchungenSng.Current("AlternativadressenCounter") = arrKDStammdatenAlternativadressenNeu(2)
                bsBuchungenSng.Current("AdressTyp") = arrKDStammdatenAlternativadressenNeu(3)
                bsBuchungenSng.Current("Anrede") = arrKDStammdatenAlternativadressenNeu(4)
                bsBuchungenSng.Current("Titel") = arrKDStammdatenAlternativadressenNeu(5)
                bsBuchungenSng.Current("Adresse") = arrKDStammdatenAlternativadressenNeu(6)
                bsBuchungenSng.Current("Adresse2") = arrKDStammdatenAlternativadressenNeu(7)
                bsBuchungenSng.Current("Adressenzusatz") = arrKDStammdatenAlternativadressenNeu(8)
                bsBuchungenSng.Current("Strasse") = arrKDStammdatenAlternativadressenNeu(9)
                bsBuchungenSng.Current("Plz") = arrKDStammdatenAlternativadressenNeu(10)
                bsBuchungenSng.Current("Ort") = arrKDStammdatenAlternativadressenNeu(11)
                bsBuchungenSng.Current("PFPlz") = arrKDStammdatenAlternativadressenNeu(12)
                bsBuchungenSng.Current("Postfach") = arrKDStammdatenAlternativadressenNeu(13)
                bsBuchungenSng.Current("PFPrivileg") = arrKDStammdatenAlternativadressenNeu(14)
                bsBuchungenSng.Current("Land") = arrKDStammdatenAlternativadressenNeu(15)
                ' The second lookup uses the owning master ident in "AA" mode. In its result the
                ' discount, tax and booking base values sit at elements 18 to 21, against 14 to 17
                ' in the "SA" result above.
                arrKDStammdatenAlternativadressen = modDBZugriffe.fctSelectBuchungen_KD_Adresse_AA("AA", CInt(arrKDStammdatenAlternativadressenNeu(0)), False)
                bsBuchungenSng.Current("SkontobasisIdent") = arrKDStammdatenAlternativadressen(18)
                ' Unlike the master branch, the controls here are set without checking Enabled.
                cbSkontoBasis.SelectedValue = arrKDStammdatenAlternativadressen(18)
                bsBuchungenSng.Current("SkontoIdent") = arrKDStammdatenAlternativadressen(19)
                cbSkonto.SelectedValue = arrKDStammdatenAlternativadressen(19)
                bsBuchungenSng.Current("UmsatzsteuerBefreit") = arrKDStammdatenAlternativadressen(20)
                chbUmsatzsteuerBefreit.Checked = CBool(arrKDStammdatenAlternativadressen(20))
                bsBuchungenSng.Current("BuchungsbasisIdent") = arrKDStammdatenAlternativadressen(21)
                cbBuchungsBasis.SelectedValue = arrKDStammdatenAlternativadressen(21)
                gbAdresse.Text = "Adresse (Alternative Adresse)"
            End If

            'Adressenübersicht als eigne Prozedur

            subFormatierung__Adresse_AA_Intern()
        Catch ex As Exception
            Dim msg As String = "Adresse / AA lesen von der Datenbank"
            ' The error array holds, in order, the form name, a procedure label, the error number,
            ' its description and a user text. The other handlers in this file use the same
            ' five-slot layout.
            Dim aryErrorstring() As String = New String() {Me.Name, "subReadFormatAdresse / AA", CStr(Err.Number), Err.Description, "Fehler beim Lesen bzw. Formatieren der Adresse / AA"}
            modDialoge.fctShowMessageError(aryErrorstring, msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub subFormatierung__Adresse_AA_Intern()

        Try

        Catch ex As Exception
            Dim msg As String = "Adresse lesen und formatieren"
            Dim aryErrorstring() As String = New String() {Me.Name, "subFormatierung__Adresse_AA_Intern", CStr(Err.Number), Err.Description, "Fehler beim Formatieren der Adresse / AA"}
            modDialoge.fctShowMessageError(aryErrorstring, msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The lookup result is positional. Element 0 becomes the project address label, element 1 the
    ''' description and element 2 the project leader label.
    ''' </summary>
    Private Sub subReadFormatProjektadresse(ByVal intProjektIdent As Integer)
        Try
            Dim arrProjektadresseAANeu As Object = modDBZugriffe.fctFormatAAMitZusatz(intProjektIdent, False)

            Me._lblProjektadresse.Text = arrProjektadresseAANeu(0)
            ' Element 1 is assigned as RTF markup, so plain text that is not valid RTF raises an
            ' exception and ends in the Catch block below.
            Me.rtbProjektbeschreibung.Rtf = arrProjektadresseAANeu(1)
            Me._lblProjektleiter.Text = arrProjektadresseAANeu(2)

        Catch ex As Exception
            Dim msg As String = "Projekt-Adresse lesen und formatieren"
            Dim aryErrorstring() As String = New String() {Me.Name, "subReadFormatProjektadresse", CStr(Err.Number), Err.Description, "Fehler beim Lesen bzw. Formatieren der Projekt-Adresse"}
            modDialoge.fctShowMessageError(aryErrorstring, msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' A booking of type Bestellung gets a supplier picker; every other type gets the address
    ''' picker. Both branches clear the alternative address ident, so the booking then refers to a
    ''' master record only.
    ''' </summary>
    Private Sub cmstAdresse_miUebersicht_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstAdresse_miUebersicht.Click

        Try

            If Not byteBuchungsArt = eSysBuchart.Bestellung Then

                ' Using disposes the dialog after its selected ident has been read, whichever way
                ' it was closed.
                Using frmAdressenSMMultiNeu As New frmAdressenSMMulti()
                    If frmAdressenSMMultiNeu.ShowDialog() = DialogResult.OK Then
                        ' This is written before the check below, so an ident of 0 or less still
                        ' lands in the record, while the alternative ident, label and combo box
                        ' stay unchanged.
                        bsBuchungenSng.Current("AdressenIdent") = frmAdressenSMMultiNeu.AdressIdent
                        If frmAdressenSMMultiNeu.AdressIdent > 0 Then
                            'Setzen der Alternativadressen-Ident in Buchungen auf 0
                            bsBuchungenSng.Current("AlternativadressenIdent") = 0
                            'AdressIdent kann von der Stammadressenpflege übernommen werden 
                            arrAdressenWerte = modDBZugriffe.fctSelectBuchungen_KD_Adresse_AA("SA", frmAdressenSMMultiNeu.AdressIdent, False)
                            ' Runs only in the address branch, after arrAdressenWerte has been
                            ' refilled; the supplier branch has no matching call.
                            subSetSteuerfelder_KD()

                            ' The caption set here differs from the "Adresse (Stammadresse)" text
                            ' that subReadDB__Adresse_AA uses for the same case.
                            _lblAdresse.Text = modFunktionen.fctFormatAdresseIntern(arrAdressenWerte)
                            gbAdresse.Text = "Stamm-Adresse"

                            ' The combo box selection is set last, after the record field and the
                            ' label, so both are already filled when the selection changes.
                            cbAdressenIdent.SelectedValue = frmAdressenSMMultiNeu.AdressIdent
                        End If
                    End If
                End Using
            Else
                Using frmLieferantenSMMultiNeu As New frmLieferantenSMMulti()
                    If frmLieferantenSMMultiNeu.ShowDialog() = DialogResult.OK Then
                        ' The supplier ident is stored in the same AdressenIdent field that the
                        ' address branch uses.
                        bsBuchungenSng.Current("AdressenIdent") = frmLieferantenSMMultiNeu.LieferantenSMMulti_LieferantenIdent
                        If frmLieferantenSMMultiNeu.LieferantenSMMulti_LieferantenIdent > 0 Then
                            'Setzen der Alternativadressen-Ident in Buchungen auf 0
                            bsBuchungenSng.Current("AlternativadressenIdent") = 0
                            'AdressIdent kann von der Stammadressenpflege übernommen werden 
                            arrAdressenWerte = modDBZugriffe.fctSelectBuchungen_LI_Adresse_AA("SA", frmLieferantenSMMultiNeu.LieferantenSMMulti_LieferantenIdent, False)

                            ' The supplier lookup result goes through the same formatter as an
                            ' address result, so both lookups must return fields at matching
                            ' positions.
                            _lblAdresse.Text = modFunktionen.fctFormatAdresseIntern(arrAdressenWerte)
                            gbAdresse.Text = "Stamm-Adresse"

                            cbAdressenIdent.SelectedValue = frmLieferantenSMMultiNeu.LieferantenSMMulti_LieferantenIdent
                        End If
                    End If
                End Using
            End If


        Catch ex As Exception
            ' A failed lookup or formatting step leaves AdressenIdent, and possibly
            ' AlternativadressenIdent, already changed in the record.
            Dim msg As String = "Adresse lesen mit anschließender Formatierung"
            Dim aryErrorstring() As String = New String() {Me.Name, "cmstAdresse_miUebersicht_Click", CStr(Err.Number), Err.Description, "Fehler bei der Wahl der Haupt-Adresse"}
            modDialoge.fctShowMessageError(aryErrorstring, msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

End Class
