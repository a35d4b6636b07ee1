' Handles closing the single-article form: checking the entries, saving the article and mirroring
' the change into the shared article overview. The OK and Cancel buttons set strClose and close
' the form. FormClosing then commits the bound input, asks the user whether to keep any changes,
' runs fctValidierung and then fctDatenaktualisierung. That method writes dsArtikelSng through the
' adapter and passes the change to subUpdateArtikelMulti, which mirrors it into the "Artikel"
' table of dsDatenPool. Every check and save function returns True to mean "stop and keep the form
' open". With Option Compare Text, string comparisons such as strAktion, strClose and the
' article-number test ignore case.
Option Compare Text

Imports System.Resources
Imports System.Data.SqlClient


Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

    'Öffentlich für weitere SubForms im Register

    'Für Abfrage vom Close des Forms in frmArtikelSng_FormClosing

    'Für Abfrage des Focus-Events

    'Für Update der Lager-Me im Register "Sonstiges" bei Änderung der Me-Staffel

    'Datagridview für Rabatte

    'Für Untersuchung der sammtlichen Datagriedview

#End Region

#Region "Update eines einzelnen Records in der ArtDB (=Cross-Join aus Artikel und dessen Eigenschaften)"
    ''' <summary>
    ''' Mirrors the current form values into the "Artikel" table of dsDatenPool, the overview that
    ''' other forms display. By default the action comes from strAktion; callers may pass strWert to
    ''' force a different action, as the concurrency handling does with "EDIT".
    ''' </summary>
    Public Sub subUpdateArtikelMulti(Optional strWert As String = "")
        Dim strArtikelStatus As String
        Dim strArtikelBez1 As String
        Dim strArtikelBez2 As String
        Dim strmatchcode As String
        Dim strserienbez As String
        Dim strsoundexID As String

        Try
            Dim strTmpAktion As String
            ' IIf evaluates both branches, but both are plain strings here; an empty strWert falls
            ' back to strAktion.
            strTmpAktion = IIf(strWert.Length > 0, strWert, strAktion)

            strArtikelNummer = _01txbArtikelnummer.Text
            strArtikelBez1 = txbArtikelbezeichnung1.Text
            strArtikelBez2 = txbArtikelbezeichnung2.Text
            strmatchcode = _01txbMatchcode.Text
            strserienbez = txbSerienbezeichnung.Text
            ' The phonetic key is built from the first description only and is stored in the
            ' overview's SoundexID column.
            strsoundexID = fctSoundexServer(strArtikelBez1)

            ' If no status row matches, an empty status name is written.
            strArtikelStatus = ""

            'Ermittlung des Namens des Status um den DEF-Wert zu schreiben
            Dim drvStatusDEF As DataView

            drvStatusDEF = New DataView(dsCrossRefArtikel.Tables("Artikelstatus"))
            ' The combo's SelectedIndex is used as the status ident, so the two must match. For
            ' example, index 2 filters on "ArtikelstatusIdent = 2". An index of -1 finds no row.
            drvStatusDEF.RowFilter = "ArtikelstatusIdent = " & cbArtikelStatus.SelectedIndex

            ' The loop keeps the name of the last matching row; with a unique ident there is at
            ' most one.
            For Each drvRowView As DataRowView In drvStatusDEF
                strArtikelStatus = drvRowView("Artikelstatus")
            Next

            Select Case strTmpAktion
                ' A copy is a new article too, so both actions append a fresh row keyed by
                ' intArtikelIdent.
                Case "NEW", "COPY"

                    ' öffnet die DataView
                    Dim dvNew As DataView = New DataView(dsDatenPool.Tables("Artikel"))
                    Dim drvRow As DataRowView = dvNew.AddNew()

                    With drvRow
                        .Item("ArtikelIdent") = intArtikelIdent
                        .Item("Artikelnummer") = strArtikelNummer
                        .Item("Artikelbezeichnung1") = strArtikelBez1
                        .Item("Artikelbezeichnung2") = strArtikelBez2
                        .Item("Matchcode") = strmatchcode
                        .Item("Serienbezeichnung") = strserienbez
                        .Item("SoundexID") = strsoundexID

                        ' DelFlag is taken from the form's current binding row, not from a
                        ' control.
                        .Item("DelFlag") = bsArtikel.Current("DelFlag")

                        ' Index 0 of the product-group combo counts as "no group" and is stored as
                        ' an empty string; the same rule applies in the EDIT branch.
                        .Item("Warengruppe") = If(cbWarenGruppe.SelectedIndex > 0, cbWarenGruppe.Text, "")

                        .Item("Status") = strArtikelStatus

                        ' EndEdit commits the pending AddNew row into the table; without it the
                        ' row would not be kept.
                        .EndEdit()
                    End With

                Case "EDIT"
                    ' öffnet die DataView
                    Dim dvEdit As DataView = New DataView(dsDatenPool.Tables("Artikel"))
                    ' The sort on ArtikelIdent is required because DataView.Find searches the sort
                    ' key.
                    dvEdit.Sort = "ArtikelIdent"

                    Dim int_Artikel_RowIndex As Integer
                    ' Find returns -1 when the article is not in the overview; the row is then
                    ' left unchanged, and no new row is added.
                    int_Artikel_RowIndex = dvEdit.Find(intArtikelIdent)

                    If int_Artikel_RowIndex <> -1 Then
                        dvEdit.Item(int_Artikel_RowIndex).BeginEdit()

                        dvEdit.Item(int_Artikel_RowIndex).Item("Artikelnummer") = strArtikelNummer
                        dvEdit.Item(int_Artikel_RowIndex).Item("Artikelbezeichnung1") = strArtikelBez1
                        dvEdit.Item(int_Artikel_RowIndex).Item("Artikelbezeichnung2") = strArtikelBez2
                        dvEdit.Item(int_Artikel_RowIndex).Item("Matchcode") = strmatchcode
                        dvEdit.Item(int_Artikel_RowIndex).Item("Serienbezeichnung") = strserienbez

                        dvEdit.Item(int_Artikel_RowIndex).Item("Warengruppe") = If(cbWarenGruppe.SelectedIndex > 0, cbWarenGruppe.Text, "")

                        ' aktualisiert "SoundexID"
                        dvEdit.Item(int_Artikel_RowIndex).Item("SoundexID") = strsoundexID

                        dvEdit.Item(int_Artikel_RowIndex).Item("DelFlag") = bsArtikel.Current("DelFlag")

                        dvEdit.Item(int_Artikel_RowIndex).Item("Status") = strArtikelStatus

                        dvEdit.Item(int_Artikel_RowIndex).EndEdit()
                    End If

                Case "DEL"
                    ' öffnet die DataView
                    Dim dvDel As DataView = New DataView(dsDatenPool.Tables("Artikel"))
                    dvDel.Sort = "ArtikelIdent"

                    Dim int_Artikel_RowIndex As Integer
                    ' The same Find lookup as in EDIT; an article missing from the overview is
                    ' silently skipped.
                    int_Artikel_RowIndex = dvDel.Find(intArtikelIdent)

                    If int_Artikel_RowIndex <> -1 Then
                        dvDel.Item(int_Artikel_RowIndex).Delete()
                    End If
            End Select

        Catch ex As Exception
            Dim strModul As String = "Update Übersicht"
            ' Errors are shown to the user and not rethrown, so callers cannot tell that the
            ' overview was left unchanged.
            Dim strError() As String = {Name, "subAktionUpdateMulti", Err.Number, Err.Description, _
                                        "Fehler beim Update der Records in Datenübersicht"}

            fctShowMessageError(strError, strModul, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region


#Region "Validierung"
    ''' <summary>
    ''' Checks the form's input in a fixed order and stops at the first failure. It shows a message,
    ''' moves focus to the faulty control and returns True, so that saving stops and the form stays
    ''' open. False lets the save go ahead.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        'True ohne Speicherung
        'False mit Speicheriung

        Try
            ' Validierung der DEL-Aktion ist überflüssig
            If strAktion = "DEL" Then Exit Function

            ' An article number made only of blanks counts as empty.
            If _01txbArtikelnummer.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Artikelnummer hat keinen Inhalt!" & _
                                ControlChars.NewLine & ControlChars.NewLine & _
                                "Bitte den Eintrag kontrollieren!", _
                                "Kontrolle Artikelnummer", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

                _01txbArtikelnummer.Focus()
                Return True
            End If

            ' Kontrolle der Eindeutigkeit der Artikelnummer
            If strArtikelnummerOld <> _01txbArtikelnummer.Text AndAlso _
                fctSearchArtikelNummer(_01txbArtikelnummer.Text) > 0 Then

                ' Uniqueness is checked only when the number differs from strArtikelnummerOld.
                ' Under Option Compare Text, a change that only alters letter case skips the
                ' lookup. A result from fctSearchArtikelNummer greater than zero counts as a
                ' duplicate.
                MessageBox.Show("Die Artikelnummer ist nicht eindeutig!" & _
                                ControlChars.NewLine & ControlChars.NewLine & _
                                "Bitte den Eintrag überprüfen!", _
                                "Kontrolle Artikelnummer", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

                _01txbArtikelnummer.Focus()
                Return True
            End If

            If txbArtikelbezeichnung1.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Artikelbezeichnung hat keinen Inhalt!" & _
                                ControlChars.NewLine & ControlChars.NewLine & _
                                "Bitte den Eintrag kontrollieren!", _
                                "Kontrolle Artikelbezeichnung", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)

                txbArtikelbezeichnung1.Focus()
                Return True
            End If

            '------------------------------------------------------
            ' Validierung der VK-Me bei Standard
            '------------------------------------------------------
            If rbMeStaffelAktiv_Standard.Checked = True Then

                ' In standard mode a SelectedValue of 0 means no sales unit is chosen. The
                ' "StrgMeVariabel" setting only picks which message text appears; both paths fail
                ' the check.
                If cbVKMe.SelectedValue = 0 Then
                    If subReadBoolean("StrgMeVariabel", "A"c, Nothing) = True Then
                        'Wenn wahr, so ist die Änderung der E-Kund Lager-Me möglich und
                        'die VK-Me wird schon bei fehlender Eingabe der E/L-Me zu diesem Aufzeichnen gemacht!

                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & _
                                            ControlChars.NewLine & _
                                        "Werden EK- und Lager-Me nicht vorgegeben," & _
                                            ControlChars.NewLine & _
                                        "so gilt jeweils die VK-Me" & _
                                            ControlChars.NewLine & ControlChars.NewLine & _
                                        "Bitte den Eintrag kontrollieren!", _
                                    "Kontrolle VK-Mengeneinheit", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        'Wenn falsch, so wird die VK-Me nicht automatisch zugewiesen und man muss dies
                        'bei der Einrichtng des Artikels selbst machen!
                        'Dann kann diese Meldung hier kommen!
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & _
                                            ControlChars.NewLine & ControlChars.NewLine & _
                                        "Bitte den Eintrag kontrollieren!", _
                                    "Kontrolle VK-Mengeneinheit", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    cbVKMe.Focus()
                    Return True

                End If

            Else

                'Existiert ein Datensatz mit "VKMe=TRUE"
                Dim dvStaffel As DataView

                ' In unit-scale mode at least one scale row must be flagged VKMe = True; this is
                ' the same rule fctVKMeVorhanden tests without messages.
                dvStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                dvStaffel.RowFilter = "VKMe = True"

                ' As with the standard combo, the setting only changes the wording of the message.
                If dvStaffel.Count <= 0 Then
                    'der Datensatz aus der MeStaffel mit "VKMe = TRUE" DARF NICHT LEER SEIN!
                    If subReadBoolean("StrgMeVariabel", "A"c, Nothing) = True Then
                        'Wenn wahr, so ist die Änderung der E-Kund Lager-Me möglich und
                        'die VK-Me wird schon bei fehlender Eingabe der E/L-Me zu diesem Aufzeichnen gemacht!

                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & _
                                            ControlChars.NewLine & _
                                        "Werden EK- und Lager-Me nicht vorgegeben," & _
                                            ControlChars.NewLine & _
                                        "so gilt jeweils die VK-Me" & _
                                            ControlChars.NewLine & ControlChars.NewLine & _
                                        "Bitte den Eintrag kontrollieren!", _
                                    "Kontrolle VK-Mengeneinheit", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        'Wenn falsch, so wird die VK-Me nicht automatisch zugewiesen und man muss dies
                        'bei der Einrichtng des Artikels selbst machen!
                        'Dann kann diese Meldung hier kommen!
                        MessageBox.Show("Die Verkaufs-Mengeneinkeit darf nicht leer sein!" & _
                                            ControlChars.NewLine & ControlChars.NewLine & _
                                        "Bitte den Eintrag kontrollieren!", _
                                    "Kontrolle VK-Mengeneinheit", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    cbVKMe.Focus()
                    Return True

                Else
                    'Es ist die normale Situation

                    'Kennzeichnen der MeStaffel als Update für Register "Sonstige"
                    MeStaffel_Update = False
                End If

            End If

            ' Kontrolle der Rabatt-Datumsspanne
            If fctCheckDateMin(dtxbRabattVon.Text) > fctCheckDateMax(dtxbRabattBis.Text) Then
                ' The start and end are compared using the values returned by fctCheckDateMin and
                ' fctCheckDateMax, not the raw text. A start after the end fails, and focus goes
                ' to the start field.
                MessageBox.Show("Das Rabatt-Datum für - Gültig von - ist größer" & ControlChars.NewLine & _
                                "als das Datum für - Gültig Bis -." & _
                                ControlChars.NewLine & ControlChars.NewLine & _
                                " Bitte Start oder Ende anpassen!", _
                                "Ungültige Zeitspanne", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtxbRabattVon.Focus()
                Return True
            End If

            ' Kontrolle der Skonto-Datumsspanne
            If fctCheckDateMin(dtxbSkontoVon.Text) > fctCheckDateMax(dtxbSkontoBis.Text) Then
                ' The same range rule is applied to the cash-discount (Skonto) validity dates.
                MessageBox.Show("Das Skonto-Datum für - Gültig von - ist größer" & ControlChars.NewLine & _
                                "als das Datum für - Gültig Bis -." & _
                                ControlChars.NewLine & ControlChars.NewLine & _
                                " Bitte Start oder Ende anpassen!", _
                                "Ungültige Zeitspanne", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtxbSkontoVon.Focus()
                Return True
            End If

            'Ansonsten ist keine Validierung vorgesehen
            Return False

        Catch ex As Exception
            ' Any exception counts as failed validation: the catch returns True, so nothing is
            ' saved and the form stays open.
            Dim strModul As String = "Validierung"
            Dim strError() As String = {Name, "subValidierung", Err.Number, Err.Description, _
                                        "Fehler bei der Validierung"}

            fctShowMessageError(strError, strModul, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Tests the sales-unit rule from fctValidierung without showing messages or moving focus. It
    ''' returns True when a unit is present and False when it is missing.
    ''' </summary>
    Public Function fctVKMeVorhanden() As Boolean
        'Initialisierung
        fctVKMeVorhanden = False

        If rbMeStaffelAktiv_Standard.Checked = True Then

            ' Exit Function returns the False assigned to the function name above.
            If cbVKMe.SelectedValue = 0 Then
                Exit Function
            Else
                Return True
            End If

        Else

            'Existiert ein Datensatz mit "VKMe=TRUE"
            Dim dvStaffel As DataView

            dvStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
            dvStaffel.RowFilter = "VKMe = True"

            If dvStaffel.Count <= 0 Then
                Exit Function
            Else
                Return True
            End If

        End If

    End Function
#End Region

    ''' <summary>
    ''' Writes dsArtikelSng to the database and mirrors the change into the overview. It returns
    ''' False when the record is stored or when there is nothing to store, and True when the user
    ''' chooses to keep the form open after a conflict. Exceptions other than DBConcurrencyException
    ''' are not caught here and reach the caller.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        'True im Fehlerfall
        'False = Datensatz ist aktualisiert

        Try
            ' Aktualisieren der Datenquelle
            If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") = True Then
                ' The overview is updated only after the adapter has written to the database, so a
                ' failing write leaves dsDatenPool untouched.
                daArtikelSng.Update(dsArtikelSng, "Artikel")

                ' Aktualisieren des Update in "ArtikelMulti" der "ArtDB"
                Select Case strAktion
                    ' All three branches call the same method with no argument, so strAktion alone
                    ' decides what happens to the overview row.
                    Case "EDIT", "NEW"
                        subUpdateArtikelMulti()
                    Case "COPY"
                        subUpdateArtikelMulti()
                    Case "DEL"
                        subUpdateArtikelMulti()
                End Select
            End If

            Return False

        Catch ex As DBConcurrencyException
            ' DataAdapter.Update raises DBConcurrencyException when an update or delete affects no
            ' database row. The handling depends on the action and on a fresh reload through
            ' fctdsArtikelSngFill.
            Select Case strAktion
                Case "NEW"
                    ' After the notice, Exit Function returns the default False, so the form
                    ' closes without an overview row.
                    fctNoIncludeMonitoring()
                    Exit Function

                Case "DEL"
                    ' A reload count of 0 means the record no longer exists in the database; the
                    ' overview row is then removed through the DEL path.
                    If fctdsArtikelSngFill() = 0 Then
                        '  Meldungsanzeige
                        fctDeleteNoRecordMonitoring()

                        ' Aktualisieren
                        subUpdateArtikelMulti()
                    Else
                        ' Meldungsanzeige
                        If fctDeleteChangeRecordMonitoring() = MsgBoxResult.Yes Then
                            ' Aktualisieren
                            subUpdateArtikelMulti(strWert:="EDIT")
                            ' When the record was changed elsewhere, both answers keep the
                            ' overview row and refresh it as EDIT. "Yes" also returns True, so the
                            ' form stays open.
                            Return True
                        Else
                            ' Aktualisieren
                            subUpdateArtikelMulti(strWert:="EDIT")
                        End If

                    End If

                Case "EDIT"
                    ' A reload count of 0 means the record was deleted elsewhere. After the notice
                    ' the overview is refreshed through EDIT, which skips the row if it is
                    ' missing.
                    If fctdsArtikelSngFill() = 0 Then
                        ' Meldungsanzeige
                        fctEditNoRecordMonitoring()

                        ' Aktualisieren
                        subUpdateArtikelMulti()
                    Else
                        If fctEditChangeRecordMonitoring() = MsgBoxResult.Yes Then
                            ' "Yes" keeps the form open without touching the overview; "No"
                            ' refreshes the overview and lets the form close.
                            Return True
                        Else
                            subUpdateArtikelMulti()
                        End If

                    End If

            End Select

        End Try
    End Function

#Region "Buttons OK/Cancel und Tabsteuerung"
    ''' <summary>
    ''' strClose tells FormClosing which path to take. Any value other than "CANCEL", including a
    ''' close from the title bar, takes the OK path.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btnCancel.Click

        strClose = "CANCEL"
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles btnOK.Click

        strClose = "OK"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Decides whether the form may close. Setting e.Cancel = True keeps it open after a failed
    ''' check, a save the user wants to revisit, or an exception. The window settings are saved only
    ''' when the method reaches the end.
    ''' </summary>
    Private Sub frmArtikelSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' On Cancel, answering "Yes" discards the changes, and any other answer validates and
            ' saves. The OK path asks the reverse question.
            If strClose = "CANCEL" Then

                ' Übergibt die Werte aus der Eingabe in die DataView
                bsArtikel.EndEdit()

                ' Abfragen auf Aktualisierung
                If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") = True Then

                    ' Szenario - Aktualisiert abbrechen
                    If fctCancelMonitoring(strAktion, False, False) = MsgBoxResult.Yes Then
                        ' Discards the pending edit, and the form then closes without saving.
                        bsArtikel.CancelEdit()
                    Else

                        ' Validierung
                        If fctValidierung() = True Then
                            ' Validation always runs before saving, so invalid input never reaches
                            ' the adapter.
                            e.Cancel = True
                            Exit Sub
                        End If

                        ' Aktualisiert Datensatz
                        If fctDatenaktualisierung() = True Then
                            ' True from the save means the user chose, after a conflict, to keep
                            ' the form open.
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                End If
            Else

                ' Übergibt die Werte aus der Eingabe in die DataView
                bsArtikel.EndEdit()

                ' Abfragen nach Aktualisierung
                If fctHatGeaendert(dsArtikelSng, "Artikel", strAktion, "") = True Then

                    ' Szenario - Aktualisiert bestätigen
                    If fctOKMonitoring(strAktion, False, False) = MsgBoxResult.Yes Then

                        ' Validierung
                        If fctValidierung() = True Then
                            ' Same order as in the Cancel path: validate first, then save.
                            e.Cancel = True
                            Exit Sub
                        End If

                        ' Aktualisiert Datensatz
                        If fctDatenaktualisierung() = True Then
                            ' Keeps the form open when the save reports a conflict the user wants
                            ' to review.
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        ' Aktualisiert abbrechen
                        bsArtikel.CancelEdit()
                    End If

                Else
                    'Sonderfall = kein Update in den Grunddaten, aber
                    'vielleicht Änderungen der Me-Staffel und diese immer bei NEW,EDIT und COPY??
                    If MeStaffel_Update = True Then
                        ' Even without changes to the article data, a scale change set by
                        ' MeStaffel_Update is validated. This branch only checks the input; it
                        ' does not call fctDatenaktualisierung.
                        If fctValidierung() = True Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                End If
            End If

            'Holen der Positionand size-Regelwerte des Froms und schreiben in den Settings
            subSchreibenSettings()

        Catch ex As Exception
            ' Any exception keeps the form open after the error message, so the user can retry or
            ' cancel.
            Dim strModul As String = "Speichern"
            Dim strError() As String = {Name, "frmArtikelSng_FormClosing", Err.Number, Err.Description, _
                                        "Fehler beim Speichern des Datensatzes"}

            fctShowMessageError(strError, strModul, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            e.Cancel = True
        End Try
    End Sub
#End Region


#Region "Funktionen in einzelnen Registerkarten"

#Region "ComboBoxChanged im Register 1"
    ''' <summary>
    ''' The discounts are switched on or off first, and the grids are then set up for the new
    ''' discount type; the grid setup follows the activation.
    ''' </summary>
    Private Sub cbRabattArt_SelectedValueChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) _
                                                 Handles cbRabattArt.SelectedValueChanged
        'Aktvivierung/Deaktivierung der Rabatte
        subArtikelRabatte_Aktiv()

        'Aktivierung der jeweils einzelnen Datagridview entsprechend der
        'FK_RABATT_ART_NR aus der Tabelle "ArtikelRabatte"
        subSettingsAlleDGV()

    End Sub

    ''' <summary>
    ''' After the grids are set up for the new basis, the unit column header is adjusted.
    ''' </summary>
    Private Sub cbRabattBasis_SelectedValueChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) _
                                                   Handles cbRabattBasis.SelectedValueChanged

        'Aktivierung der jeweils einzelnen Datagridview entsprechend der
        'FK_RABATT_ART_NR aus der Tabelle "ArtikelRabatte"
        subSettingsAlleDGV()

        'Korrigieren der Spalte "ME" der DataGridView "dgvArtikelRabatte"
        'im Register "Rabatte"
        'Check ob die ME hier entfallen muss, oder nicht!
        'Die ME unterscheidet sich je nach Rabattbasis und fehlt
        If cbRabattBasis.SelectedValue <> 1 Then
            ' Only discount basis 1 shows the "ME" heading on the unit column; every other basis
            ' leaves the header blank.
            dgvArtikelRabatte.Columns("AR_ME").HeaderText = ""
        Else
            ' mit Nennung der ME war bis Mitte Februar 2014 standard
            dgvArtikelRabatte.Columns("AR_ME").HeaderText = "ME"
        End If

    End Sub
#End Region

#End Region
End Class
