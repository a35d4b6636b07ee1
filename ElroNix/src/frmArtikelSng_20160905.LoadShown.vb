' Prepares an edit form for one data record of an article table, in two stages driven by WinForms
' events. Load runs subStartAction to read settings, fetch and bind data, then hooks change
' handlers onto three dataset tables and removes tab pages or collapses panels according to ZRAlle
' checks. Shown, which runs after Load, restores stored splitter positions, formats grids and
' applies per-action defaults such as an automatic number for "NEW". It then opens the page named
' in TP. Both stages share strAktion, OnlyRead, TP, TP_OnlyRead and bsArtikel, and Option Compare
' Text makes string tests such as strAktion = "DEL" ignore case.
Option Compare Text

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Data is fetched and bound by subStartAction before any styling, so subControlStyle and the
    ''' later steps work on controls that already hold the record.
    ''' </summary>
    Private Sub ArtikelSng_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Unter Verwendung eines Try-Befehls wird der Fehler abgefangen und kontrolliert verarbeitet
        'Dient der Verständlichkeit für den Anwender im Klartext und der Programmierung

        Try

            subStartAction()

            ' Fields are styled read-only when the action is "DEL" or OnlyRead is set; with Option
            ' Compare Text, "del" matches as well.
            subControlStyle(Me, False, IIf(strAktion = "DEL" Or OnlyRead, True, False))

            subMeFelderAktiv()

            Dim TblMeStaffel = dsMeStaffel.Tables("MeStaffel") 'DatenTable aus dem DataSet an Funktion übergeben
            ' The handlers are attached only after subStartAction has bound and adjusted the data,
            ' so the column changes made during loading do not reach subMeStaffel_MeChanged or
            ' subArtikel_Changed.
            AddHandler TblMeStaffel.ColumnChanged, AddressOf subMeStaffel_MeChanged

            Dim tbl As DataTable = dsArtikelSng.Tables("Artikel") 'DatenTable aus dem DataSet an Funktion übergeben
            AddHandler tbl.ColumnChanged, AddressOf subArtikel_Changed
            '   '--------------------------------------------------------------------------------------
            tblKundenpreise_AddHandler = dsKundenPreiseMultiArtikel.Tables("Kundenpreise")
            ' The row events feed subKundenPreise_Changed and subKundenPreise_Deleted, which
            ' accept each change at once, so this table never holds pending edits.
            AddHandler tblKundenpreise_AddHandler.RowChanged, AddressOf subKundenPreise_Changed
            AddHandler tblKundenpreise_AddHandler.RowDeleted, AddressOf subKundenPreise_Deleted
            '---------------------------------------------------------------------------------------
            'Lagerfunktionen

            AktualisierenLagerPositionen()

            AktualisierenLagerAusnahmen()

            'Grossschrift an / aus
            panGrossschrift.Visible = subReadBoolean("frmDataCenter_Grossschrift", "A"c, Nothing)

            '------------------------------------------------------------------------------------------------
            'Autobestellfunktion ausblenden

            chbAutoBestellung.Visible = False

            'Notizen
            If ZRAlle("ART_NOT", "NOZR", False) = False Then
                ' Each failed ZRAlle check removes its tab page, which shifts the indexes of later
                ' pages; Shown compensates for this only for tpLager.
                tcZusatzinfos.TabPages.Remove(tpNotizen)
            End If
            'Artikelpreise

            If ZRAlle("ART_STDP", "NOZR", False) = False Then
                tcZusatzinfos.TabPages.Remove(tpArtikelPreiseStd)
            End If
            'Rabatte
            If ZRAlle("ART_ARTR", "NOZR", False) = False Then
                tcZusatzinfos.TabPages.Remove(tpArtikelrabatte)
            End If

            'Kundenpreise
            If ZRAlle("ART_KUP", "NOZR", False) = False Then
                tcZusatzinfos.TabPages.Remove(tpKundenpreise)
            End If
            'Sonderpreise
            If ZRAlle("ART_SOP", "NOZR", False) = False Then
                tcZusatzinfos.TabPages.Remove(tpSonderpreise)
            End If
            ' The Lager page is removed only when both checks fail. If just one fails, the page
            ' stays and its half of scArtikelVarianten is collapsed: with ART_VAR failing and
            ' ART_LAG passing, Panel1 is hidden.
            If ZRAlle("ART_VAR", "NOZR", False) = False And ZRAlle("ART_LAG", "NOZR", False) = False Then
                tcStammdaten.TabPages.Remove(tpLager)
            Else
                If ZRAlle("ART_VAR", "NOZR", False) = False Then
                    scArtikelVarianten.Panel1Collapsed = True
                End If

                If ZRAlle("ART_LAG", "NOZR", False) = False Then
                    scArtikelVarianten.Panel2Collapsed = True
                End If
            End If
            ' Reached only when every step above ran without an exception; otherwise Start keeps
            ' its previous value.
            Start = 1
            ttFENBETO.Active = subReadBoolean("SysQuickInfoFENBETO", "A"c, Nothing)

            cbFrei.Enabled = False
            btnFrei.Enabled = False 'Setzen auf False  
            btnStatus.Visible = False
            btnArtikelnummer.Enabled = False
            btnMatchcode.Enabled = False
            subEKLager_MeGruppe(True)
            subMeSetzenAusListBox()

        Catch ex As Exception
            ' Any failure in Load is reported through fctShowMessageError with form name, routine,
            ' error number and description. The form still opens with whatever state was reached.
            Dim strMessage() As String = {Me.Name, "subLoad", CStr(Err.Number), Err.Description, "Fehler beim Laden der Form"}
            fctShowMessageError(strMessage, "Load", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Redrawing is locked for the whole routine, and the Finally block unlocks it on every path,
    ''' including all three Catch branches.
    ''' </summary>
    Private Sub frmArtikelSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Unter Verwendung eines Try - Befehls wird der Fehler abgefangen und kontrolliert verarbeitet
        'Dient der Verständlichkeit für den Anwender im Klartext und der Programmierung

        Try
            ' The matching unlock is the LockWindow call with False in the Finally block.
            cLockUpdate.LockWindow(Me.Handle, True)  'Fenster für Aktualisierungen sperren
            ' The offset is 1 when Load removed tpLager, because every later page then moves one
            ' index to the left. With Lager present, index 2 is the third page; without it, the
            ' same page sits at index 1.
            Dim intLagerVersatz As Integer = If(tcStammdaten.TabPages.Contains(tpLager), 0, 1)
            '--------------------------------------------------------------------------------------------
            Me.tcStammdaten.SelectedTab = tcStammdaten.TabPages(2 - intLagerVersatz)
            ' A stored value of 0 counts as "not saved" and keeps the designer distance; any other
            ' value replaces it. The setting is read twice.
            scStrgRabatt__Skonto.SplitterDistance = If(fctReadInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", "A"c, Nothing) = 0, scStrgRabatt__Skonto.SplitterDistance, fctReadInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", "A"c, Nothing))
            scStrgSkonto__Provision.SplitterDistance = If(fctReadInt32("frmArtikelSng_scStrgSkonto__Provision_SD", "A"c, Nothing) = 0, scStrgSkonto__Provision.SplitterDistance, fctReadInt32("frmArtikelSng_scStrgSkonto__Provision_SD", "A"c, Nothing))
            Me.tcStammdaten.SelectedTab = tcStammdaten.TabPages(0)

            '----------------------------------------------------------------------------------------------
            'FORMATIEREN DER DGVÄ IN DEN REGISTERKARTEN
            subArtikelRabatte_Aktiv()
            subSonderPreise_Aktiv()
            subArtikelPreiseStd_Aktiv()
            subKundenPreise_Aktiv()

            'Einkaufs-Mengeneinheit, Varieren

            If subReadBoolean("StrgMeVariabel", "A"c, Nothing) = True Then

                ' When StrgMeVariabel is set, the second panel and the purchase and stock unit
                ' checkboxes are shown; otherwise all three are hidden.
                scMeStd_VK__Rest.Panel2Collapsed = False
                chbEKMe.Visible = True
                chbLagerMe.Visible = True


            Else

                scMeStd_VK__Rest.Panel2Collapsed = True
                chbEKMe.Visible = False
                chbLagerMe.Visible = False

            End If

            subBreiteMeStandard()
            '-----------------------------------------------------------------------------------------
            'Setzen des Cursors beim Start
            _01txbArtikelnummer.Focus()

            ' The minimum sizes derive from control widths. With btnMeHinzu 80 wide, the minimum
            ' is 90, and an outer splitter at 400 puts the left splitter at 310. With outer width
            ' 900 and a right minimum of 150, the right splitter becomes 900 - 400 - 150 = 350.
            scMeStaffelLinks.Panel2MinSize = Me.btnMeHinzu.Size.Width + 10
            scMeStaffelRechts.Panel2MinSize = Me.cbFlaecheMeIdent.Size.Width + Me._03nbFlaeche.Size.Width + Me.lblFlaeche.Size.Width - 10
            scMeStaffelLinks.SplitterDistance = scMeStaffel.SplitterDistance - scMeStaffelLinks.Panel2MinSize
            scMeStaffelRechts.SplitterDistance = scMeStaffel.Size.Width - scMeStaffel.SplitterDistance - scMeStaffelRechts.Panel2MinSize

            ToolStrip2.Visible = False
            StatusStrip1.Visible = False
            ' Only new records get a number here. fctNeueAutoNummerArray signals success with an
            ' empty element 0 and the number in element 1. On failure, elements 0 and 2 to 5 go to
            ' subFehlerFalschesFormat.
            If strAktion = "NEW" Then
                '--------------------------------------------------------------------------------------
                If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) = True Then  'Prüfung ob Autonummer
                    _01txbArtikelnummer.Text = ""
                    Dim str = fctNeueAutoNummerArray("Artikel")
                    If str(0) = "" Then
                        _01txbArtikelnummer.Text = str(1)
                        ' The number is written to the bound row as well as to the text box, so
                        ' both hold the same value.
                        bsArtikel.Current("Artikelnummer") = _01txbArtikelnummer.Text
                    Else
                        subFehlerFalschesFormat(str(0), str(2), str(3), str(4), str(5))
                    End If
                Else
                    _01txbArtikelnummer.Text = ""
                    bsArtikel.Current("Artikelnummer") = ""
                End If
            End If

            subLesenSettingsSplitContainer()

            '--------------------------------------------------------------------------------------
            Dim strFenbetoSCMerkmalenSDName, strFenbetoSCHMMSDName As String
            btnFrei.Enabled = False
            cbFrei.Enabled = False
            cbMeStaffelBezeichnung.Enabled = False

            ' Splitter positions on the FENBETO page are stored separately for each cbFENBETO
            ' value, and are applied only when a value above 0 is selected.
            If tcStammdaten.TabPages.ContainsKey("FENBETODaten") Then


                If cbFENBETO.SelectedValue > 0 Then
                    ' Splitter settings are stored per FENBETO value. For value 7 the key is
                    ' "frmArtikelSng_FENBETO_7_scMerkmalen_Daten_SD".
                    strFenbetoSCMerkmalenSDName = "frmArtikelSng_" & "FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scMerkmalen_Daten_SD"
                    strFenbetoSCHMMSDName = "frmArtikelSng_" & "FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_SD"

                    ' As above, a stored 0 keeps the current distance. If the stored value does
                    ' not fit the splitter, the InvalidOperationException branch below handles it.
                    scMerkmalen_Daten.SplitterDistance = If(fctReadInt32(strFenbetoSCMerkmalenSDName, "A"c, Nothing) = 0, scMerkmalen_Daten.SplitterDistance, fctReadInt32(strFenbetoSCMerkmalenSDName, "A"c, Nothing))
                    scMerkmalen_Daten.FixedPanel = FixedPanel.Panel1
                    scHMM_MeMM.FixedPanel = FixedPanel.Panel2
                    scHMM_MeMM.IsSplitterFixed = False
                End If


            End If

            '----------------------------------------------------------------------------------------
            'Öffnen des Fensters mit der angegebenen Registerkarte
            If Not String.IsNullOrEmpty(TP) Then
                ' TP names the page the caller wants opened. Unknown or empty names leave the
                ' first Stammdaten page selected.
                Select Case TP
                    Case "Notizen"
                        tcAlleZusatzdaten.SelectedIndex = 1
                        tcZusatzinfos.SelectedIndex = 0
                        subControlStyle(tcZusatzinfos.TabPages(0), False, TP_OnlyRead)


                    Case "FENBETO-Daten"
                        If cbFENBETO.SelectedValue > 0 Then
                            ' With TP_OnlyRead set, the FENBETO page keeps the style applied in Load.
                            If Not TP_OnlyRead Then
                                ' The FENBETO page sits at index 4, or 3 when tpLager was removed.
                                subControlStyle(tcStammdaten.TabPages(4 - intLagerVersatz), False, TP_OnlyRead)
                            End If

                            tcAlleZusatzdaten.SelectedIndex = 0
                            tcStammdaten.SelectedIndex = 4 - intLagerVersatz
                        End If
                    Case "Lager"
                        ' A request for "Lager" is ignored when Load removed that page.
                        If intLagerVersatz = 0 Then
                            tcAlleZusatzdaten.SelectedIndex = 0
                            tcStammdaten.SelectedIndex = 0
                            subControlStyle(tcStammdaten.TabPages(0), False, TP_OnlyRead)
                        End If

                End Select
            End If
            '--------------------------------------------------------------------------------------------
            cbVKMe_Index = cbVKMe.SelectedIndex

            ' The unit column of the rebate grid gets the header "ME" only when ArtikelrabattBasis
            ' is 1; for any other value the header is blank.
            If bsArtikel.Current("ArtikelrabattBasis") = 1 Then
                dgvArtikelRabatte.Columns("AR_ME").HeaderText = "ME"
            Else
                dgvArtikelRabatte.Columns("AR_ME").HeaderText = ""
            End If

            ' Set only when Shown completes; any caught exception skips it.
            intStart = 1
        Catch ex As InvalidOperationException
            ' This branch handles a splitter that cannot be placed. It stores and applies a
            ' Panel2MinSize of 25 for the current FENBETO value and reopens Panel2. Steps after
            ' the failing statement are skipped.
            MessageBox.Show("Der Trenner wurde zu weit nach links geschoben" & vbCrLf &
                            "Eine Darstellung ist nicht mehr möglich" & vbCrLf & vbCrLf &
                            "Der Trenner wird auf einen Standardwert zurückgeschoben",
                            "Darstellungsproblem bei den FENBETO-Daten", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If cbFENBETO.SelectedValue > 0 Then
                ' Example key for FENBETO value 7: "frmArtikelSng_FENBETO_7_scHMM_MeMM_Panel2MinSize". The
                ' value 25 is saved under it and also applied at once.
                Dim strFenbetoSCHMMSDName = "frmArtikelSng_" & "FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"

                subWriteInt32(strFenbetoSCHMMSDName, 25, "A"c, Nothing)
                scHMM_MeMM.Panel2MinSize = 25
                scHMM_MeMM.Panel2Collapsed = False
            End If

        Catch ex As ArgumentOutOfRangeException
            ' Only the exception text is shown; the form stays open.
            MessageBox.Show(ex.Message)

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "Shown", CStr(Err.Number), Err.Description, "Fehler beim Anzeigen der Form"}
            fctShowMessageError(strMessage, "Anzeige", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' After any other failure, the stored form size is overwritten with 0 by 0 and
            ' bolSizeReset is set.
            subWriteSize("frmArtikelSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        Finally
            cLockUpdate.LockWindow(Me.Handle, False)
        End Try
    End Sub


    ''' <summary>
    ''' The order matters: start values are read before database access, and if no record was found,
    ''' binding and every later step are skipped.
    ''' </summary>
    Public Sub subStartAction()

        subLesenStartwerte()

        subDBZugriff()
        If intAnzahlArtikelSng = 0 Then Exit Sub 'DATEN IN DB WERDEN NICHT GEFUNDEN, RAUS AUS FORM

        subDatenBindung("")
        subDoAction()
        subGrossschrift()

        ' These three texts are captured right after binding and subDoAction, so they hold the
        ' record's values as first shown.
        strArtikelnummerOld = _01txbArtikelnummer.Text
        strMatchcodeOld = _01txbMatchcode.Text
        strArtikelbezeichnung1Old = txbArtikelbezeichnung1.Text

        ' rbIntern is always set to the opposite of rbOriginal.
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

            Case "EDIT", "DEL", "COPY"
                ' For "EDIT", "DEL" and "COPY", pending edits to the current row are discarded.
                ' This includes MeStaffelAktiv written by subMeStaffelAktiv above, so only "NEW"
                ' keeps those writes.
                bsArtikel.CancelEdit() '--------Änderungen verwerfen--------------------------------------------
        End Select
        subLesenSettings()

        AktualisierenLagerAusnahmen()

        subRabatt_Skonto_Provision()


    End Sub

    ''' <summary>
    ''' The staffel radio button decides MeStaffelAktiv in the current row and which of the two unit
    ''' panels is visible. The other radio button is set explicitly so that exactly one stays
    ''' checked.
    ''' </summary>
    Public Sub subMeStaffelAktiv()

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

        ' The internal description box is sized to match the article description box after the
        ' panel switch.
        gbInterneBeschreibung.Height = gbArtikelBeschreibung.Height

    End Sub

    ''' <summary>
    ''' After a switch, the inner splitters are recomputed with the same formula as in Shown,
    ''' because the visible panel has changed.
    ''' </summary>
    Private Sub MeAktion(sender As Object, e As EventArgs) Handles rbMeStaffelAktiv_Staffel.Click _
                                                               , rbMeStaffelAktiv_Standard.Click

        subMeStaffelAktiv()

        scMeStaffelLinks.SplitterDistance = scMeStaffel.SplitterDistance - scMeStaffelLinks.Panel2MinSize
        scMeStaffelRechts.SplitterDistance = scMeStaffel.Size.Width - scMeStaffel.SplitterDistance - scMeStaffelRechts.Panel2MinSize

        subMeGruppe_Meldung()
    End Sub

    Private Sub subMeGruppe_Meldung()

        ' The notice about unit changes appears for every action except "NEW", where no existing
        ' values can be affected.
        If strAktion <> "NEW" Then
            MessageBox.Show("Wichtiger Hinweis:" & vbCrLf &
                             "Ein Wechsel zwischen den Standard- und den" & vbCrLf &
                             "Staffel-Einheiten bedeutet meist auch ein" & vbCrLf &
                             "Mengeneinheiten-Wechsel" & vbCrLf &
                             " " & vbCrLf &
                             "Bitte unbedingt die Kombination aus Werten und Einheit " & vbCrLf &
                             "prüfen und gegebenenfalls anpassen!" & vbCrLf & vbCrLf &
                             "Folgende Gruppen sind wichtig:" & vbCrLf &
                             " " & vbCrLf &
                             "Einkaufs-Mengeneinheit" & vbCrLf &
                             "  - Varianten" & vbCrLf &
                             "Verkaufs-Mengeneinheit" & vbCrLf &
                             "  - Artikelpreise Standard" & vbCrLf &
                             "  - Artikelrabatte" & vbCrLf &
                             "  - Kundenpreise" & vbCrLf &
                             "  - Sonderpreise" & vbCrLf &
                             "Lager-Mengeneinheit" & vbCrLf &
                             "  - Lager", "Anpassung Einheiten", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' frmKundenpreiseArtikelSng speichert selbst; die Listenzeile gilt danach als unverändert.
    ''' </summary>
    Private Sub subKundenPreise_Changed(sender As Object, e As DataRowChangeEventArgs)
        ' Only added or changed rows are accepted; RowState then returns to Unchanged, so later
        ' updates of this table skip them.
        If e.Action = DataRowAction.Add Or e.Action = DataRowAction.Change Then e.Row.AcceptChanges()
    End Sub

    Private Sub subKundenPreise_Deleted(sender As Object, e As DataRowChangeEventArgs)
        ' Accepting a deleted row detaches it from the table, so the deletion is never sent to the
        ' database from here.
        e.Row.AcceptChanges()
    End Sub

End Class
