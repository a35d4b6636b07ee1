' Routes every click from the data grid's context menu through one handler, which picks the action
' from the clicked item's name. Record actions (new, edit, copy, delete) go to subAufruf with a
' fixed keyword, and output actions (print, preview) go to subDatenAusgabe. The booking lookups
' first check access rights. They then ask fctBuchungenCount how many bookings belong to the ident
' in the current grid row, and open no dialog, a single-booking dialog or a list dialog. Text
' comparison makes the Select Case on item names case-insensitive, and Strict Off allows the
' late-bound sender.name and the indexing of the count result.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region "Kontextmenu"
    ''' <summary>
    ''' Kontextmenü über die Buttons
    ''' </summary>
    ''' <param name="sender">Das Click-Steuerelement</param>
    ''' <param name="e">Click-Parameter</param>
    ''' <remarks>Hier liegen die einzelnen Auslöser</remarks>
    Private Sub subKontextMenuDaten_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles _
        cmstDaten_miNeu.Click, cmstDaten_miBearbeiten.Click, cmstDaten_miKopieren.Click, cmstDaten_miLoeschen.Click, _
        cmstDaten_miDrucken.Click, cmstDaten_miVorschau.Click, cmstDaten_miAdressenAlleBuchungen.Click, _
        cmstDaten_miArtikelAlleBuchungen.Click, cmstDaten_miLiefererAlleBuchungen.Click, _
        cmstDaten_miAdressenAlleArtikel.Click, cmstDaten_miArtikelAlleAdressen.Click

        ' Filled only in the Catch block, where it titles the error message box.
        Dim strMsgBoxHeader As String                   'Der Header, um ein Duplikat anzuzeigen

        Try
            ' Holds the keyword handed to the called routine, so the strings set in the cases
            ' below are what subAufruf and subDatenAusgabe receive.
            Dim strAktion As String = Nothing              'Aktion

            'Kontextmenü: Bearbeiten, Löschen, Kopieren, Neu
            Select Case sender.name
                ' Each of the four record actions sets its own keyword and passes it to subAufruf;
                ' an item name that matches no case falls through and does nothing.
                Case "cmstDaten_miBearbeiten"
                    strAktion = "EDIT"
                    subAufruf(strAktion)
                Case "cmstDaten_miKopieren"
                    strAktion = "COPY"
                    subAufruf(strAktion)
                Case "cmstDaten_miLoeschen"
                    strAktion = "DEL"
                    subAufruf(strAktion)
                Case "cmstDaten_miNeu"
                    strAktion = "NEW"
                    subAufruf(strAktion)
                ' Print and preview share subDatenAusgabe and differ only by the keyword "Drucken"
                ' or "Vorschau".
                Case "cmstDaten_miDrucken"
                    strAktion = "Drucken"
                    subDatenAusgabe(strAktion)
                Case "cmstDaten_miVorschau"
                    strAktion = "Vorschau"
                    subDatenAusgabe(strAktion)
                Case "cmstDaten_miArtikelAlleBuchungen"
                    'Alle Buchungen zum entsprechenden Artikel über Adressen und eben Lieferanten anzeigen
                    Dim objBuchungen As Object = Nothing
                    ' The group code tells fctBuchungenCount and the list dialog which kind of
                    ' ident is given: "RI" here for an article, and "AI" and "LI" in the address
                    ' and supplier cases below.
                    Dim strGruppe As String = Nothing
                    ' Access is refused only when all six areas return False, so one permitted
                    ' area is enough. And does not short-circuit, so every ZRAlle call runs even
                    ' after one returns True.
                    If Not ZRAlle("VK_RG", "OV", False) And Not ZRAlle("VK_GS", "OV", False) And Not ZRAlle("VK_AG", "OV", False) And _
                        Not ZRAlle("VK_LS", "OV", False) And Not ZRAlle("VK_AGB", "OV", False) And Not ZRAlle("EK_BG", "OV", False) Then
                        ' Shows the shared no-access message and leaves the handler before any
                        ' lookup or dialog.
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    Else
                        strGruppe = "RI"
                        ' The result is indexed late-bound: element 0 is the booking count,
                        ' element 1 a booking ident and element 2 its booking type. Elements 1 and
                        ' 2 are read only when the count is exactly 1. If the grid has no current
                        ' row, this access throws and ends in the Catch block.
                        objBuchungen = fctBuchungenCount(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value, strGruppe)

                        'Check, ob Artikel Buchungen hat
                        If CInt(objBuchungen(0)) = 0 Then
                            ' With a count of 0 only this message appears and no dialog is opened.
                            MessageBox.Show("Es liegen keine Buchungen vor!", "Anzeige Buchungen")
                        Else
                            ' Example: a count of 1 opens that single booking directly from
                            ' elements 1 and 2, while a count of 3 skips this branch and opens the
                            ' list dialog filtered by group and ident.
                            If CInt(objBuchungen(0)) = 1 Then
                                'nur eine Buchung -> Anzeigen dieser Buchung im Single
                                Dim frmBuchung As New frmBuchungenSng

                                With frmBuchung
                                    ' The properties are set before ShowDialog so the dialog opens
                                    ' the chosen booking with the action "EDIT" and its booking
                                    ' type; TP is cleared.
                                    .intBuchungsIdent = objBuchungen(1)
                                    .strAktion = "EDIT"
                                    .bolOnlyRead = False 'Nur lesen
                                    .TP = Nothing
                                    .byteBuchungsArt = CInt(objBuchungen(2))

                                    'Buchung anzeigen...
                                    .ShowDialog()
                                    ' Disposal happens after the modal ShowDialog, which returns
                                    ' only once the user has closed the dialog.
                                    .Dispose()
                                End With
                            Else
                                Dim frmBestandSMArtikel As New frmBuchungenSMMulti     'Neuer Dialog

                                ' The list dialog receives the same group code and row ident that
                                ' were used for the count, so it works on the same set of
                                ' bookings.
                                frmBestandSMArtikel.strGruppe = strGruppe
                                frmBestandSMArtikel.intIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                                frmBestandSMArtikel.ShowDialog()
                            End If
                        End If
                    End If

                ' Same flow as the article case, but keyed by the row's AdressenIdent with group
                ' "AI".
                Case "cmstDaten_miAdressenAlleBuchungen"
                    'Alle Buchungen zur entsprechenden Adresse anzeigen
                    Dim objBuchungen As Object = Nothing
                    Dim strGruppe As String = Nothing
                    If Not ZRAlle("VK_RG", "OV", False) And Not ZRAlle("VK_GS", "OV", False) And Not ZRAlle("VK_AG", "OV", False) And _
                        Not ZRAlle("VK_LS", "OV", False) And Not ZRAlle("VK_AGB", "OV", False) And Not ZRAlle("EK_BG", "OV", False) Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    Else
                        strGruppe = "AI"
                        objBuchungen = fctBuchungenCount(dgvDaten.CurrentRow.Cells("AdressenIdent").Value, strGruppe)

                        'Check, ob Adresse Buchungen hat
                        If CInt(objBuchungen(0)) = 0 Then
                            MessageBox.Show("Es liegen keine Buchungen vor!", "Anzeige Buchungen")
                        Else
                            If CInt(objBuchungen(0)) = 1 Then
                                'nur eine Buchung -> Anzeigen dieser Buchung im Single
                                Dim frmBuchung As New frmBuchungenSng

                                With frmBuchung
                                    .intBuchungsIdent = objBuchungen(1)
                                    .strAktion = "EDIT"
                                    .bolOnlyRead = False 'Nur lesen
                                    .TP = Nothing
                                    .byteBuchungsArt = CInt(objBuchungen(2))

                                    'Buchung anzeigen...
                                    .ShowDialog()
                                    .Dispose()
                                End With
                            Else
                                Dim frmBestandSMArtikel As New frmBuchungenSMMulti     'Neuer Dialog

                                frmBestandSMArtikel.strGruppe = strGruppe
                                frmBestandSMArtikel.intIdent = dgvDaten.CurrentRow.Cells("AdressenIdent").Value
                                frmBestandSMArtikel.ShowDialog()
                            End If
                        End If
                    End If

                ' Same flow again, keyed by the row's LieferantenIdent with group "LI".
                Case "cmstDaten_miLiefererAlleBuchungen"
                    'Alle Buchungen zum entsprechenden Lieferanten anzeigen
                    Dim objBuchungen As Object = Nothing
                    Dim strGruppe As String = Nothing
                    If Not ZRAlle("VK_RG", "OV", False) And Not ZRAlle("VK_GS", "OV", False) And Not ZRAlle("VK_AG", "OV", False) And _
                        Not ZRAlle("VK_LS", "OV", False) And Not ZRAlle("VK_AGB", "OV", False) And Not ZRAlle("EK_BG", "OV", False) Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    Else
                        strGruppe = "LI"
                        objBuchungen = fctBuchungenCount(dgvDaten.CurrentRow.Cells("LieferantenIdent").Value, strGruppe)

                        'Check, ob Lieferant Buchungen hat
                        If CInt(objBuchungen(0)) = 0 Then
                            MessageBox.Show("Es liegen keine Buchungen vor!", "Anzeige Buchungen")
                        Else
                            If CInt(objBuchungen(0)) = 1 Then
                                'nur eine Buchung -> Anzeigen dieser Buchung im Single
                                Dim frmBuchung As New frmBuchungenSng

                                With frmBuchung
                                    .intBuchungsIdent = objBuchungen(1)
                                    .strAktion = "EDIT"
                                    .bolOnlyRead = False 'Nur lesen
                                    .TP = Nothing
                                    .byteBuchungsArt = CInt(objBuchungen(2))

                                    'Buchung anzeigen...
                                    .ShowDialog()
                                    .Dispose()
                                End With
                            Else
                                Dim frmBestandSMArtikel As New frmBuchungenSMMulti     'Neuer Dialog

                                frmBestandSMArtikel.strGruppe = strGruppe
                                frmBestandSMArtikel.intIdent = dgvDaten.CurrentRow.Cells("LieferantenIdent").Value
                                frmBestandSMArtikel.ShowDialog()
                            End If
                        End If
                    End If

                ' Showing the articles of an address needs only the single area "SD_ART". There is
                ' no count step; the dialog gets the row's address ident directly.
                Case "cmstDaten_miAdressenAlleArtikel"
                    'Zu der Adresse alle Artikel zeigen
                    If Not ZRAlle("SD_ART", "OV", False) Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    Else
                        Dim frmBestandMulti As New frmBuchungenSMArtikelMulti     'Neuer Dialog
                        frmBestandMulti.intAdressenIdent = dgvDaten.CurrentRow.Cells("AdressenIdent").Value
                        frmBestandMulti.ShowDialog()
                    End If

                ' Mirror of the previous case: it checks area "SD_ADR" and passes the current
                ' row's article ident to the address list dialog.
                Case "cmstDaten_miArtikelAlleAdressen"
                    'Zu dem Artikel alle Adressen zeigen
                    If Not ZRAlle("SD_ADR", "OV", False) Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    Else
                        Dim frmBestandMulti As New frmBuchungenSMAdressenMulti     'Neuer Dialog
                        frmBestandMulti.intArtikelIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                        frmBestandMulti.ShowDialog()
                    End If

            End Select

        Catch ex As Exception
            strMsgBoxHeader = "Kontextmenu Daten"
            ' Inside a VB Catch block, Err carries the number and description of the caught
            ' exception. The array packs form name, routine name, those two values and a fixed
            ' text for fctShowMessageError.
            Dim strErrorMSG() As String = {Name, "subKontextmenuDaten", Err.Number, Err.Description, _
                 "Fehler beim Kontextmenu Daten"}
            fctShowMessageError(strErrorMSG, strMsgBoxHeader, MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region 'Kontextmenu

End Class
