' Loads and first displays a single-article form: Load runs the start sequence, styles the
' controls by action and read-only state, attaches table change handlers and removes tabs the user
' has no rights for. subStartAction reads start values and sets database access. Unless no article
' is present, it binds the data, runs the action and takes snapshots of identifying fields. Shown
' runs afterwards with window redraw locked, restores splitter positions from settings, prefills
' the article number for NEW and opens the tab named in TP; every exit path unlocks redraw again.
' Option Compare Text makes string tests such as strAktion = "DEL" and the TP cases ignore case.
Option Compare Text
Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception anywhere in the load sequence ends in the single error message at the catch,
    ''' so later steps are skipped once one fails.
    ''' </summary>
    Private Sub ArtikelSng_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' Runs before the styling and handler wiring below, so binding and action setup happen
            ' on the untouched form.
            subStartAction()

            'Grundsätzliches Steuern aller Controls abhängig vom OnlyRead-Eigenschaft des Formulars
            subControlStyle(Me, False, strAktion = "DEL" Or OnlyRead)

            'Aktivieren aller dynamischen Mengeneinheiten-Felder
            '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
            subMeFelderAktiv()

            'definieren des neuen Datatable in der dataSource des Artikels
            '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Dim tblMeStaffel As System.Data.DataTable = Me.dsMeStaffel.Tables("MeStaffel")
            ' Attached only after subStartAction has bound and prepared the data, so column
            ' changes made during that setup do not reach subMeStaffel_MeChanged or
            ' subArtikel_Changed.
            AddHandler tblMeStaffel.ColumnChanged, AddressOf subMeStaffel_MeChanged
            Dim tblArtikel As System.Data.DataTable = Me.dsArtikelSng.Tables("Artikel")
            AddHandler tblArtikel.ColumnChanged, AddressOf subArtikel_Changed

            ' Unlike the two local tables above, this table is held in a form-level field.
            tblKundenpreise_AddHandler = Me.dsKundenPreiseMultiArtikel.Tables("Kundenpreise")
            AddHandler tblKundenpreise_AddHandler.RowChanged, AddressOf sbpKundenpreise_RowChanged
            AddHandler tblKundenpreise_AddHandler.RowDeleted, AddressOf sbpKundenpreise_RowDeleted

            'Lager-Positionen füllen
            '-------------------------------------------------------------
            AktualisierenLagerPositionen()
            ' AktualisierenLagerAusnahmen has already run at the end of subStartAction, so on load
            ' it runs twice, the second time after the Lager positions are refreshed.
            AktualisierenLagerAusnahmen()

            'Option: Schaltet die Großschrift im Info-Bereich ein/aus
            '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
            panGrossschrift.Visible = subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)

            'Verbergen, da noch in Arbeit
            chbAutoBestellung.Visible = False

            'Ausschalten der Tabs, wenn kein Zugriff vorhanden ist
            '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If Not ZRAlle("ART_NOT", "NOZR", False) Then tcZusatzinfos.TabPages.Remove(tpNotizen)
            ' A removed page is gone for the rest of the form's life; later code that opens
            ' tpLager checks Contains first for the same reason.
            If Not ZRAlle("ART_STDP", "NOZR", False) Then tcZusatzinfos.TabPages.Remove(tpArtikelPreiseStd)
            If Not ZRAlle("ART_ARTR", "NOZR", False) Then tcZusatzinfos.TabPages.Remove(tpArtikelrabatte)
            If Not ZRAlle("ART_KUP", "NOZR", False) Then tcZusatzinfos.TabPages.Remove(tpKundenpreise)
            If Not ZRAlle("ART_SOP", "NOZR", False) Then tcZusatzinfos.TabPages.Remove(tpSonderpreise)

            ' And evaluates both rights; the Lager page is removed only when both are missing,
            ' otherwise just the panel of the missing right collapses, e.g. Lager right only
            ' collapses Panel1.
            If Not ZRAlle("ART_VAR", "NOZR", False) And Not ZRAlle("ART_LAG", "NOZR", False) Then
                'Closen des TabPage für Lager wenn das Recht ALG nicht vorhanden ist
                'auch in ARTVAR kann das lager gesteuert werden
                tcStammdaten.TabPages.Remove(tpLager)
            Else
                If Not ZRAlle("ART_VAR", "NOZR", False) Then scArtikelVarianten.Panel1Collapsed = True
                If Not ZRAlle("ART_LAG", "NOZR", False) Then scArtikelVarianten.Panel2Collapsed = True
            End If

            'Aus Performancegründen später setzen?
            Start = 1

            'Aktivieren/Deaktivieren der ToolTips (eigentlich unnötig, da das hier nur während der Laufzeit (Entwicklungszeit) geschieht
            ttFENBETO.Active = subReadBoolean("SysQuickInfoFENBETO", "A"c, Nothing)

            ' btnFrei and cbFrei are disabled again in Shown, so they stay off whatever the steps
            ' in between do.
            cbFrei.Enabled = False
            btnFrei.Enabled = False
            btnStatus.Visible = False
            btnArtikelnummer.Enabled = False
            btnMatchcode.Enabled = False


            subEKLager_MeGruppe(True)

            subMeSetzenAusListBox()

        Catch ex As Exception

            ' Err.Number and Err.Description carry the caught exception, passed with the form name
            ' and a method label in a fixed order inside the string array.
            fctShowMessageError(New String() {Me.Name, "subLoad", Err.Number, Err.Description, "Fehler beim Laden der Form"}, "Load", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Public Sub sub3()

    End Sub

    ''' <summary>
    ''' Shown fires after Load once the form is on screen, when control sizes are real, so the
    ''' size-based splitter calculations are made here.
    ''' </summary>
    Private Sub frmArtikelSng_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try
            'Verhindert das Updaten des Formulars während des Ladens bei Performance-Maßnahmen
            cLockUpdate.LockWindow(Handle, True)
            '---------------------

            tcStammdaten.SelectedTab = tcStammdaten.TabPages(2)
            ' Splitter auf Settings
            scStrgRabatt__Skonto.SplitterDistance = If(fctReadInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", "A"c, Nothing) = 0, scStrgRabatt__Skonto.SplitterDistance, fctReadInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", "A"c, Nothing))
            ' A stored value of 0 counts as not saved and keeps the designer distance; e.g. a
            ' stored 240 sets 240, a stored 0 leaves it unchanged. The setting is read twice when
            ' non-zero.
            scStrgSkonto__Provision.SplitterDistance = If(fctReadInt32("frmArtikelSng_scStrgSkonto__Provision_SD", "A"c, Nothing) = 0, scStrgSkonto__Provision.SplitterDistance, fctReadInt32("frmArtikelSng_scStrgSkonto__Provision_SD", "A"c, Nothing))
            ' Selecting the third page before the two splitter assignments and returning to the
            ' first page afterwards means the assignments happen while that page is the selected
            ' one.
            tcStammdaten.SelectedTab = tcStammdaten.TabPages(0)

            subArtikelRabatte_Aktiv()
            subSonderPreise_Aktiv()
            subArtikelPreiseStd_Aktiv()
            subKundenPreise_Aktiv()

            ' One setting drives all three controls together: true shows Panel2 and both unit
            ' checkboxes, false hides all three.
            If subReadBoolean("StrgMeVariabel", "A"c, Nothing) Then
                scMeStd_VK__Rest.Panel2Collapsed = False
                chbEKMe.Visible = True
                chbLagerMe.Visible = True
            Else
                scMeStd_VK__Rest.Panel2Collapsed = True
                chbEKMe.Visible = False
                chbLagerMe.Visible = False
            End If


            subBreiteMeStandard()

            ' Placed after the form is shown, when the text box can take focus.
            _01txbArtikelnummer.Focus()

            'Festlegen der Trenner und mögliche Maximalwerte
            scMeStaffelLinks.Panel2MinSize = btnMeHinzu.Size.Width + 10
            ' Worked example: with btnMeHinzu 80 wide the left minimum is 90; with scMeStaffel at
            ' distance 400 and width 900 and a right minimum of 150, the left distance becomes 310
            ' and the right 350. MeAktion repeats the same two formulas.
            scMeStaffelRechts.Panel2MinSize = cbFlaecheMeIdent.Size.Width + _03nbFlaeche.Size.Width + lblFlaeche.Size.Width - 10

            scMeStaffelLinks.SplitterDistance = scMeStaffel.SplitterDistance - scMeStaffelLinks.Panel2MinSize
            scMeStaffelRechts.SplitterDistance = scMeStaffel.Size.Width - scMeStaffel.SplitterDistance - scMeStaffelRechts.Panel2MinSize
            '----------------------------------------

            ToolStrip2.Visible = False
            StatusStrip1.Visible = False

            '****************************************************************
            'Vorbesetzung der Daten
            '****************************************************************
            Dim strNeueArtikelNummer As String()
            ' Only NEW prefills; every other action keeps the number bound from the article.
            If strAktion = "NEW" Then
                'Die Vorbesetzung ist nur relevant, wenn neu angelegt werden soll bzw. kopiert wurde
                '-----------------------------------------------------------------------------------

                'wenn autoincrement angeschaltet ist
                If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) Then
                    _01txbArtikelnummer.Text = ""

                    'Neue Nummerkreis-Nummer holen (1)
                    '---------------------------------
                    strNeueArtikelNummer = fctNeueAutoNummerArray("Artikel")
                    ' Element 0 non-empty signals an error and elements 2 to 5 go to the error
                    ' routine; otherwise element 1 is the new number.
                    If strNeueArtikelNummer(0) <> "" Then
                        '(1000 in) 4: (Fehler,Tabelle,Feld,Nummerkreis,Anzahl,Laufende Nummer)
                        subFehlerFalschesFormat(strNeueArtikelNummer(0), strNeueArtikelNummer(2), strNeueArtikelNummer(3), strNeueArtikelNummer(4), strNeueArtikelNummer(5))
                    Else
                        'neue Rechnungsnummer übergeben
                        _01txbArtikelnummer.Text = strNeueArtikelNummer(1)
                        ' Written both to the text box and to the current row so the bound row
                        ' holds the number directly.
                        bsArtikel.Current("Artikelnummer") = _01txbArtikelnummer.Text
                    End If

                Else
                    ' Without autogeneration both text box and row are emptied, leaving the number
                    ' for the user to enter.
                    _01txbArtikelnummer.Text = ""
                    bsArtikel.Current("Artikelnummer") = ""
                End If

            End If

            'restlichen, benötigten und erweiterten Daten laden
            '****************************************************************
            subLesenSettingsSplitContainer()

            btnFrei.Enabled = False
            cbFrei.Enabled = False

            'Comboboxen in der Reiterleiste
            '----------------------------------------
            cbMeStaffelBezeichnung.Enabled = False

            'Lesen der Splitcontainerposition im jeweiligen FENBETO-verschachteltem TabControl
            '-----------------------------------------------------------------------------
            If tcStammdaten.TabPages.ContainsKey("FENBETODaten") AndAlso cbFENBETO.SelectedValue > 0 Then

                ' The setting key depends on the selected FENBETO value. For value 3 it is
                ' "frmArtikelSng_FENBETO_3_scMerkmalen_Daten_SD", so each FENBETO keeps its own splitter
                ' position.
                Dim strSettingsName0 As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scMerkmalen_Daten_SD"
                Dim strSettingsName1 As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_SD"

                ' Same rule as above: a stored 0 keeps the current distance. The key carries the
                ' FENBETO value, so each one keeps its own position.
                scMerkmalen_Daten.SplitterDistance = If(fctReadInt32(strSettingsName0, "A"c, Nothing) = 0, scMerkmalen_Daten.SplitterDistance, fctReadInt32(strSettingsName0, "A"c, Nothing))

                ' Fixing Panel1 keeps its width constant when the container is resized, and only
                ' Panel2 grows or shrinks.
                scMerkmalen_Daten.FixedPanel = FixedPanel.Panel1
            End If

            'Anspringen einer TabPage
            'LS_TP-String setzen in .subFillForm
            '------------------------------------------------------
            If Not String.IsNullOrEmpty(TP) Then
                ' "FENBETO-Daten" is ignored when no FENBETO value is selected. Unknown TP values select
                ' no tab.
                Select Case TP
                    Case "Notizen"
                        tcAlleZusatzdaten.SelectedIndex = 1
                        tcZusatzinfos.SelectedIndex = 0
                        ' Only the first Zusatzinfos page is restyled, with TP_OnlyRead deciding
                        ' its read-only state.
                        subControlStyle(tcZusatzinfos.TabPages(0), False, TP_OnlyRead)

                    Case "FENBETO-Daten"
                        If cbFENBETO.SelectedValue > 0 Then
                            'wenn schon disabled bzw. nicht OnlyRead?
                            '----------------------------------------
                            If Not TP_OnlyRead Then
                                subControlStyle(Me.tcStammdaten.TabPages(4), False, TP_OnlyRead)
                            End If
                            tcAlleZusatzdaten.SelectedIndex = 0
                            tcStammdaten.SelectedIndex = 4
                        End If

                    Case "Lager"
                        ' tpLager may have been removed in Load for missing rights, so it is only
                        ' selected when still present.
                        If tcStammdaten.TabPages.Contains(tpLager) Then
                            tcAlleZusatzdaten.SelectedIndex = 0
                            tcStammdaten.SelectedTab = tpLager
                            subControlStyle(tpLager, False, TP_OnlyRead)
                        End If
                End Select
            End If

            'Index von cbVKMe für spätere Vergleiche, z.B. beim Deaktivieren dieser
            '----------------------------------------------------------------------
            cbVKMe_Index = cbVKMe.SelectedIndex

            ' Only a value of 1 shows the ME header; any other value blanks it.
            If bsArtikel.Current("ArtikelrabattBasis") = 1 Then
                dgvArtikelRabatte.Columns("AR_ME").HeaderText = "ME"
            Else
                dgvArtikelRabatte.Columns("AR_ME").HeaderText = ""
            End If

            cLockUpdate.LockWindow(Handle, False)

            ' Set only after redraw is unlocked on the normal path; when an exception occurs
            ' intStart keeps its earlier value.
            intStart = 1

        Catch ex As InvalidOperationException
            ' Each catch unlocks redraw first so the message box and the form can paint again.
            cLockUpdate.LockWindow(Handle, False)
            ' This catches an InvalidOperationException from anywhere in Shown, including the
            ' splitter assignments above. The reset below runs only when an FENBETO value is selected.
            MessageBox.Show("Der Trenner wurde zu weit nach links geschoben" & vbCrLf _
                            & "Eine Darstellung ist nicht mehr möglich" & vbCrLf & vbCrLf _
                            & "Der Trenner wird auf einen Standardwert zurückgeschoben", "Darstellungsproblem bei den FENBETO-Daten", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If cbFENBETO.SelectedValue > 0 Then
                Dim strSettingsName1 As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"
                ' Stores 25 as the Panel2MinSize of scHMM_MeMM under a key per FENBETO value. For
                ' value 3 the key is "frmArtikelSng_FENBETO_3_scHMM_MeMM_Panel2MinSize".
                subWriteInt32(strSettingsName1, 25, "A"c, Nothing)
                ' The live control gets the same 25 as the stored setting, and Panel2 is expanded
                ' so the reset is visible at once.
                scHMM_MeMM.Panel2MinSize = 25
                scHMM_MeMM.Panel2Collapsed = False
            End If
        Catch ex As ArgumentOutOfRangeException
            cLockUpdate.LockWindow(Handle, False)
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            cLockUpdate.LockWindow(Handle, False)
            fctShowMessageError(New String() {Me.Name, "Shown", Err.Number, Err.Description, "Fehler beim Anzeigen der Form"}, "Anzeige", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' The failure path stores a size of 0 by 0 under frmArtikelSng_Size and sets
            ' bolSizeReset.
            subWriteSize("frmArtikelSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Start values and database access are always set; with intAnzahlArtikelSng at 0 everything
    ''' after the early exit is skipped, but Load still continues with its own steps.
    ''' </summary>
    Public Sub subStartAction()
        'Vorbesetzung der Daten
        '****************************************************************
        subLesenStartwerte()

        'DB-Zugriff setzen
        '****************************************************************
        subDBZugriff()

        'Wenn gerade kein Artikel zum Bearbeiten da ist, gleich wieder raus hier
        '----------------------------------------------------------------------
        If intAnzahlArtikelSng = 0 Then Exit Sub

        'Datenbindungen setzen
        '****************************************************************
        subDatenBindung("")

        ' subDoAction runs after binding, so it works on the bound current row.
        subDoAction()

        subGrossschrift()

        'only to prove the change of number or matchcode, to rename the "podukt"-picture
        '-------------------------------------------------------------------------------
        strArtikelnummerOld = Me._01txbArtikelnummer.Text
        ' Taken after binding and subDoAction, so the snapshots hold the loaded article's values
        ' before any user edit.
        strMatchcodeOld = Me._01txbMatchcode.Text
        strArtikelbezeichnung1Old = txbArtikelbezeichnung1.Text

        ' Forces the two buttons to opposite states, with rbOriginal deciding.
        If rbOriginal.Checked = True Then
            rbIntern.Checked = False
        Else
            rbIntern.Checked = True
        End If

        subMeStaffelAktiv()

        subSettingsAlleDGV()

        If cbFENBETO.SelectedValue > 0 Then
            subFENBETOMeta_Data("Alle")
        End If

        Select Case strAktion
            ' For NEW the pending edit stays open; only existing-article actions cancel it.
            Case "EDIT", "DEL", "COPY"
                'Zwingen des Forms den Modus zu verlassen, um z.B. beim DEL angezeigte TextBox-Inhalte nicht zu überschreiben
                '-------------------------------------------------------------------------------------------------------------
                bsArtikel.CancelEdit()
        End Select

        'Einstellungen für den anzeigenden Standort
        '------------------------------------------
        subLesenSettings()


        'Lager-Ausnahmen prüfen
        '-------------------------------------------------------------
        AktualisierenLagerAusnahmen()

        ' Runs last, after settings and Lager exceptions are loaded.
        subRabatt_Skonto_Provision()

        'End of all basic settings
        '***********************************************************************************************************************************

    End Sub


    ''' <summary>
    ''' The checked radio button decides both the MeStaffelAktiv value written to the current row
    ''' and which of the two unit panels shows; e.g. Staffel checked writes True and shows
    ''' panArtikelMeStaffel. Standard is forced checked in the other branch, so one mode is always
    ''' set.
    ''' </summary>
    Public Sub subMeStaffelAktiv()
        ' Variable Mengeneinheiten - Aktivierung
        If rbMeStaffelAktiv_Staffel.Checked Then
            bsArtikel.Current("MeStaffelAktiv") = True
            rbMeStaffelAktiv_Standard.Checked = False
            panArtikelMe.Visible = False
            panArtikelMeStaffel.Visible = True
        Else
            rbMeStaffelAktiv_Standard.Checked = True
            bsArtikel.Current("MeStaffelAktiv") = False
            panArtikelMe.Visible = True
            panArtikelMeStaffel.Visible = False
        End If

        ' Keeps both description groups the same height after the panel switch.
        gbInterneBeschreibung.Height = gbArtikelBeschreibung.Height
    End Sub

    ''' <summary>
    ''' After switching panels, both inner splitters are recomputed from scMeStaffel with the same
    ''' formulas as in Shown, then the unit warning is shown.
    ''' </summary>
    Private Sub MeAktion(sender As Object, e As EventArgs) Handles rbMeStaffelAktiv_Standard.Click, rbMeStaffelAktiv_Staffel.Click
        subMeStaffelAktiv()
        scMeStaffelLinks.SplitterDistance = scMeStaffel.SplitterDistance - scMeStaffelLinks.Panel2MinSize
        scMeStaffelRechts.SplitterDistance = scMeStaffel.Size.Width - scMeStaffel.SplitterDistance - scMeStaffelRechts.Panel2MinSize

        subMeGruppe_Meldung()
    End Sub

    Private Sub subMeGruppe_Meldung()
        ' No warning while creating a new article, where no existing values depend on the unit
        ' mode yet.
        If strAktion <> "NEW" Then
            MessageBox.Show("Wichtiger Hinweis:" & vbCrLf _
                            & "Ein Wechsel zwischen den Standard- und den" & vbCrLf _
                            & "Staffel-Einheiten bedeutet meist auch ein" & vbCrLf _
                            & "Mengeneinheiten-Wechsel" & vbCrLf & " " & vbCrLf _
                            & "Bitte unbedingt die Kombination aus Werten und Einheit " & vbCrLf _
                            & "prüfen und gegebenenfalls anpassen!" & vbCrLf & vbCrLf _
                            & "Folgende Gruppen sind wichtig:" & vbCrLf & " " & vbCrLf _
                            & "Einkaufs-Mengeneinheit" & vbCrLf _
                            & "  - Varianten" & vbCrLf _
                            & "Verkaufs-Mengeneinheit" & vbCrLf _
                            & "  - Artikelpreise Standard" & vbCrLf _
                            & "  - Artikelrabatte" & vbCrLf _
                            & "  - Kundenpreise" & vbCrLf _
                            & "  - Sonderpreise" & vbCrLf _
                            & "Lager-Mengeneinheit" & vbCrLf _
                            & "  - Lager", "Anpassung Einheiten", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

End Class
