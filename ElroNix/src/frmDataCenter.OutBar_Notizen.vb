' Adds the event handlers for the data center form: a search bar whose operator list follows the
' data type of the chosen grid column, the OutBar navigation that opens overviews, the settings
' menu, and the context menu for the notes grid. Option Compare Text makes every string comparison
' here case-insensitive, including the sender-name dispatch and the header-to-column match. The
' grid handlers all work on the current row of dgvDaten, or on the current item of bsDaten, so
' they act on whatever row the user last selected. Each failure inside the OutBar and context-menu
' handlers is caught and shown through modDialoge.fctShowMessageError with the form and method
' name.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region "Form Events"


    Private Sub cbSpaltenname_GotFocus(sender As Object, e As System.EventArgs) Handles cbSpaltenname.GotFocus
        ' The search column setup runs only while the first entry of the column list is still
        ' selected when the box gets focus. Later focus events leave the list as it is.
        If cbSpaltenname.SelectedIndex = 0 Then
            Call subOverview_SetSearchColumn()
        End If
    End Sub

    Private Sub cbOption_GotFocus(sender As Object, e As System.EventArgs) Handles cbOption.GotFocus

    End Sub
    ''' <summary>
    ''' Rebuilds the operator list in cbOption from the value type of the grid column whose header
    ''' matches the chosen column name. Numbers and dates get comparison operators, text gets string
    ''' matches, and booleans get checkbox states.
    ''' </summary>
    Private Sub cbSpaltenname_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbSpaltenname.SelectedIndexChanged
        Dim dgvColumn As DataGridViewColumn
        Dim ColumnType As String = Nothing
        Try
            For Each dgvColumn In dgvDaten.Columns
                ' Columns without a ValueType are skipped so that ValueType.ToString is never
                ' called on Nothing.
                If dgvColumn.ValueType Is Nothing Then
                    Continue For
                End If
                ' The header text is matched to the combo entry case-insensitively because of
                ' Option Compare Text. The first match wins.
                If dgvColumn.HeaderText.ToString = cbSpaltenname.SelectedItem Then
                    ColumnType = dgvColumn.ValueType.ToString
                    Exit For
                End If
            Next

            ' This reset runs before the type switch so that the text and numeric cases start
            ' without the two checkbox entries. The boolean case clears the list anyway.
            txbSuchbegriff.Enabled = True
            cbOption.Items.Remove("hat ein Häkchen")
            cbOption.Items.Remove("hat kein Häkchen")
            ' If no header matches, ColumnType stays Nothing and none of the cases below runs. The
            ' list then keeps its current operators, minus the checkbox entries.
            Select Case ColumnType
                Case "System.Int32", "System.Decimal", "System.DateTime"


                    ' Removing an entry that is not in the list does nothing, so these lines work
                    ' whatever type was chosen before. The duplicate "ist ähnlich" line has no
                    ' further effect.
                    cbOption.Items.Remove("beginnt mit")
                    cbOption.Items.Remove("endet mit")
                    cbOption.Items.Remove("enthält")
                    cbOption.Items.Remove("ist ähnlich")
                    cbOption.Items.Remove("ist identisch mit")
                    cbOption.Items.Remove("ist ähnlich")


                    ' Contains guards against duplicates when the same kind of column is picked
                    ' twice. Add appends at the end, so after switching from a boolean column the
                    ' new operators follow " -- Bitte auswählen -- ".
                    If Not cbOption.Items.Contains("<") Then
                        cbOption.Items.Add("<")
                    End If
                    If Not cbOption.Items.Contains("=") Then
                        cbOption.Items.Add("=")
                    End If
                    If Not cbOption.Items.Contains(">") Then
                        cbOption.Items.Add(">")

                    End If
                    If Not cbOption.Items.Contains("<= ... oder >= ...") Then
                        cbOption.Items.Add("<= ... oder >= ...")
                    End If
                    If Not cbOption.Items.Contains(">= ... und <= ...") Then
                        cbOption.Items.Add(">= ... und <= ...")
                    End If
                ' The text case mirrors the numeric one: it drops the five comparison operators
                ' and adds the four string matches when they are missing.
                Case "System.String", "Nothing"

                    cbOption.Items.Remove("<")
                    cbOption.Items.Remove("=")
                    cbOption.Items.Remove(">")
                    cbOption.Items.Remove("<= ... oder >= ...")
                    cbOption.Items.Remove(">= ... und <= ...")


                    If Not cbOption.Items.Contains("beginnt mit") Then
                        cbOption.Items.Add("beginnt mit")
                    End If
                    If Not cbOption.Items.Contains("endet mit") Then
                        cbOption.Items.Add("endet mit")
                    End If
                    If Not cbOption.Items.Contains("enthält") Then
                        cbOption.Items.Add("enthält")
                    End If


                    If Not cbOption.Items.Contains("ist identisch mit") Then
                        cbOption.Items.Add("ist identisch mit")

                    End If

                    ' "ist ähnlich" is offered only for these three column names and is removed
                    ' for every other text column. Switching from "Nachname" to another text
                    ' column therefore takes it out again.
                    If cbSpaltenname.SelectedItem = "Nachname / Firma" Or cbSpaltenname.SelectedItem = "Artikel Bezeichnung 1" Or cbSpaltenname.SelectedItem = "Nachname" Then
                        If Not cbOption.Items.Contains("ist ähnlich") Then
                            cbOption.Items.Add("ist ähnlich")

                        End If
                    Else
                        cbOption.Items.Remove("ist ähnlich")
                    End If


                Case "System.Boolean"

                    ' Checkbox states need no search term, so the text box is disabled. The list
                    ' is rebuilt from empty so that the placeholder becomes entry 0.
                    txbSuchbegriff.Enabled = False
                    cbOption.Items.Clear()

                    cbOption.Items.Add(" -- Bitte auswählen -- ")

                    cbOption.Items.Add("hat ein Häkchen")
                    cbOption.Items.Add("hat kein Häkchen")
                    cbOption.SelectedItem = " -- Bitte auswählen -- "
            End Select
            ' Selects the first remaining entry after each rebuild. In the boolean case this is
            ' the placeholder. In the other cases it is whichever entry survived at the top of the
            ' list.
            cbOption.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Routes an OutBar click by group key and then by item key. Most items open a generic overview
    ''' named after the key. FENBETO items carry a numeric ident and open a dedicated overview.
    ''' </summary>
    Private Sub OutBar_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar.ItemClick
        Dim foundAnzahl As Integer
        Dim foundHauptgruppenIdent As Integer
        Try
            Select Case e.GroupKey
                Case "Stammdaten"
                    Select Case e.Key
                        ' Only the listed keys open an overview. Any other key in a group falls
                        ' through without action.
                        Case "Artikel", "Adressen", "Lieferanten"
                            Call subOverview_Show(e.Key, False)
                    End Select

                Case "FENBETO"
                    Dim found As Integer
                    Dim dvFENBETO As DataView

                    foundAnzahl = 0
                    foundHauptgruppenIdent = 0
                    ' Find works only on the Sort column, so the view is sorted by FENBETOIdent first.
                    ' Find returns -1 when no row matches, and the zeros set above then lead to
                    ' the "FENBETO ist leer" message.
                    dvFENBETO = New DataView(Me.dsFENBETOOutBar.Tables("FENBETOOutBar"))
                    dvFENBETO.Sort = "FENBETOIdent"
                    ' CInt requires FENBETO item keys to be numeric. A non-numeric key raises an
                    ' error that ends in the "Selektions-Problem" dialog below.
                    found = dvFENBETO.Find(CInt(e.Key))
                    If found <> -1 Then
                        foundAnzahl = dvFENBETO(found)("Anzahl")
                        foundHauptgruppenIdent = dvFENBETO(found)("HauptgruppenIdent")
                    End If

                    ' A row that is found but has an Anzahl of 0 is treated the same as a missing
                    ' row, because the overview is opened only for a positive count.
                    If foundAnzahl > 0 Then
                        ' The main group ident from the same row goes along with the FENBETO
                        ' ident, so both come from one consistent lookup.
                        Call subOverviewFENBETO_Show(CInt(e.Key), foundHauptgruppenIdent)

                    Else
                        MessageBox.Show("Die FENBETO hat keine Merkmale" & vbNewLine & "Anzeige nicht möglich!", "FENBETO ist leer")
                    End If

                Case "Referenzen"


                    Select Case e.Key
                        Case "Ansprechpartner", "AlternativAdressen", "Notizen", "Lager", "Wiedervorlagen"
                            Call subOverview_Show(e.Key, False)

                    End Select
                Case "Verkauf"
                    Select Case e.Key
                        ' Every sales document key is passed through unchanged. The key name alone
                        ' decides which overview subOverview_Show builds.
                        Case "Rechnungen"
                            Call subOverview_Show(e.Key, False)
                        Case "Gutschriften"
                            Call subOverview_Show(e.Key, False)
                        Case "Angebote"
                            Call subOverview_Show(e.Key, False)
                        Case "AuftBest"
                            Call subOverview_Show(e.Key, False)
                        Case "Lieferscheine"
                            Call subOverview_Show(e.Key, False)
                    End Select
                Case "Einkauf"
                    Select Case e.Key
                        Case "Bestellungen"
                            Call subOverview_Show(e.Key, False)
                    End Select

                Case "Finanzen"
                    Select Case e.Key
                        Case "OffenePosten"
                            Call subOverview_Show(e.Key, False)
                        Case "Mahnungen"
                            Call subOverview_Show(e.Key, False)

                    End Select
            End Select

        Catch ex As Exception

            ' Dim strErrMSG(4) creates five slots, indexes 0 to 4, filled as form name, method,
            ' error number, description and a readable text.
            Dim strErrMSG(4) As String
            Dim strErrTitel As String = "Selektions-Problem"

            strErrMSG(0) = Me.Name
            strErrMSG(1) = "OutBar_ItemClick"
            strErrMSG(2) = Err.Number
            strErrMSG(3) = Err.Description
            strErrMSG(4) = "Fehler beim Selektieren in der OutBar"

            Call modDialoge.fctShowMessageError(strErrMSG, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub frmDataCenter_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The date and time are stamped once when the form first appears, with day and month names
        ' from the current culture. Nothing here refreshes them later.
        sstDataCenter_tsslDatum.Text = DateTime.Now.ToString("dddd, d. MMMM yyyy  HH:mm:ss")
    End Sub

#End Region
#Region "Func Events"
    ''' <summary>
    ''' One handler serves seven settings menu items. For a ToolStripMenuItem, sender.ToString
    ''' returns its caption text, and that caption picks the tab the settings dialog opens on.
    ''' </summary>
    Private Sub mstDataCenter_miEinstellungen_Click(sender As Object, e As System.EventArgs) Handles mstDataCenter_miAdressen.Click, mstDataCenter_miAllgemeines.Click _
        , mstDataCenter_miArtikel.Click, mstDataCenter_miBuchungen.Click _
        , mstDataCenter_miLieferanten.Click, mstDataCenter_miFENBETO.Click, mstDataCenter_miDrucken.Click

        Dim frmN As New frmEinstellungen
        frmN.TabNameLevel1 = sender.ToString
        frmN.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the reread happens only after the user has
        ' finished with the settings.
        subFENBETONeuLesen()
    End Sub

    ''' <summary>
    ''' Reads the feature bars again after the settings: the OutBar group and the pools from which
    ''' the cards offer them.
    ''' </summary>
    Private Sub subFENBETONeuLesen()
        subDBZugriff()
        subMakeOutBar()
        subCrossRefAdressen()
        subCrossRefArtikel()
    End Sub
    ''' <summary>
    ''' Dispatches every entry of the notes context menu by the sender's Name. The comparison is
    ''' case-insensitive, and the late-bound sender.name needs the name property to exist on the
    ''' sender.
    ''' </summary>
    Private Sub cmstDataCenterNotizen_Click(sender As Object, e As EventArgs) Handles cmstDataCenterNotizen_miAdressen.Click, cmstDataCenterNotizen_miArtikel.Click, _
                                                                                cmstDataCenterNotizen_miLieferanten.Click, cmstDataCenterNotizen_miZA_AdressenNr.Click, _
                                                                                cmstDataCenterNotizen_miZA_ArtikelNr.Click, cmstDataCenterNotizen_miZA_LieferantenNr.Click, _
                                                                                cmstDataCenterNotizen_miZA_WahlFeld.Click, cmstDataCenterNotizen_miDirektNotizGlobal.Click, _
                                                                                cmstDataCenterNotizen_miOVNotizenGlobal.Click, cmstDataCenterNotizen_miDirektNotiz.Click
        Try
            Dim Sig As String

            Sig = sender.name.tostring

            If Sig = "cmstDataCenterNotizen_miAdressen" Then
                ' Access is refused only when both checks fail, so either the read right on the
                ' master data or the overview right on its notes is enough.
                If ZRAlle("SD_ADR", "READ", False) = False And ZRAlle("ADR_NOT", "OV", False) = False Then
                    Call subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                ' An ident of 0 or less means the note has no address linked. In that case the
                ' message points the user to the article or supplier link instead.
                If CInt(Me.dgvDaten.CurrentRow.Cells("AdressenIdent").Value) > 0 Then
                    Dim frmN As New frmAdressenSng
                    frmN.AdressenIdent = dgvDaten.CurrentRow.Cells("AdressenIdent").Value
                    frmN.AdressenNummer = dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString
                    frmN.Aktion = "EDIT"
                    ' OnlyRead together with TP = "Notizen" opens the single-record form read-only
                    ' on its notes page, even though Aktion is "EDIT".
                    frmN.OnlyRead = True
                    frmN.TP = "Notizen"
                    frmN.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                    "Der Notiz wurde keine Adresse zugeordnet" & vbNewLine & _
                                    "Siehe Artikel oder Lieferant", "Anzeige verweigert")
                End If
            ElseIf Sig = "cmstDataCenterNotizen_miArtikel" Then
                If ZRAlle("SD_ART", "READ", False) = False And ZRAlle("ART_NOT", "OV", False) = False Then
                    Call subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                If CInt(Me.dgvDaten.CurrentRow.Cells("ArtikelIdent").Value) > 0 Then
                    Dim frmN As New frmArtikelSng
                    frmN.ArtikelIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                    frmN.ArtikelNummer = dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString
                    frmN.Aktion = "EDIT"
                    frmN.OnlyRead = True
                    frmN.TP = "Notizen"
                    frmN.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                    "Der Notiz wurde kein Artikel zugeordnet" & vbNewLine & _
                                    "Siehe Adressen oder Lieferant", "Anzeige verweigert")

                End If
            ElseIf Sig = "cmstDataCenterNotizen_miLieferanten" Then
                If ZRAlle("SD_LIEF", "READ", False) = False And ZRAlle("LIEF_NOT", "OV", False) = False Then
                    Call subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                If CInt(Me.dgvDaten.CurrentRow.Cells("LieferantenIdent").Value) > 0 Then
                    Dim frmN As New frmLieferantenSng
                    ' The supplier form takes the supplier ident and number through its
                    ' Adressen-named properties.
                    frmN.AdressenIdent = dgvDaten.CurrentRow.Cells("LieferantenIdent").Value
                    frmN.AdressenNummer = dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString
                    frmN.Aktion = "EDIT"
                    frmN.OnlyRead = True
                    frmN.TP = "Notizen"
                    frmN.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                    "Der Notiz wurde kein Lieferant zugeordnet" & vbNewLine & _
                                    "Siehe Adressen oder Artikel", "Anzeige verweigert")

                End If
            ElseIf Sig = "cmstDataCenterNotizen_miDirektNotiz" Then
                ' Direct editing is allowed if any one of the three note edit rights is granted.
                If ZRAlle("ART_NOT", "EDIT", False) = False And ZRAlle("ADR_NOT", "EDIT", False) = False And ZRAlle("LIEF_NOT", "EDIT", False) = False Then
                    Call subZRMeldundNoAccessAlle("EDIT")
                    Exit Sub
                End If

                If Me.bsDaten.Current("NotizenIdent") > 0 Then
                    Dim frmN As New frmNotizenSng
                    ' The form receives its parameters as one semicolon-separated string. For
                    ' NotizenIdent 17 this is "EDIT;Alle;17;0".
                    frmN.Tag = "EDIT;Alle;" & Me.bsDaten.Current("NotizenIdent").ToString & ";0"
                    frmN.NotizenSng_DirektAnzeige = True
                    frmN.ShowDialog(Me)
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' released here explicitly.
                    frmN.Dispose()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                    "Die Notiz kann nicht angezeigt werden" & vbNewLine & _
                                    "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")

                End If
            ElseIf Sig = "cmstDataCenterNotizen_miOVNotizenGlobal" Then
                ' Both checks use the global notes area "NOT", so either its read right or its
                ' overview right opens the multi-note view.
                If ZRAlle("NOT", "READ", False) = False And ZRAlle("NOT", "OV", False) = False Then
                    Call subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                If Me.bsDaten.Current("NotizenIdent") > 0 Then
                    Dim frmN As New frmNotizenSMMulti
                    frmN.Ident = Me.bsDaten.Current("NotizenIdent")
                    frmN.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                        "Die globalen Notizen können nicht angezeigt werden" & vbNewLine & _
                                        "Evtl. wurde die Notizen von anderen Anwender gelöscht", "Anzeige verweigert")

                End If
            ElseIf Sig = "cmstDataCenterNotizen_miDirektNotizGlobal" Then
                ' Only the edit right on global notes is checked here. There is no fallback to a
                ' read or overview right.
                If ZRAlle("NOT", "EDIT", False) = False Then
                    Call subZRMeldundNoAccessAlle("EDIT")
                    Exit Sub
                End If
                If Me.bsDaten.Current("NotizenIdent") > 0 Then
                    Dim frmN As New frmNotizenGlobalSng
                    frmN.intNotizenIdent = Me.bsDaten.Current("NotizenIdent")
                    frmN.strAktion = "EDIT"
                    frmN.DirektAnzeige = True
                    frmN.ShowDialog(Me)
                    frmN.Dispose()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                    "Die globale Notiz kann nicht angezeigt werden" & vbNewLine & _
                                    "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")

                End If
            ElseIf Sig = "cmstDataCenterNotizen_miZA_AdressenNr" Then
                ' The number is trimmed before the test. A value made only of spaces counts as
                ' empty and is never copied, because Clipboard.SetText rejects an empty string.
                If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' The trimmed value is what reaches the clipboard. For example, "  A-100 " is
                    ' copied as "A-100".
                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString.Trim)
                End If
            ElseIf Sig = "cmstDataCenterNotizen_miZA_ArtikelNr" Then
                If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString.Trim)
                End If
            ElseIf Sig = "cmstDataCenterNotizen_miZA_LieferantenNr" Then
                If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString.Trim)
                End If
            ElseIf Sig = "cmstDataCenterNotizen_miZA_WahlFeld" Then
                ' The free-choice entry copies whichever cell is current, from any column, under
                ' the same empty-value rule.
                If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)
                End If
            Else
                ' Reached only by a sender whose name matches none of the branches above.
                MessageBox.Show("Falsche Auswahl des Kontext-Menu für Notizen")
            End If

        Catch ex As Exception
            Dim strErrMSG(4) As String
            Dim strErrTitel As String = "Kontextmenu Notizen"

            strErrMSG(0) = Me.Name
            strErrMSG(1) = "cmstDataCenterNotizen_Click"
            strErrMSG(2) = Err.Number
            strErrMSG(3) = Err.Description
            strErrMSG(4) = "Fehler beim Kontext-Menu Notizen"

            ' Any error in the branches above, such as a missing column name or a current row of
            ' Nothing, ends here with the "Kontextmenu Notizen" dialog.
            Call modDialoge.fctShowMessageError(strErrMSG, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

#End Region

End Class
