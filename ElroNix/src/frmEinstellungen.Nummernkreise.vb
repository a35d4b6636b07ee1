' Backs several settings tabs of the settings form. It saves the default print options of one
' document group under keys of the form "DefDruck_<group>_<name>", and keeps the postcode and
' country combos on the selected place. It rebuilds the number-range preview and limits whenever a
' format text changes, and keeps the storage position names 1 to 5 active only as an unbroken run
' starting at name 1. It also pushes the chosen decimal places into the sample number boxes.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports SevTextBoxes
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms

Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

#Region "Standartdrucke"
    ''' <summary>
    ''' Saves whatever the shared ALL_ controls currently show under keys prefixed with the given
    ''' group, so the group's values must already be in those controls when this is called. For
    ''' example, Gruppe "Rechnung" writes "DefDruck_Rechnung_RSA". Every call passes 'S'c and
    ''' Nothing as the last two arguments.
    ''' </summary>
    Public Sub subSchreibenSettingsDokuGruppe(ByVal Gruppe As String)

        'TextBoxen
        subWriteString("DefDruck_" & Gruppe & "_TrennerGueteTon", ALL_txbDefTrennerGueteTon.Text, "S"c, Nothing)
        subWriteString("DefDruck_" & Gruppe & "_RSA", ALL_txbDefDruckRSA.Text, "S"c, Nothing)

        'RadioButtons
        subWriteBoolean("DefDruck_" & Gruppe & "_RSADrucken", ALL_rbRSADruckenJa.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_AdresseDrucken", ALL_rbAdresseDruckenJa.Checked, "S"c, Nothing)

        'CheckBoxen
        subWriteBoolean("DefDruck_" & Gruppe & "_1SeiteIntern", ALL_chb1SeiteIntern.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_1SeiteExtern", ALL_chb1SeiteExtern.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FolgeseitenIntern", ALL_chbFolgeseitenIntern.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FolgeseitenExtern", ALL_chbFolgeseitenExtern.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FussIntern", ALL_chbFussIntern.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FussExtern", ALL_chbFussExtern.Checked, "S"c, Nothing)

        'RadioButtons
        subWriteBoolean("DefDruck_" & Gruppe & "_1SeiteDrucken", ALL_rb1SeiteDruckenJa.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FolgeseitenDrucken", ALL_rbFolgeseitenDruckenJa.Checked, "S"c, Nothing)
        subWriteBoolean("DefDruck_" & Gruppe & "_FussDrucken", ALL_rbFussDruckenJa.Checked, "S"c, Nothing)

        subWriteBoolean("DefDruck_" & Gruppe & "_InfoblockDrucken", ALL_rbInfoblockDruckenJa.Checked, "S"c, Nothing)

        'RTB
        subWriteString("DefDruck_" & Gruppe & "_RTFInformationsblock", ALL_rtbInformationsblock.Rtf, "S"c, Nothing)
        subWriteString("DefDruck_" & Gruppe & "_RTFKopfgrafikErsteSeite", ALL_rtbKopfgrafikErsteSeite.Rtf, "S"c, Nothing)
        subWriteString("DefDruck_" & Gruppe & "_RTFKopfgrafikFolgeseiten", ALL_rtbKopfgrafikFolgeseiten.Rtf, "S"c, Nothing)
        subWriteString("DefDruck_" & Gruppe & "_RTFFussgrafik", ALL_rtbFussgrafik.Rtf, "S"c, Nothing)

    End Sub
#End Region


#Region "Orte"
    ''' <summary>
    ''' The place, postcode and country combos are expected to share one key per record, so the
    ''' place's selected value is set as the selected value of the other two.
    ''' </summary>
    Private Sub cbOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.SelectedValueChanged
        ' Skips the sync while SelectedValue is not numeric, for example Nothing before any item
        ' is selected.
        If IsNumeric(cbOrt.SelectedValue) Then
            ' The Object is converted to Int32 implicitly by the assignment.
            Dim lID As Int32 = cbOrt.SelectedValue
            cbPostleitzahl.SelectedValue = lID
            cbLand.SelectedValue = lID
        End If
    End Sub
#End Region

#Region "Nummernkreise"
    ''' <summary>
    ''' fctCheckNummernFormat returns at least four elements. Element 1 is the preview, element 2
    ''' fills both the range start and the start value, and element 3 is the range end.
    ''' </summary>
    Private Sub txbFormatAdressen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatAdressen.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatAdressen.Text)
        txbVorschauAdressen.Text = oArr(1)
        txbNKVonAdressen.Text = oArr(2)
        txbNKBisAdressen.Text = oArr(3)
        ' Runs after the preview is filled, so a non-empty element 0 replaces the preview text.
        If oArr(0).length > 0 Then txbVorschauAdressen.Text = oArr(0)

        ' Runs on every change of the format text, so a start value typed by hand is overwritten
        ' with the range start as soon as the format is edited again.
        txbStartwertAdressen.Text = oArr(2)
    End Sub

    ''' <summary>
    ''' Uses the same element mapping as the address handler, applied to the article controls.
    ''' </summary>
    Private Sub txbFormatArtikel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatArtikel.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatArtikel.Text)
        txbVorschauArtikel.Text = oArr(1)
        txbNKVonArtikel.Text = oArr(2)
        txbNKBisArtikel.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauArtikel.Text = oArr(0)

        txbStartwertArtikel.Text = oArr(2)
    End Sub

    Private Sub txbFormatLieferanten_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatLieferanten.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatLieferanten.Text)
        txbVorschauLieferanten.Text = oArr(1)
        txbNKVonLieferanten.Text = oArr(2)
        txbNKBisLieferanten.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauLieferanten.Text = oArr(0)

        txbStartwertLieferanten.Text = oArr(2)
    End Sub

    Private Sub txbFormatAngebote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatAngebote.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatAngebote.Text)
        txbVorschauAngebote.Text = oArr(1)
        txbNKVonAngebote.Text = oArr(2)
        txbNKBisAngebote.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauAngebote.Text = oArr(0)

        txbStartwertAngebote.Text = oArr(2)
    End Sub

    ''' <summary>
    ''' Same mapping, for the invoice controls; the remaining number-range handlers differ only in
    ''' the controls they fill.
    ''' </summary>
    Private Sub txbFormatRechnungen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatRechnungen.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatRechnungen.Text)
        txbVorschauRechnungen.Text = oArr(1)
        txbNKVonRechnungen.Text = oArr(2)
        txbNKBisRechnungen.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauRechnungen.Text = oArr(0)

        txbStartwertRechnungen.Text = oArr(2)
    End Sub

    Private Sub txbFormatGutschriften_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatGutschriften.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatGutschriften.Text)
        txbVorschauGutschriften.Text = oArr(1)
        txbNKVonGutschriften.Text = oArr(2)
        txbNKBisGutschriften.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauGutschriften.Text = oArr(0)

        txbStartwertGutschriften.Text = oArr(2)
    End Sub

    Private Sub txbFormatLScheine_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatLScheine.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatLScheine.Text)
        txbVorschauLScheine.Text = oArr(1)
        txbNKVonLScheine.Text = oArr(2)
        txbNKBisLScheine.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauLScheine.Text = oArr(0)

        txbStartwertLScheine.Text = oArr(2)
    End Sub

    Private Sub txbFormatBestellungen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatBestellungen.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatBestellungen.Text)
        txbVorschauBestellungen.Text = oArr(1)
        txbNKVonBestellungen.Text = oArr(2)
        txbNKBisBestellungen.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauBestellungen.Text = oArr(0)

        txbStartwertBestellungen.Text = oArr(2)
    End Sub

    Private Sub txbFormatAuftBest_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbFormatAuftBest.TextChanged
        Dim oArr = fctCheckNummernFormat(txbFormatAuftBest.Text)
        txbVorschauAuftBest.Text = oArr(1)
        txbNKVonAuftBest.Text = oArr(2)
        txbNKBisAuftBest.Text = oArr(3)
        If oArr(0).length > 0 Then txbVorschauAuftBest.Text = oArr(0)

        txbStartwertAuftBest.Text = oArr(2)
    End Sub
#End Region

#Region "Lagerpositionen"

    ''' <summary>
    ''' Click is raised after the CheckBox has already toggled, so each handler here sees the new
    ''' state and undoes it when the rule is broken. Name 1 can never end up unchecked.
    ''' </summary>
    Private Sub chbLID1Aktiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLID1Aktiv.Click
        If chbLID1Aktiv.Checked = False Then
            MessageBox.Show("Name 1 kann nicht deaktiviert werden", "Lagerpositionen")
            chbLID1Aktiv.Checked = True
        End If
    End Sub
    Private Sub chbLID2Aktiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLID2Aktiv.Click
        ' Name 2 may only be switched off when names 3 to 5 are all off. Example: names 1, 2 and 3
        ' are active and the user unchecks 2; the message appears and 2 is checked again.
        If (chbLID2Aktiv.Checked = False) AndAlso (chbLID5Aktiv.Checked = True Or chbLID4Aktiv.Checked = True Or chbLID3Aktiv.Checked = True) Then
            MessageBox.Show("Pos.-Namen 3 bis 5 müssen zunächst" & vbNewLine & _
                            "deaktiviert werden", "Lagerpositionen")
            chbLID2Aktiv.Checked = True

        End If
    End Sub
    Private Sub chbLID3Aktiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLID3Aktiv.Click
        ' The first block handles switching off and requires 4 and 5 to be off. The second handles
        ' switching on and requires 2 to be on.
        If (chbLID3Aktiv.Checked = False) AndAlso (chbLID5Aktiv.Checked = True Or chbLID4Aktiv.Checked = True) Then
            MessageBox.Show("Pos.-Namen 4 und 5 müssen zunächst" & vbNewLine & _
                            "deaktiviert werden", "Lagerpositionen")
            chbLID3Aktiv.Checked = True
        End If
        ' Example: only name 1 is active and the user checks 3; since 2 is off, 3 is unchecked
        ' again.
        If chbLID3Aktiv.Checked = True AndAlso (chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Name 2 muss zunächst" & vbNewLine & _
                            "aktiviert werden", "Lagerpositionen")
            chbLID3Aktiv.Checked = False
        End If
    End Sub
    Private Sub chbLID4Aktiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLID4Aktiv.Click
        If (chbLID4Aktiv.Checked = False) AndAlso (chbLID5Aktiv.Checked = True) Then
            MessageBox.Show("Pos.-Name 5 muss zunächst" & vbNewLine & _
                            "deaktiviert werden", "Lagerpositionen")
            chbLID4Aktiv.Checked = True
        End If

        ' Switching 4 on needs both 2 and 3 active. The Or rejects the click when either is off.
        If chbLID4Aktiv.Checked = True AndAlso (chbLID3Aktiv.Checked = False Or chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Namen 2 und 3 müssen zunächst" & vbNewLine & _
                            "aktiviert werden", "Lagerpositionen")
            chbLID4Aktiv.Checked = False
        End If
    End Sub
    Private Sub chbLID5Aktiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLID5Aktiv.Click
        ' Name 5 is last, so only switching it on is checked, and that needs all of names 2 to 4
        ' active.
        If (chbLID5Aktiv.Checked = True) AndAlso (chbLID4Aktiv.Checked = False Or chbLID3Aktiv.Checked = False Or chbLID2Aktiv.Checked = False) Then
            MessageBox.Show("Namen 2 bis 4 müssen zunächst" & vbNewLine & _
                            "aktiviert werden", "Lagerpositionen")
            chbLID5Aktiv.Checked = False

        End If
    End Sub
#End Region


#Region "Dezimalstellen"
    ''' <summary>
    ''' Rebuilds the decimal places of all nine sample boxes from their NumericUpDown partners,
    ''' whichever one changed. Convert.ToInt32 rounds the Decimal value to the nearest integer.
    ''' </summary>
    Private Sub subSettingsDezimalstellen()
        nbPreisNetto.Decimale = Convert.ToInt32(nupPreisNetto.Value)
        nbPreisBrutto.Decimale = Convert.ToInt32(nupPreisBrutto.Value)
        nbSumPreisNetto.Decimale = Convert.ToInt32(nupSumPreisNetto.Value)
        nbSumPreisBrutto.Decimale = Convert.ToInt32(nupSumPreisBrutto.Value)
        nbRabattProzent.Decimale = Convert.ToInt32(nupRabattProzent.Value)
        nbRabattEuro.Decimale = Convert.ToInt32(nupRabattEuro.Value)
        nbUStProzent.Decimale = Convert.ToInt32(nupUStProzent.Value)
        nbMenge.Decimale = Convert.ToInt32(nupMenge.Value)
        nbSkontoProzent.Decimale = Convert.ToInt32(nupSkontoProzent.Value)
    End Sub


    ''' <summary>
    ''' One handler is wired to all nine spinners, so a change in any of them reapplies every
    ''' decimal setting.
    ''' </summary>
    Private Sub Preise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupPreisNetto.ValueChanged, nupPreisBrutto.ValueChanged, nupSumPreisNetto.ValueChanged, nupSumPreisBrutto.ValueChanged, nupRabattProzent.ValueChanged, nupRabattEuro.ValueChanged, nupUStProzent.ValueChanged, nupMenge.ValueChanged, nupSkontoProzent.ValueChanged
        subSettingsDezimalstellen()
    End Sub
#End Region
End Class
