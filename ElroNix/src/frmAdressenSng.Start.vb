Option Compare Text

Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

#Region "Properties"



    ''' <summary>
    ''' Adressennummer
    ''' </summary>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property AdressenNummer As String


    ''' <summary>
    ''' Aktion die mit dem Formular ausgeführt werden soll.
    ''' </summary>
    ''' <returns>DEL, EDIT, NEW, AA</returns>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property Aktion As String

    ''' <summary>
    ''' Bei Öffnen des Formulars soll es nur angezeigt und nicht zum Bearbeiten freigegeben werden. Dient lediglich als Anzeigeformular.
    ''' </summary>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property OnlyRead As Boolean

    ''' <summary>
    ''' TabPage-Name der angesprungen werden soll.
    ''' </summary>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property TP As String

    ''' <summary>
    ''' Bestimmt die Gruppe in der die Aktion mit den neuen Daten ausgeführt werden soll wenn bei der Aktion NEW aus der Datenbank ein Datensatz kopiert wird.
    ''' </summary>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property APPGruppe As String

    ''' <summary>
    ''' Bestimmt die Gruppe in der die Aktion mit den neuen Daten ausgeführt werden soll wenn bei der Aktion AA aus der Datenbank ein Datensatz kopiert wird.
    ''' </summary>
    ''' <remarks>Eigenschaft wird mit einem Wert gefüllt nachdem das Formular von Aussen aufgerufen wird.</remarks>
    Public Property AAGruppe As String


#End Region 'Properties


#Region "System & Helper"

    ''' <summary>
    ''' The requested tab is chosen before the tabs the user may not access are removed further
    ''' down; data binding runs inside subStartAction, before the grids are auto-sized.
    ''' </summary>
    Public Overloads Sub AdressenSng_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Datenbankpool erstellen
        modDB.MakeDatenPool(False)

        ' Standardparameter lesen
        subLesenStartwerte()

        ' Settings auslesen
        subLesenSettings()

        ' Datagrid Settings
        subSettingsAlleDGV()

        ' Standardeinstellungen
        subStartAction(0)

        ' Design
        modStyleAndEvents.subControlStyle(Me, False, If((strAktion = "DEL" Or OnlyRead = True), True, False))

        ' Formular Icon
        Me.Icon = My.Resources.Resources.Users

        ' Tabsteuerung bei Aufruf setzen
        If String.IsNullOrEmpty(TP) = False Then

            ' Andere Bezeichnung korrigieren
            If TP = "AlternativAdressen" Then TP = "Alternative Adressen"

            ' Ziel Tabseite / TabPage in der Kategorie Zusatzdaten
            tcAlleZusatzdaten.SelectedIndex = 1

            ' Ziel Tabseite / TabPage in der Kategorie Zusatzdaten
            For Each tp3 As TabPage In tcZusatzinfos.TabPages
                ' Matches on the tab caption, not the control name, so TP must hold the visible
                ' text; Option Compare Text makes the comparison ignore case.
                If tp3.Text = TP Then

                    ' Tabseite wählen
                    tcZusatzinfos.SelectedTab = tp3

                    ' Design der Tabseite ändern
                    modStyleAndEvents.subControlStyle(tp3, False, False)
                    ' Only the first tab with a matching caption is selected and styled.
                    Exit For
                End If
            Next
        End If

        ' Datagridview Spaltenbreite automatisch an den Inhalt anpassen
        dgvAnsprechpartner.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvAnsprechpartner.AutoResizeColumns()
        dgvNotizen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvNotizen.AutoResizeColumns()
        dgvAlternativAdressen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        dgvAlternativAdressen.AutoResizeColumns()

        ' Grossschrift einstellen
        panGrossschrift.Visible = subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)

        ' Die Option Adressenart gibt es hier nicht
        rbFavorit_Allgemein.Checked = False
        ' The options are unchecked as well as disabled, so no stale choice stays selected.
        rbFavorit_Allgemein.Enabled = False
        rbFavorit_Privat.Checked = False
        rbFavorit_Privat.Enabled = False

        ' Vorbelegung Adressverwaltung konstant ausblenden
        cbFENBETO.Enabled = False
        btnFENBETO.Enabled = False
        cbFrei.Enabled = False
        btnFrei.Enabled = False

        ' Adressennummer grundsätzlich ausblenden
        btnAdressennummer.Enabled = False

        ' Matchcode grundsätzlich ausblenden
        btnMatchcode.Enabled = False

        ' Entfernte Adressen grundsätzlich ausblenden
        btnStatus.Visible = False

#Region "Tabs ausblenden"

        ' Tab-Notizen
        If ZRAlle("ADR_NOT", "NOZR", False) = False Then tcZusatzinfos.TabPages.Remove(tpNotizen)

        ' Tab-Kundenpreise
        If ZRAlle("ADR_KUP", "NOZR", False) = False Then tcZusatzinfos.TabPages.Remove(tpKundenpreise)

        ' Tab-Ansprechpartner
        If ZRAlle("ADR_AP", "NOZR", False) = False Then tcZusatzinfos.TabPages.Remove(tpAnsprechpartner)

        ' Tab-Alternativ-Adressen
        If ZRAlle("ADR_AA", "NOZR", False) = False Then tcZusatzinfos.TabPages.Remove(tpAlternativAdressen)

#End Region 'Tabs ausblenden

    End Sub

    ''' <summary>
    ''' An intFeld of 0 binds the data with an empty filter first. If no address exists, every later
    ''' step is skipped, including the salutation prefill, where a title or BB value of 0 or 255
    ''' counts as empty.
    ''' </summary>
    Public Sub subStartAction(ByVal intFeld As Integer)

        ' DB Connect
        subDBZugriff()

        ' Abbrechen wenn keine Adresse angelegt ist
        If intAnzahlAdressenSng = 0 Then Exit Sub

        ' Nachschlagen
        If intFeld = 0 Then subDatenBindung("")

        ' Klick auf Aktionsbutton
        subDoAction()

        ' Grossschrift
        subGrossschrift()

        ' Zeile Names vorbelegen
        subBriefanredenChange(True, "Adresse", txbName.Text.ToString,
                              txbName2.Text.ToString,
                              If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255,
                                 "", cbTitel.Text.ToString),
                              If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255,
                                 "", cbBB.Text.ToString),
                              "")

        ' Zeile Grüße vorbelegen
        subBriefgruesseChange(True,
                              "Adresse",
                              txbName.Text.ToString,
                              txbName2.Text.ToString,
                              If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255,
                                 "", cbTitel.Text.ToString),
                              If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255,
                                 "", cbBB.Text.ToString),
                              cbOrt.Text.ToString)

        ' Daten füllen um festzustellen das Datensatz ausgetauscht wurde
        strAdressennummerOld = _01txbAdressennummer.Text
        ' The values are captured after binding but before the NEW-specific changes, so a later
        ' comparison can tell that the record was exchanged.
        strMatchcodeOld = _01txbMatchcode.Text
        strNameOld = txbName.Text

        ' Spezielles Feld im Include-Formular setzen beim Anlegen neuer Adressen
        If strAktion = "NEW" Then rbPrivat.Checked = True

        ' Steuerung der Sichtbarkeit der Adresstypen
        subTypSteuerung(False)

        ' Firma oder Person klickt
        If rbPrivat.Checked Then
            ' For NEW this is always Privat, because rbPrivat was checked just above.
            strLastClickedField = "Privat"
        Else
            strLastClickedField = "Firma"
        End If

        ' Listenbreite an die Größe des Feldes anpassen
        cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
        ' The list opens exactly as wide as the combo box itself.
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width

        ' Äufiger benötigte Anpassungen die Kundenspezifisch gemacht werden können
        Select Case strAktion

            Case "EDIT", "DEL"
                ' For EDIT and DEL, any uncommitted edit on the current row is discarded after the
                ' setup steps; NEW keeps its prefilled values such as the Privat option.
                bsAdressen.CancelEdit()

        End Select

        ' Erstes Element in den Gruppierungen auswählen
        lbxGrouped.SetSelected(0, True)

        ' Sonderpreis und Mahndaten
        subSonderpreis_Kundenpreis_Mahnung()

    End Sub

#End Region 'System & Helper


#Region "Subs und Functions"

    Public Sub subSettingsAlleDGV()

        With dgvKundenPreise

            With .Columns("KP_QualID1")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
                ' This text is shown in cells whose value is null, meaning no quality was given.
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With

            With .Columns("KP_QualID2")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
                .Visible = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
                .DefaultCellStyle.NullValue = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)
            End With

            With .Columns("KP_MengeBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Rows without a quantity limit show this text instead of an empty cell.
                .DefaultCellStyle.NullValue = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            End With

            With .Columns("KP_Me")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            With .Columns("KP_KundenPreis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The decimal places come from a setting: a value of 2 gives the format "N2", and
                ' 1234.5 then shows as 1,234.50 in the current culture.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            End With

            With .Columns("KP_GueltigVon")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' This visibility is replaced later by subKundenPreise_Aktiv when the form is
                ' shown, depending on the display mode.
                .Visible = subReadBoolean("StrgGueltigVonAktivKP", "S"c, Nothing)
            End With

            With .Columns("KP_GueltigBis")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Visible = subReadBoolean("StrgGueltigBisAktivKP", "S"c, Nothing)
            End With

            With .Columns("KP_Sperre")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            With .Columns("KP_Aktiv")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

        End With


    End Sub


    ''' <summary>
    ''' Kundenpreise mit Preis- und Mengenseilung
    ''' </summary>
    Public Sub subKundenPreise_Aktiv()

        ' DGV Preislistenzuordnung Aktiv
        If subReadBoolean("frmAdressenSng_dgvKundenPreise_Aktiv", "A"c, Nothing) = True Then
            ' In the Aktiv display mode, the validity and lock columns are hidden whatever the
            ' settings say, and KP_Aktiv is shown instead.
            dgvKundenPreise.Columns("KP_GueltigVon").Visible = False
            dgvKundenPreise.Columns("KP_GueltigBis").Visible = False
            dgvKundenPreise.Columns("KP_Sperre").Visible = False
            dgvKundenPreise.Columns("KP_Aktiv").Visible = True

            ' KP_QualID2 takes up the width freed by the hidden columns.
            dgvKundenPreise.Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Else
            ' The other mode restores the same visibility that subSettingsAlleDGV sets from the
            ' settings.
            dgvKundenPreise.Columns("KP_GueltigVon").Visible = subReadBoolean("StrgGueltigVonAktivKP", "S"c, Nothing)
            dgvKundenPreise.Columns("KP_GueltigBis").Visible = subReadBoolean("StrgGueltigBisAktivKP", "S"c, Nothing)
            dgvKundenPreise.Columns("KP_Sperre").Visible = True
            dgvKundenPreise.Columns("KP_Aktiv").Visible = False

            ' Fill is reset so that the column returns to its own width once the other columns are
            ' visible again.
            dgvKundenPreise.Columns("KP_QualID2").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        End If

    End Sub

#End Region 'Subs und Functions


#Region "Klicks und Changes"

#Region "Kontextmenü cmsKundenpreise"

    Private Sub cmstKundenpreise_miAnzeigeArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstKundenPreise_miAnzeigeart.Click

        ' Inverts the stored display mode and saves it, then applies it to the grid at once; the
        ' choice is kept for the next opening.
        subWriteBoolean("frmAdressenSng_dgvKundenPreise_Aktiv", Not subReadBoolean("frmAdressenSng_dgvKundenPreise_Aktiv", "A"c, Nothing), "A"c, Nothing)
        subKundenPreise_Aktiv()

    End Sub

#End Region 'Kontextmenü cmsKundenpreise

    ''' <summary>
    ''' Startdefinitionen
    ''' </summary>
    Private Sub frmAdressenSng_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Everything in Shown runs inside this Try, so any failure is reported as an
        ' address-number error, and bolStart then stays False.
        Try
            ' Kundenpreise mit Preis- und Mengenseilung
            subKundenPreise_Aktiv()

            ' Neue Adressennummer ermitteln
            If strAktion = "NEW" Then
                If subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing) Then
                    _01txbAdressennummer.Text = ""
                    Dim Nummern() As String = fctNeueAutoNummerArray("Adresse")

                    ' A non-empty first element marks a numbering error, and elements 2 to 5 carry
                    ' its details; only otherwise does element 1 hold the new number.
                    If Nummern(0) <> "" Then
                        subFehlerFalschesFormat(Nummern(0), Nummern(2), Nummern(3), Nummern(4), Nummern(5))
                    Else
                        _01txbAdressennummer.Text = Nummern(1)
                        ' The number is also written into the current row of bsAdressen, so it is
                        ' saved with the record and not only shown in the text box.
                        bsAdressen.Current("AdressenNummer") = _01txbAdressennummer.Text
                    End If
                Else
                    ' Without automatic numbering both the field and the row start empty, and the
                    ' number has to be entered by hand.
                    _01txbAdressennummer.Text = ""
                    bsAdressen.Current("AdressenNummer") = ""
                End If
            End If


            ' Sperre für Nur Bundesland und Bundesbild enabled / disabled
            If bsAdressen.Current("AdressTyp") = False Then
                ' When AdressTyp is False, the federal state and title fields cannot be changed.
                cbBB.Enabled = False
                btnBB.Enabled = False
                cbTitel.Enabled = False
                btnTitel.Enabled = False
            End If
            ' A stored value of 0 means no saved position, so the splitter keeps its designer
            ' distance.
            scSonderpreis__Kundenpreis.SplitterDistance = If(fctReadInt32("frmAdressenSng_scSonderpreis__Kundenpreis_SD", "A"c, Nothing) = 0, scSonderpreis__Kundenpreis.SplitterDistance, fctReadInt32("frmAdressenSng_scSonderpreis__Kundenpreis_SD", "A"c, Nothing))
            ' Set last, so bolStart is True only when every step above finished without an
            ' exception.
            bolStart = True

        Catch ex As Exception
            ' The error array is ordered as form name, event, error number, description and
            ' message text.
            Dim cErrorMessage() As String = {Name, "Shown", CStr(Err.Number), Err.Description, "Fehler beim Ermitteln der Adressennummer !!"}
            fctShowMessageError(cErrorMessage, "Adressennummer ermitteln", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region 'Klicks und Changes

End Class
