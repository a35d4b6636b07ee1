' Prepares the single-supplier form for viewing, creating, editing or deleting an address record,
' with Load, Shown and the helpers running in a fixed order. Load reads start values and settings,
' then calls subStartAction, which opens the data, binds it and applies the per-action defaults
' through subDoAction before styling the controls. Shown runs after that and fills in the supplier
' number for a new record and locks fields depending on the bound row, and only then sets
' bolStart. State is shared through module-level variables such as strAktion and the binding
' source bsAdressen. Because of Option Compare Text, every string comparison here ignores case.
Option Compare Text

Imports ElroNix.modGloballeVariablen
Imports ElroNix.modDB
Imports ElroNix.modStyleAndEvents
Imports ElroNix.modSharedProcedures
Imports ElroNix.modZugriffsrechte
Imports ElroNix.modDialoge
Imports ElroNix.modSettings
Imports ElroNix.modFunktionen
Imports ElroNix.Form1

Partial Public Class frmLieferantenSng
    Inherits System.Windows.Forms.Form

    ' ---------------------------------
    Public Property AdressenIdent As Integer
    ' Aufruf aus dem Datacenter - Adressen ----------------------
    Public Property AdressenNummer As String
    Public Property Aktion As String
    ' gesperrte Bearbeitung wenn ja
    Public Property OnlyRead As Boolean
    ''' <summary>
    ''' Name of a page in tcZusatzinfos to open on load, matched against the page captions without
    ''' regard to case.
    ''' </summary>
    Public Property TP As String
    Public Property APPGruppe As String ' Ansprechpartner Gruppe ID
    Public Property AAGruppe As String ' Alternative Adressen Gruppe ID
    ' -------------------------------------------------------------

    Public Sub frmLieferantenSng_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        modDB.MakeDatenPool(False)

        ' Startwerte in allgemeine Variablen übergeben
        Call subLesenStartwerte()
        ' Steureungsparameter in allgemeine Variablen übergeben
        Call subLesenSettings()

        Call subSettingsAlleDGV()

        ' DB-Abfragen starten
        Call subStartAction(0)

        ' The whole form is styled read-only when the action is delete or OnlyRead is set; this
        ' runs after binding so the styling also covers the bound values.
        Call subControlStyle(Me, False, IIf((strAktion = ConstAction.conDEL Or OnlyRead), True, False))

        Me.Icon = My.Resources.Company


        If Not String.IsNullOrEmpty(TP) Then
            ' The short key "AlternativAdressen" is mapped to the page caption "Alternative
            ' Adressen" so the loop below can find the page by its text.
            If TP = "AlternativAdressen" Then : TP = "Alternative Adressen" : End If
            tcAlleZusatzdaten.SelectedIndex = 1 ' Zusatzinfos als Aktive TP
            For Each tbpEle As TabPage In tcZusatzinfos.TabPages
                If tbpEle.Text = TP Then
                    tcZusatzinfos.SelectedTab = tbpEle
                    ' Restyles only the chosen page with False as the last argument, unlike the
                    ' form-wide call above, which passes True for delete or read-only.
                    subControlStyle(tbpEle, False, False)
                    Exit For
                End If
            Next
        End If

        ' Rows and columns are sized here, after binding has filled the grids, so the sizes fit
        ' the loaded data.
        dgvAnsprechpartner.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvAnsprechpartner.AutoResizeColumns()
        dgvNotizen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvNotizen.AutoResizeColumns()
        dgvAlternativAdressen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvAlternativAdressen.AutoResizeColumns()

        panGrossschrift.Visible = modSettings.subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)


        ' --- nur temporär
        rbFavorit_Allgemein.Checked = False
        rbFavorit_Allgemein.Enabled = False
        rbFavorit_Privat.Checked = False
        rbFavorit_Privat.Enabled = False
        cbFENBETO.Enabled = False
        btnFENBETO.Enabled = False
        cbFrei.Enabled = False
        btnFrei.Enabled = False
        btnAdressennummer.Enabled = False
        btnMatchcode.Enabled = False
        btnStatus.Visible = False

        ' Pages are removed after the TP selection above, so a page picked through TP can still
        ' disappear if ZRAlle returns False for its module.
        If Not ZRAlle(ConstModul.conLiefNot, ConstZugriffRecht.conNOZR, False) Then tcZusatzinfos.TabPages.Remove(tpNotizen)
        If Not ZRAlle(ConstModul.conLiefAP, ConstZugriffRecht.conNOZR, False) Then tcZusatzinfos.TabPages.Remove(tpAnsprechpartner)
        If Not ZRAlle(ConstModul.conLiefAA, ConstZugriffRecht.conNOZR, False) Then tcZusatzinfos.TabPages.Remove(tpAlternativAdressen)

    End Sub

    ''' <summary>
    ''' intFeld 0 binds the data with an empty argument before applying the action; any other value
    ''' skips the binding step and runs the rest.
    ''' </summary>
    Public Sub subStartAction(intFeld As Integer)

        Call subDBZugriff()
        ' wenn neue Adresse angelegt wird - nicht ausführen
        If intAnzahlAdressenSng = 0 Then
            ' Leaving here also skips the defaults in subDoAction and the snapshot of the old
            ' number, matchcode and name below.
            Exit Sub
        End If

        ' nicht wenn neue Adresse angelegt wird
        ' wird beim Speichern ausgeführt
        If intFeld = 0 Then
            Call subDatenBindung("")
        End If
        Call subDoAction()
        Call subGrossschrift()

        ' Briefexte
        Call subBriefanredenChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                   If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), cbOrt.Text)
        ' A title or BB whose SelectedValue is 0 or 255 is passed as an empty string; with 255
        ' selected the letter texts are built without that part.
        Call subBriefgruesseChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                   If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), cbOrt.Text)

        ' Snapshot of the number, matchcode and name as they stand after binding and the defaults
        ' have been applied.
        strAdressennummerOld = _01txbAdressennummer.Text
        strMatchcodeOld = _01txbMatchcode.Text
        strNameOld = txbName.Text

        If strAktion = ConstAction.conNEW Then
            rbPrivat.Checked = True
        End If
        ' Runs after rbPrivat may have been forced on for a new record, so the type controls
        ' follow that choice.
        subTypSteuerung(False)

        If rbPrivat.Checked Then
            strLastClickedField = ConstAdressenTyp.conPrivat
        Else
            strLastClickedField = ConstAdressenTyp.conFirma
        End If

        ' Sets each postcode drop-down as wide as its combo box.
        cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width

        Select Case strAktion
            Case ConstAction.conEDIT, ConstAction.conDEL
                ' Cancels any edit still pending on the current row; for delete the DelFlag was
                ' already committed by EndEdit in subDoAction, so it stays set.
                bsAdressen.CancelEdit()
        End Select


    End Sub
    ''' <summary>
    ''' Runs after Load, so the binding source already has a current row to write the supplier
    ''' number into.
    ''' </summary>
    Private Sub frmLieferantenSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If strAktion = ConstAction.conNEW Then
            If subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing) Then
                _01txbAdressennummer.Text = ""
                ' Element 0 holds an error text; when it is not empty, elements 2 to 5 describe
                ' the error, otherwise element 1 holds the new number.
                Dim strTemp() As String = fctNeueAutoNummerArray("Lieferant")
                If strTemp(0) <> "" Then
                    subFehlerFalschesFormat(strTemp(0), strTemp(2), strTemp(3), strTemp(4), strTemp(5))
                Else
                    _01txbAdressennummer.Text = (strTemp(1))
                    ' Writes the number straight into the current row as well, so it is stored
                    ' even though the text box was filled in code.
                    bsAdressen.Current("LieferantenNummer") = _01txbAdressennummer.Text
                End If
            Else
                _01txbAdressennummer.Text = ""
                ' Without autogeneration the number starts empty both in the text box and in the
                ' row.
                bsAdressen.Current("LieferantenNummer") = ""
            End If
        End If

        ' Abhängigkeiten der Pflichtfelder beid en Steuerung berücksichtigen
        If bsAdressen.Current("AdressTyp") = False Then ' Buchhaltung aus
            ' A False AdressTyp in the current row disables the title and BB selectors together
            ' with their buttons.
            cbBB.Enabled = False
            btnBB.Enabled = False
            cbTitel.Enabled = False
            btnTitel.Enabled = False
        End If

        ' Set last, so it becomes True only after the number and the field locks have been
        ' applied.
        bolStart = True
    End Sub

    Public Sub subSettingsAlleDGV()

    End Sub
    Public Sub subKundenPreise_Aktiv()


    End Sub

    ''' <summary>
    ''' Applies the action-specific preparation to the current row of bsAdressen; edit and copy
    ''' change nothing here.
    ''' </summary>
    Public Sub subDoAction()

        Try
            Select Case strAktion
                Case ConstAction.conEDIT

                Case ConstAction.conNEW
                    ' dB - Feld setzen
                    bsAdressen.Current("DelFlag") = False

                    ' Adressstatus 
                    '  Wert ist FK des DS aus AdressStatus
                    ' Mono findet einen Listenwert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
                    cbAdressStatus.SelectedValue = CByte(fctReadInt32("DefAdresseAdressstatusIdent", "A"c, Nothing))
                    ' Eingabefeld für Adressstatus
                    bsAdressen.Current("AdressstatusIdent") = fctReadInt32("DefAdresseAdressstatusIdent", "A"c, Nothing)
                    ' Adressgruppe
                    cbAdressGruppe.SelectedValue = CByte(fctReadInt32("DefAdresseAdressgruppenIdent", "A"c, Nothing))
                    ' As with the other defaults, the combo box gets the value as a Byte while the
                    ' row field gets the Int32 from the settings.
                    bsAdressen.Current("AdressgruppenIdent") = fctReadInt32("DefAdresseAdressgruppenIdent", "A"c, Nothing)
                    ' Anrede
                    cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing))
                    bsAdressen.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing)
                    ' Titel
                    cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing))
                    bsAdressen.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing)
                    ' Ort
                    ' ** PLZ als FK die erste im cb **
                    cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    ' The same DefAdresseOrtIdent value selects the postcode and the place and is
                    ' stored in the row, so both boxes show the same record.
                    cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    bsAdressen.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    _05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    ' PF Ort
                    ' ** PLZ als FK die erste im cb **
                    cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)

                    ' Briefanrede

                    cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing))
                    bsAdressen.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing)
                    ' Briefgruß
                    cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing))
                    bsAdressen.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing)

                Case ConstAction.conDEL
                    ' Löschflag setzen
                    bsAdressen.Current("DelFlag") = True
                    ' EndEdit commits the DelFlag at once, so the later CancelEdit in
                    ' subStartAction does not roll it back.
                    bsAdressen.EndEdit()

                Case ConstAction.conCOPY

            End Select
        Catch ex As Exception
            ' Five slots, 0 to 4: form name, method, error number, description and a fixed hint,
            ' passed together to fctShowMessageError.
            Dim strAll(4) As String
            Dim strTitel As String

            strTitel = "Aktionen ausführen"
            strAll(0) = Me.Name
            strAll(1) = "subDoAction"
            strAll(2) = Err.Number
            strAll(3) = Err.Description
            strAll(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strAll, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

End Class
