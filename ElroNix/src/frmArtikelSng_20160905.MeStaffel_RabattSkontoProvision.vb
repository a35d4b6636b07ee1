' Manages the quantity-unit tiers of an article and the date ranges for discount, cash discount
' and commission on the article form. lbxZu lists the units assigned to the article and lbxVon the
' units still available, while bsMeStaffel binds the current MeStaffel row to the amount fields,
' unit combo boxes and the three VK/EK/Lager flag check boxes. Edits are written through
' daMeStaffel by subMeStaffelUpdate, which on a concurrency conflict reloads the lists and
' rebuilds every binding. The flag handlers allow each flag on only one unit, the name held in
' strMeStaffel links the list selection to the bound row, and the date pickers mirror their text
' boxes and write straight into the current bsArtikel row. Option Compare Text makes the string
' comparisons with = and <> here ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft
Imports System
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.Security.Cryptography
Imports System.Char
Imports Microsoft.Reporting.WinForms.ReportDataSource
Imports Microsoft.Reporting.WinForms
Imports myDateTextBox

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

#Region "Nachbehandlung ArtikelStaffel"

    ''' <summary>
    ''' Saves pending MeStaffel changes, and is called after a unit is removed and when focus leaves
    ''' the right panel. EndEdit must run first so that values still held in the bound controls
    ''' reach the DataRow; otherwise HasChanges could be False and the edit would be lost.
    ''' </summary>
    Public Sub subMeStaffelUpdate()
        'Quelle: http://articles.sitepoint.com/article/master-detail-data-forms

        ' Update
        Me.bsMeStaffel.EndEdit()
        ' Without changes no database call is made, and MeStaffel_Update is left as it was.
        If Me.dsMeStaffel.HasChanges Then
            Try
                ' The adapter sends an insert, update or delete for each changed row of the
                ' "MeStaffel" table, so a row removed with RemoveCurrent is deleted in the
                ' database here.
                Me.daMeStaffel.Update(Me.dsMeStaffel, "MeStaffel")
                MeStaffel_Update = True
            Catch cex As DBConcurrencyException
                ' The user can decide whether to reload the
                ' record, with changes, or to replace it with
                ' the user's own changes.  For now, we'll just
                ' display a message.
                MessageBox.Show("Die Staffel-Daten für " & strMeStaffel & " wurden bereits von einem " & vbCrLf & "anderen Anwender verändert!" & vbCrLf & vbCrLf & "Daten für " & strMeStaffel & " werden jetzt angepasst!", "Zugriffs-Konflikt", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' On a conflict the local state is thrown away: both lists and the dataset are
                ' emptied and then refilled for the same article through subListBoxen with
                ' intArtikelIdent.
                lbxVon.Items.Clear()
                lbxZu.Items.Clear()

                ' clear the dataset
                dsMeStaffel.Clear()

                ' reload the listboxen
                subListBoxen(intArtikelIdent)

                ' Each control has its old bindings cleared before it is bound again, because
                ' adding a second binding for the same property of one control raises an
                ' exception. DataSource is set between BeginUpdate and EndUpdate so the list is
                ' not redrawn for each property change, and SelectedValue is then bound to the
                ' unit column of the tier row.
                cbFlaecheMeIdent.DataBindings.Clear()
                With cbFlaecheMeIdent
                    .BeginUpdate()
                    .DisplayMember = "MeBezeichnungKurz"
                    .ValueMember = "MeIdent"
                    .DataSource = dsCrossRefArtikel.Tables("MeFlaeche")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsMeStaffel, "FlaecheMeIdent")
                End With
                ' If the bound MeIdent matches no entry of the lookup table, the combo box falls
                ' back to its first entry. The same rule is used for the four combo boxes below.
                If cbFlaecheMeIdent.SelectedIndex = -1 Then cbFlaecheMeIdent.SelectedIndex = 0

                cbGewichtMeIdent.DataBindings.Clear()
                With cbGewichtMeIdent
                    .BeginUpdate()
                    .DisplayMember = "MeBezeichnungKurz"
                    .ValueMember = "MeIdent"
                    .DataSource = dsCrossRefArtikel.Tables("MeGewicht")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsMeStaffel, "GewichtMeIdent")
                End With
                If cbGewichtMeIdent.SelectedIndex = -1 Then cbGewichtMeIdent.SelectedIndex = 0

                cbVolumenMeIdent.DataBindings.Clear()
                With cbVolumenMeIdent
                    .BeginUpdate()
                    .DisplayMember = "MeBezeichnungKurz"
                    .ValueMember = "MeIdent"
                    .DataSource = dsCrossRefArtikel.Tables("MeVolumen")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsMeStaffel, "VolumenMeIdent")
                End With
                If cbVolumenMeIdent.SelectedIndex = -1 Then cbVolumenMeIdent.SelectedIndex = 0

                cbAnzahlMeIdent.DataBindings.Clear()
                With cbAnzahlMeIdent
                    .BeginUpdate()
                    .DisplayMember = "MeBezeichnungKurz"
                    .ValueMember = "MeIdent"
                    .DataSource = dsCrossRefArtikel.Tables("MeAlle")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdent")
                End With
                If cbAnzahlMeIdent.SelectedIndex = -1 Then cbAnzahlMeIdent.SelectedIndex = 0

                cbAnzahlMeIdentPro.DataBindings.Clear()
                With cbAnzahlMeIdentPro
                    .BeginUpdate()
                    .DisplayMember = "MeBezeichnungKurz"
                    .ValueMember = "MeIdent"
                    .DataSource = dsCrossRefArtikel.Tables("MeAnzahlPro")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdentPro")
                End With
                If cbAnzahlMeIdentPro.SelectedIndex = -1 Then cbAnzahlMeIdentPro.SelectedIndex = 0

                ' The number fields and the flag check boxes are rebound the same way, Text to the
                ' numeric columns and Checked to the Boolean flag columns.
                _03nbFlaeche.DataBindings.Clear()
                _03nbFlaeche.DataBindings.Add("Text", bsMeStaffel, "Flaeche")

                _03nbGewicht.DataBindings.Clear()
                _03nbGewicht.DataBindings.Add("Text", bsMeStaffel, "Gewicht")

                _03nbVolumen.DataBindings.Clear()
                _03nbVolumen.DataBindings.Add("Text", bsMeStaffel, "Volumen")

                _03nbAnzahl.DataBindings.Clear()
                _03nbAnzahl.DataBindings.Add("Text", bsMeStaffel, "Anzahl")

                chbVKMe.DataBindings.Clear()
                chbVKMe.DataBindings.Add("Checked", bsMeStaffel, "VKMe")

                chbEKMe.DataBindings.Clear()
                chbEKMe.DataBindings.Add("Checked", bsMeStaffel, "EKMe")

                chbLagerMe.DataBindings.Clear()
                chbLagerMe.DataBindings.Add("Checked", bsMeStaffel, "LagerMe")

                ' After the reload the row shown is moved back to the unit whose name was in
                ' strMeStaffel, which MeStaffelFelder_GotFocus sets. The name is turned into its
                ' MeIdent through the MeAlleLBox table, and that same name is selected again in
                ' lbxZu.
                Dim dt As DataTable
                dt = dsCrossRefArtikel.Tables("MeAlleLBox")
                If lbxZu.Items.Count > 0 Then
                    ' set again the current row
                    Me.bsMeStaffel.Position = Me.bsMeStaffel.Find("MeIdent", fctLookupMeIdent(dt, strMeStaffel))
                    ' select item in listbox
                    lbxZu.SelectedItem = strMeStaffel
                End If

            Catch ex As Exception
                ' fctShowMessageError(part, title, buttons, icon, defaultButton)

                Dim title As String = "Speichern MeStaffel"
                ' The error text is passed as five parts in a fixed order: form name, method name,
                ' error number, error description and a readable message. Every handler in this
                ' class builds it the same way for fctShowMessageError.
                Dim part() As String = {Me.Name, "subMeStaffelUpdate", CStr(Err.Number), Err.Description,
                "Fehler beim Speichern der Staffel-Daten"}
                fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected unit from lbxZu back to lbxVon and deletes its tier row. RemoveCurrent
    ''' deletes the row that bsMeStaffel has as current, so this relies on the current row belonging
    ''' to the unit selected in lbxZu.
    ''' </summary>
    Private Sub btnMeEntfernen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMeEntfernen.Click
        ' Mengeneinheit aus Staffel entfernen

        Try
            Dim dt As DataTable
            Dim strMengeneinheit As String
            Dim intItemNr As Integer

            ' Nothing happens when the list is empty or no entry is selected, apart from the field
            ' enabling at the end.
            If lbxZu.Items.Count > 0 AndAlso lbxZu.SelectedItem IsNot Nothing Then

                dt = dsCrossRefArtikel.Tables("MeAlleLBox")
                bsMeStaffel.RemoveCurrent()

                ' prüfen, ob Datensatz verändert wurde --> commit()
                bsMeStaffel.EndEdit()

                ' The name is added to lbxVon before it is removed from lbxZu, because removing it
                ' first would clear SelectedItem. Items.Remove takes out the first entry equal to
                ' that string.
                lbxVon.Items.Add(lbxZu.SelectedItem.ToString())
                lbxZu.Items.Remove(lbxZu.SelectedItem.ToString())

                ' The delete is saved at once instead of waiting for the panel to lose focus.
                subMeStaffelUpdate()

                ' After the removal another row is current; its name is looked up so that lbxZu
                ' shows the same unit. FindStringExact matches the whole name, so the entry with
                ' exactly that name is selected.
                If lbxZu.Items.Count > 0 Then
                    ' set again the current row
                    strMengeneinheit = fctLookupMeBezeichnung(dt, bsMeStaffel.Current("MeIdent"))
                    ' get Item number
                    intItemNr = lbxZu.FindStringExact(strMengeneinheit)
                    ' select Item in listbox
                    lbxZu.SetSelected(intItemNr, True)
                End If

            End If

            ' Runs on every click, so the fields are disabled as soon as the last unit has been
            ' removed.
            subMeFelderAktiv()

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Entfernen Mengeneinheit"
            Dim part() As String = {Me.Name, "btnMeEntfernen_Click", CStr(Err.Number), Err.Description,
            "Fehler beim Entfernen einer Mengen-Einheit"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the MeIdent of the first row in dt whose MeBezeichnung equals the given name. Single
    ''' quotes are doubled so that a name containing an apostrophe stays one string literal in the
    ''' filter: a name a'b gives the filter MeBezeichnung = 'a''b'.
    ''' </summary>
    Public Function fctLookupMeIdent(ByVal dt As DataTable, ByVal strMeBezeichnung As String) As Integer
        ' Ermittlung der Ident für eine ausgewählte Mengeneinheit-Bezeichnung
        ' Quelle: http://www.codeproject.com/Articles/28476/The-Basics-of-Data-Table

        Dim intMeIdent As Integer

        Try
            Dim strQuery As String = "MeBezeichnung = '" & Replace(strMeBezeichnung, "'", "''") & "'"
            ' Select returns an empty array when no row matches. Reading element 0 then throws,
            ' the error is shown, and the function returns 0, the default of intMeIdent.
            Dim drMeIdent() As DataRow = dt.Select(strQuery)

            intMeIdent = drMeIdent(0)("MeIdent")

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Ermittlung Me-Kennung"
            Dim part() As String = {Me.Name, "fctLookupMeIdent", CStr(Err.Number), Err.Description,
            "Fehler beim Ermitteln der Me-Kennung"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

        ' Return value
        Return intMeIdent

    End Function

    ''' <summary>
    ''' Returns the MeBezeichnung of the row whose primary key equals intIdent. Rows.Find only works
    ''' when dt has a primary key. When no row matches, Find returns Nothing, the column access
    ''' throws, and the result stays String.Empty after the error message.
    ''' </summary>
    Public Function fctLookupMeBezeichnung(ByVal dt As DataTable, ByVal intIdent As Integer) As String
        ' Ermittlung der Mengeneinheit-Bezeichnung für eine ausgewählte Mengeneinheit-Ident
        ' Quelle: http://www.codeproject.com/Articles/28476/The-Basics-of-Data-Table

        Dim strMeBezeichnung As String = String.Empty

        Try
            Dim dr As DataRow = Nothing

            ' Find a row from dt by Primary Key using Find
            dr = dt.Rows.Find(intIdent)

            ' Retrieve a column
            strMeBezeichnung = dr("MeBezeichnung")

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Ermittlung Me-Bezeichnung"
            Dim part() As String = {Me.Name, "fctLookupMeBezeichnung", CStr(Err.Number), Err.Description,
            "Fehler beim Ermitteln der Me-Bezeichnung"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

        ' Return value
        Return strMeBezeichnung

    End Function

    ''' <summary>
    ''' Lets only one unit of the tier carry the sales flag. The check runs only when Start equals 1
    ''' and lbxZu has entries, and only when the box is being checked, so clearing it is always
    ''' allowed.
    ''' </summary>
    Private Sub chbVKMe_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbVKMe.CheckedChanged
        ' nur wenn keiner anderen Mengeneinheit die Kennung VK zugeordnet wurde

        Try
            If Start = 1 And lbxZu.Items.Count > 0 Then
                If chbVKMe.Checked Then

                    Dim dt As DataTable
                    dt = dsCrossRefArtikel.Tables("MeAlleLBox")

                    Dim intIdent As Integer
                    Dim dvMeStaffel As DataView

                    ' The selected unit is turned into its MeIdent, and a fresh DataView over
                    ' MeStaffel keeps only other units that already have VKMe set. By default a
                    ' DataView does not show deleted rows, so a unit just removed does not block
                    ' the flag.
                    If lbxZu.SelectedItem.ToString.Length > 0 Then
                        intIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString())
                        dvMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                        dvMeStaffel.RowFilter = "VKMe = True AND MeIdent <> " & intIdent

                        ' Example: if units with ident 3 and 7 are assigned and 7 already has
                        ' VKMe, checking the box on unit 3 uses the filter "VKMe = True AND
                        ' MeIdent <> 3", which finds the row of 7, so the box is cleared again and
                        ' the message names that unit. The loop keeps only the text of the last
                        ' matching row.
                        If dvMeStaffel.Count > 0 Then
                            Dim strMengeneinheit As String = Nothing

                            'Loop through the DataView
                            Dim rowView As DataRowView
                            For Each rowView In dvMeStaffel
                                strMengeneinheit = modFunktionen.fctMengeneinheitText(rowView("MeIdent"), True)
                            Next

                            ' Setting Checked to False raises this handler again, but then the
                            ' Checked test fails, so it does not recurse further.
                            chbVKMe.Checked = False
                            MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf &
                                            "bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf &
                                                "Bitte die Kennung unter >> " & strMengeneinheit & " << zunächst entfernen!", "Kontrolle Verkaufs-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Else
                        MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            End If

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Kontrolle CheckBox VK"
            Dim part() As String = {Me.Name, "chbVKMe_CheckedChanged", CStr(Err.Number), Err.Description,
            "Fehler bei der Kontrolle der CheckBox für VK"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


        End Try

    End Sub

    ''' <summary>
    ''' Same single-owner rule as chbVKMe_CheckedChanged, applied to the purchase flag column EKMe.
    ''' </summary>
    Private Sub chbEKMe_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbEKMe.CheckedChanged
        ' nur wenn keiner anderen Mengeneinheit die Kennung EK zugeordnet wurde

        Try
            If Start = 1 And lbxZu.Items.Count > 0 Then
                If chbEKMe.Checked Then

                    Dim dt As DataTable
                    dt = dsCrossRefArtikel.Tables("MeAlleLBox")

                    Dim intIdent As Integer
                    Dim dvMeStaffel As DataView

                    If lbxZu.SelectedItem.ToString.Length > 0 Then
                        intIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString())
                        dvMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                        ' Only rows of other units with EKMe already set are kept; the current
                        ' unit's own row is left out through its MeIdent.
                        dvMeStaffel.RowFilter = "EKMe = True AND MeIdent <> " & intIdent

                        If dvMeStaffel.Count > 0 Then
                            Dim strMengeneinheit As String = Nothing

                            'Loop through the DataView
                            Dim rowView As DataRowView
                            For Each rowView In dvMeStaffel
                                strMengeneinheit = modFunktionen.fctMengeneinheitText(rowView("MeIdent"), True)
                            Next

                            chbEKMe.Checked = False
                            MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf &
                                            "bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf &
                                                "Bitte die Kennung unter >> " & strMengeneinheit & " << zunächst entfernen!", "Kontrolle Einkaufs-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If
                    Else
                        MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Kontrolle CheckBox EK"
            Dim part() As String = {Me.Name, "chbEKMe_CheckedChanged", CStr(Err.Number), Err.Description,
            "Fehler bei der Kontrolle der CheckBox für EK"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


        End Try

    End Sub

    ''' <summary>
    ''' Same single-owner rule, applied to the stock flag column LagerMe.
    ''' </summary>
    Private Sub chbLagerMe_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbLagerMe.CheckedChanged
        ' nur wenn keiner anderen Mengeneinheit die Kennung Lager zugeordnet wurde

        Try
            If Start = 1 And lbxZu.Items.Count > 0 Then
                If chbLagerMe.Checked Then

                    Dim dt As DataTable
                    dt = dsCrossRefArtikel.Tables("MeAlleLBox")

                    Dim intIdent As Integer
                    Dim dvMeStaffel As DataView

                    If lbxZu.SelectedItem.ToString.Length > 0 Then
                        intIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString())
                        dvMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
                        ' A match means another unit already owns the stock flag, so the new check
                        ' is undone below.
                        dvMeStaffel.RowFilter = "LagerMe = True AND MeIdent <> " & intIdent

                        If dvMeStaffel.Count > 0 Then
                            Dim strMengeneinheit As String = Nothing

                            'Loop through the DataView
                            Dim rowView As DataRowView
                            For Each rowView In dvMeStaffel
                                strMengeneinheit = modFunktionen.fctMengeneinheitText(rowView("MeIdent"), True)
                            Next

                            chbLagerMe.Checked = False
                            MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf &
                                            "bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf &
                                                "Bitte die Kennung unter >> " & strMengeneinheit & " << zunächst entfernen!", "Kontrolle Lager-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Else
                        MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            End If

        Catch ex As Exception
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Kontrolle CheckBox Lager"
            Dim part() As String = {Me.Name, "chbLagerMe_CheckedChanged", CStr(Err.Number), Err.Description,
            "Fehler bei der Kontrolle der CheckBox für Lager"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


        End Try

    End Sub

    ''' <summary>
    ''' Saves the tier as soon as focus leaves the right-hand panel. The Start = 1 test, also used
    ''' by the check-box handlers, means no save is triggered while that flag has another value.
    ''' </summary>
    Private Sub scMeStaffelRechts_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles scMeStaffelRechts.Leave

        Try
            If Start = 1 Then
                ' CommitEdit
                subMeStaffelUpdate()
            End If
        Catch ex As Exception
            ' Fehlerbehandlung
            ' fctShowMessageError(part, title, buttons, icon, defaultButton)

            Dim title As String = "Speichern MeStaffel"
            Dim part() As String = {Me.Name, "scMeStaffelRechts_Leave", CStr(Err.Number), Err.Description,
            "Fehler beim Speichern des Satzes"}
            fctShowMessageError(part, title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the tier input fields based on how many units are assigned, unless
    ''' strAktion is "DEL" (in any case). With exactly one unit the fields are enabled, with none
    ''' they are disabled, and with two or more their state is left unchanged.
    ''' </summary>
    Public Sub subMeFelderAktiv()

        If strAktion <> "DEL" Then
            If lbxZu.Items.Count = 1 Then

                chbVKMe.Enabled = True
                ' The sales flag is always enabled. EK and Lager are disabled unless the setting
                ' "StrgMeVariabel" reads True; when it does, they keep their current Enabled
                ' state, because this branch does not enable them.
                If Not modSettings.subReadBoolean("StrgMeVariabel", "A"c, Nothing) Then
                    chbEKMe.Enabled = False
                    chbLagerMe.Enabled = False
                End If
                _03nbFlaeche.Enabled = True
                _03nbGewicht.Enabled = True
                _03nbVolumen.Enabled = True
                _03nbAnzahl.Enabled = True

                cbFlaecheMeIdent.Enabled = True
                cbGewichtMeIdent.Enabled = True
                cbVolumenMeIdent.Enabled = True
                cbAnzahlMeIdent.Enabled = True
                cbAnzahlMeIdentPro.Enabled = True

                ' Each successful Focus call raises GotFocus on that field, so
                ' MeStaffelFelder_GotFocus stores the name of the selected unit before focus goes
                ' back to lbxZu.
                _03nbFlaeche.Focus()
                _03nbGewicht.Focus()
                _03nbVolumen.Focus()
                _03nbAnzahl.Focus()

                lbxZu.Focus()

            ElseIf lbxZu.Items.Count = 0 Then

                chbVKMe.Enabled = False
                chbEKMe.Enabled = False
                chbLagerMe.Enabled = False
                _03nbFlaeche.Enabled = False
                _03nbGewicht.Enabled = False
                _03nbVolumen.Enabled = False
                _03nbAnzahl.Enabled = False

                cbFlaecheMeIdent.Enabled = False
                cbGewichtMeIdent.Enabled = False
                cbVolumenMeIdent.Enabled = False
                cbAnzahlMeIdent.Enabled = False
                cbAnzahlMeIdentPro.Enabled = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the name of the unit selected in lbxZu whenever any tier field gets focus.
    ''' subMeStaffelUpdate uses strMeStaffel in its conflict message and to find the row again after
    ''' reloading.
    ''' </summary>
    Private Sub MeStaffelFelder_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles _
        chbVKMe.GotFocus,
        chbEKMe.GotFocus,
        cbFlaecheMeIdent.GotFocus,
        cbAnzahlMeIdent.GotFocus,
        cbVolumenMeIdent.GotFocus,
        cbGewichtMeIdent.GotFocus,
        cbAnzahlMeIdentPro.GotFocus,
        _03nbFlaeche.GotFocus,
        _03nbAnzahl.GotFocus,
        _03nbVolumen.GotFocus,
        _03nbGewicht.GotFocus,
        chbLagerMe.GotFocus

        strMeStaffel = lbxZu.SelectedItem.ToString()

    End Sub

    Public Sub subMeStaffel_MeChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)

    End Sub

#End Region

#Region "Register Zusatzdaten"

    ''' <summary>
    ''' Each of the three check boxes runs the same routine, so all three date groups are refreshed
    ''' whichever one changed.
    ''' </summary>
    Private Sub chbRabatt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbRabatt.CheckedChanged

        subRabatt_Skonto_Provision()

    End Sub

    Private Sub chbSkonto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbSkonto.CheckedChanged

        subRabatt_Skonto_Provision()

    End Sub

    Private Sub chbProvision_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbProvision.CheckedChanged

        subRabatt_Skonto_Provision()

    End Sub

    ''' <summary>
    ''' Enables the from/to text boxes and date pickers of each group only while its check box is
    ''' checked. Then every text box holding a valid date is copied into its picker. This can raise
    ''' the picker's ValueChanged handler, which writes the date into the current article row.
    ''' </summary>
    Public Sub subRabatt_Skonto_Provision()

        dtxbRabattVon.Enabled = chbRabatt.Checked
        dtxbRabattBis.Enabled = chbRabatt.Checked
        dtpRabattVon.Enabled = chbRabatt.Checked
        dtpRabattBis.Enabled = chbRabatt.Checked

        dtxbSkontoVon.Enabled = chbSkonto.Checked
        dtxbSkontoBis.Enabled = chbSkonto.Checked
        dtpSkontoVon.Enabled = chbSkonto.Checked
        dtpSkontoBis.Enabled = chbSkonto.Checked

        dtxbProvisionVon.Enabled = chbProvision.Checked
        dtxbProvisionBis.Enabled = chbProvision.Checked
        dtpProvisionVon.Enabled = chbProvision.Checked
        dtpProvisionBis.Enabled = chbProvision.Checked

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbRabattVon.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpRabattVon.Value = dtxbRabattVon.DBValue
        End If

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbRabattBis.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpRabattBis.Value = dtxbRabattBis.DBValue
        End If

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbSkontoVon.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpSkontoVon.Value = dtxbSkontoVon.DBValue
        End If

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbSkontoBis.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpSkontoBis.Value = dtxbSkontoBis.DBValue
        End If

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbProvisionVon.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpProvisionVon.Value = dtxbProvisionVon.DBValue
        End If

        ' Prüfen, ob Me-Textfeld gültiges Datum enthält
        If IsDate(dtxbProvisionBis.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpProvisionBis.Value = dtxbProvisionBis.DBValue
        End If


    End Sub

#End Region

#Region "subMultiArtikelRechtsWindowToFront"

    ''' <summary>
    ''' A right click on a data row makes that row current in the binding source, so code that runs
    ''' after the click reads that row instead of the one selected before. A click on the column
    ''' header has RowIndex -1 and is ignored.
    ''' </summary>
    Private Sub dgvArtikelVarianten_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvArtikelVarianten.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsZusatzArtikelVarianten.Position = e.RowIndex

        End If
    End Sub

    ''' <summary>
    ''' Same right-click rule for the stock grid, which positions bsZusatzLager.
    ''' </summary>
    Private Sub dgvLager_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvLager.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsZusatzLager.Position = e.RowIndex

        End If
    End Sub

    ''' <summary>
    ''' Same rule for the notes grid and bsNotizenMultiArtikel.
    ''' </summary>
    Private Sub dgvNotizen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvNotizen.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsNotizenMultiArtikel.Position = e.RowIndex

        End If
    End Sub

    ''' <summary>
    ''' Same rule for the standard price grid and bsArtikelPreiseStd.
    ''' </summary>
    Private Sub dgvArtikelPreiseStd_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvArtikelPreiseStd.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsArtikelPreiseStd.Position = e.RowIndex

        End If

    End Sub

    ''' <summary>
    ''' Same rule for the discount grid and bsArtikelRabatteMulti.
    ''' </summary>
    Private Sub dgvArtikelRabatte_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvArtikelRabatte.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsArtikelRabatteMulti.Position = e.RowIndex

        End If

    End Sub

    ''' <summary>
    ''' Same rule for the customer price grid and bsKundenPreiseMultiArtikel.
    ''' </summary>
    Private Sub dgvKundenpreise_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvKundenPreise.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsKundenPreiseMultiArtikel.Position = e.RowIndex

        End If

    End Sub

    ''' <summary>
    ''' Same rule for the special price grid and bsSonderPreiseMulti.
    ''' </summary>
    Private Sub dgvSonderPreise_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvSonderPreise.CellMouseDown
        ' set datarowindex to rowindex
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsSonderPreiseMulti.Position = e.RowIndex

        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

#End Region

#Region "Datum Rabatt / Skonto / Provision"

    ''' <summary>
    ''' When the picker's value changes, the date is copied into the text box and also set directly
    ''' on the current article row. Current is a DataRowView indexed by column name, so the article
    ''' record gets the value whether or not the text box is bound.
    ''' </summary>
    Private Sub dtpRabattVon_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpRabattVon.ValueChanged
        ' Changed date in date control to text control

        dtxbRabattVon.DBValue = dtpRabattVon.Value
        ' This assumes bsArtikel has a current row. Writing the column starts an edit on that row,
        ' which is kept until the binding source ends the edit.
        bsArtikel.Current("ArtikelrabattVon") = dtpRabattVon.Value

    End Sub

    Private Sub dtpRabattBis_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpRabattBis.ValueChanged
        ' Changed date in date control to text control

        dtxbRabattBis.DBValue = dtpRabattBis.Value
        bsArtikel.Current("ArtikelrabattBis") = dtpRabattBis.Value

    End Sub

    ''' <summary>
    ''' When the user leaves the text box with a valid date, the picker is updated from it. Its
    ''' ValueChanged handler then writes the date into ArtikelrabattVon. If the text is not a date,
    ''' both the picker and the row are left unchanged.
    ''' </summary>
    Private Sub dtxbRabattVon_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtxbRabattVon.LostFocus

        ' Prüfen, ob gültiges Datum enthalten
        If IsDate(dtxbRabattVon.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpRabattVon.Value = dtxbRabattVon.DBValue
        End If

    End Sub

    ''' <summary>
    ''' Same text-to-picker transfer for the end date of the discount. The picker handler above then
    ''' writes ArtikelrabattBis.
    ''' </summary>
    Private Sub dtxbRabattBis_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtxbRabattBis.LostFocus

        ' Prüfen, ob gültiges Datum enthalten
        If IsDate(dtxbRabattBis.Text) Then
            ' Datum in Datumsfeld übertragen
            dtpRabattBis.Value = dtxbRabattBis.DBValue
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the cash-discount start date from the picker into its text box and into the
    ''' SkontoVon column of the current article row.
    ''' </summary>
    Private Sub dtpSontoVon_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpSkontoVon.ValueChanged
        ' Changed date in date control to text control

        dtxbSkontoVon.DBValue = dtpSkontoVon.Value
        bsArtikel.Current("SkontoVon") = dtpSkontoVon.Value

    End Sub

#End Region


End Class
