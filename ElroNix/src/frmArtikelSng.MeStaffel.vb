' Keeps the list of units of measure attached to one article, using two list boxes: lbxVon holds
' the units still available and lbxZu holds the assigned ones, each shown by its MeBezeichnung
' text. Moving a name between the boxes adds or removes a row in the MeStaffel table of
' dsMeStaffel, and the edit fields, combo boxes and check boxes are bound to the current row
' through bsMeStaffel. Each change is written at once by subMeStaffelUpdate through daMeStaffel.
' If that write hits a concurrency conflict, the data is reloaded and every binding is rebuilt.
' The VKMe, EKMe and LagerMe flags may each be set on only one assigned unit. Option Compare Text
' makes the string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports NumericBox
Imports System.ComponentModel
Imports NullableDateTimePicker
Imports myDateTextBox
Imports Microsoft.Reporting.WinForms
Partial Public Class frmArtikelSng
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Moves the selected name from lbxVon to lbxZu and adds a matching MeStaffel row for
	''' intArtikelIdent. The row has zero quantities, zero unit references and all flags cleared.
	''' MeIdent, SRFGruppe and SRF come from the MeAlleLBox row found by name. If the name has no
	''' row there, the unit is reported as inactive and nothing is moved.
	''' </summary>
	Private Sub btnMeHinzu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeHinzu.Click
		Try
			If lbxVon.SelectedIndex >= 0 Then
				Dim dvMeStaffel = New DataView(dsMeStaffel.Tables("MeStaffel"))
				Dim intMeStaffel = dvMeStaffel.Count
				Dim dvLookUp = New DataView(dsCrossRefArtikel.Tables("MeAlleLBox"))
				dvLookUp.Sort = "MeBezeichnung"
				' DataView.Find searches the sort key, so the sort on MeBezeichnung must be set
				' first. It returns the row index, or -1 when no row matches.
				Dim intIndexLookUp = dvLookUp.Find(lbxVon.SelectedItem.ToString)
				If intIndexLookUp <> -1 Then
					Dim dt = dsMeStaffel.Tables("MeStaffel")
					Dim dtr = dt.NewRow()
					With dtr
						.Item("ArtikelIdent") = intArtikelIdent
						.Item("MeIdent") = dvLookUp(intIndexLookUp)("MeIdent")
						' Position is the row count plus one, times ten, with 10 for an empty table. For
						' example, 3 existing rows give 40.
						.Item("Position") = (intMeStaffel + 1) * 10
						.Item("SRFGruppe") = dvLookUp(intIndexLookUp)("SRFGruppe")
						.Item("SRF") = dvLookUp(intIndexLookUp)("SRF")
						.Item("Anzahl") = 0.0
						.Item("AnzahlMeIdent") = 0
						.Item("AnzahlMeIdentPro") = 0
						.Item("Gewicht") = 0.0
						.Item("GewichtMeIdent") = 0
						.Item("Volumen") = 0.0
						.Item("VolumenMeIdent") = 0
						.Item("Flaeche") = 0.0
						.Item("FlaecheMeIdent") = 0
						.Item("VKMe") = False
						.Item("EKMe") = False
						.Item("BasisMe") = False
						.Item("LagerMe") = False
					End With
					dt.Rows.Add(dtr)
					dtr.EndEdit()
					' The name is added and selected in lbxZu before it is removed from lbxVon,
					' because the removal needs lbxVon.SelectedItem still in place. Selecting it
					' raises lbxZu_Click, which moves bsMeStaffel to the new row.
					lbxZu.Items.Add(lbxVon.SelectedItem.ToString)
					Dim strIndex = lbxVon.SelectedItem.ToString
					Dim intIndex = lbxZu.FindStringExact(strIndex)
					lbxZu.SetSelected(intIndex, True)
					lbxVon.Items.Remove(lbxVon.SelectedItem.ToString)
					bsMeStaffel.MoveLast()
					' Giving each bound field focus in turn runs MeStaffelFelder_GotFocus, which
					' copies the selected name into strMeStaffel. subMeStaffelUpdate needs that
					' value if the save below meets a conflict.
					_03nbFlaeche.Focus()
					_03nbGewicht.Focus()
					_03nbVolumen.Focus()
					_03nbAnzahl.Focus()
					lbxZu.Focus()
					subMeStaffelUpdate()
					subMeSetzenAusListBox()
				Else
					Dim strMeldung = "Mengeneinheit ist nicht mehr aktiv"
					MessageBox.Show(strMeldung, "Status Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			Else
				Dim strMeldung = "Bitte Mengeneinheit zur Übertragung selektieren"
				MessageBox.Show(strMeldung, "Selektion Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
			' Runs whether or not a unit was moved, so the enabled state of the fields always
			' matches the number of units in lbxZu.
			subMeFelderAktiv()
		Catch ex As Exception
			Dim strT = "Hinzufügen Me in Bearbeitungsbereich"
			Dim strFehler() As String = {Name, "btnMeHinzu_Click", CStr(Err.Number), Err.Description, "Fehler bei Hinzufügen einer Mengeneinheit in den Bearbeitungsraum"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' Wired to SelectedValueChanged rather than Click. It puts bsMeStaffel on the MeStaffel row
	''' whose MeIdent belongs to the selected name, fills cbAnzahlMeIdent and then saves. Any
	''' exception, for example when lbxZu has items but none is selected, is discarded without a
	''' message.
	''' </summary>
	Private Sub lbxZu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxZu.SelectedValueChanged
		Try
			Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
			If lbxZu.Items.Count > 0 Then
				bsMeStaffel.Position = bsMeStaffel.Find("MeIdent", _
				fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString))
			End If
			subMeSetzenAusListBox()
			subMeStaffelUpdate()
		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Acts only when Start = 1. If cbAnzahlMeIdent still holds 0, which is the value new rows
	''' receive, it is set to the MeIdent of the unit selected in lbxZu, looked up in the MeAlle
	''' table. If the name is not found, it stays 0. In either case the combo is then locked as a
	''' simple, disabled box.
	''' </summary>
	Public Sub subMeSetzenAusListBox()
		Try
			If Start = 1 Then
				If cbAnzahlMeIdent.SelectedValue = 0 Then
					Dim intMeIdent As Integer = 0
					Dim dvLookUp = New DataView(dsCrossRefArtikel.Tables("MeAlle"))
					dvLookUp.Sort = "MeBezeichnung"
					Dim intIndexLookUp = dvLookUp.Find(lbxZu.SelectedItem)
					If intIndexLookUp <> -1 Then
						intMeIdent = dvLookUp(intIndexLookUp)("MeIdent")
					End If
					cbAnzahlMeIdent.SelectedValue = intMeIdent
				End If
				cbAnzahlMeIdent.DropDownStyle = ComboBoxStyle.Simple
				cbAnzahlMeIdent.Enabled = False
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub
	''' <summary>
	''' EndEdit first pushes pending edits from the bound controls into the current row, so
	''' HasChanges can see them. Without that call, the last typed value would not be saved. The
	''' adapter runs only when the dataset actually has changes, and after a successful write it
	''' sets MeStaffel_Update.
	''' </summary>
	Public Sub subMeStaffelUpdate()
		bsMeStaffel.EndEdit()
		If dsMeStaffel.HasChanges Then
			Try
				daMeStaffel.Update(dsMeStaffel, "MeStaffel")
				MeStaffel_Update = True
			Catch ex As DBConcurrencyException
				' On a conflict the in-memory data is thrown away: both list boxes and dsMeStaffel
				' are cleared and subListBoxen reloads them for intArtikelIdent. Every control is
				' then bound again to the fresh rows, and the row named in strMeStaffel is
				' selected again.
				Dim strMeldung = "Die Staffel-Daten für " & _
				strMeStaffel & " wurden bereits von einem " & vbCrLf & _
				"anderen Anwender verändert!" & vbCrLf & vbCrLf & _
				"Daten für " & strMeStaffel & " werden jetzt angepasst!"
				MessageBox.Show(strMeldung, "Zugriffs-Konflikt", MessageBoxButtons.OK, MessageBoxIcon.Information)
				lbxVon.Items.Clear()
				lbxZu.Items.Clear()
				dsMeStaffel.Clear()
				subListBoxen(intArtikelIdent)
				With cbFlaecheMeIdent
					' The SelectedValue binding is cleared before the item list is replaced and
					' added back afterwards. This way the combo binds to the reloaded rows only
					' once its new items exist.
					.DataBindings.Clear()
					.BeginUpdate()
					.DisplayMember = "MeBezeichnungKurz"
					.ValueMember = "MeIdent"
					.DataSource = dsCrossRefArtikel.Tables("MeFlaeche")
					.EndUpdate()
					.DataBindings.Add("SelectedValue", bsMeStaffel, "FlaecheMeIdent")
				End With
				' When the bound value matches no item, SelectedIndex stays -1, and the first
				' entry is chosen instead. The same fallback follows for each combo below.
				If cbFlaecheMeIdent.SelectedIndex = -1 Then
					cbFlaecheMeIdent.SelectedIndex = 0
				End If
				With cbGewichtMeIdent
					.DataBindings.Clear()
					.BeginUpdate()
					.DisplayMember = "MeBezeichnungKurz"
					.ValueMember = "MeIdent"
					.DataSource = dsCrossRefArtikel.Tables("MeGewicht")
					.EndUpdate()
					.DataBindings.Add("SelectedValue", bsMeStaffel, "GewichtMeIdent")
				End With
				If cbGewichtMeIdent.SelectedIndex = -1 Then
					cbGewichtMeIdent.SelectedIndex = 0
				End If
				With cbVolumenMeIdent
					.DataBindings.Clear()
					.BeginUpdate()
					.DisplayMember = "MeBezeichnungKurz"
					.ValueMember = "MeIdent"
					.DataSource = dsCrossRefArtikel.Tables("MeVolumen")
					.EndUpdate()
					.DataBindings.Add("SelectedValue", bsMeStaffel, "VolumenMeIdent")
				End With
				If cbVolumenMeIdent.SelectedIndex = -1 Then
					cbVolumenMeIdent.SelectedIndex = 0
				End If
				With cbAnzahlMeIdent
					.DataBindings.Clear()
					.BeginUpdate()
					.DisplayMember = "MeBezeichnungKurz"
					.ValueMember = "MeIdent"
					.DataSource = dsCrossRefArtikel.Tables("MeAlle")
					.EndUpdate()
					.DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdent")
				End With
				If cbAnzahlMeIdent.SelectedIndex = -1 Then
					cbAnzahlMeIdent.SelectedIndex = 0
				End If
				With cbAnzahlMeIdentPro
					.DataBindings.Clear()
					.BeginUpdate()
					.DisplayMember = "MeBezeichnungKurz"
					.ValueMember = "MeIdent"
					.DataSource = dsCrossRefArtikel.Tables("MeAnzahlPro")
					.EndUpdate()
					.DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdentPro")
				End With
				If cbAnzahlMeIdentPro.SelectedIndex = -1 Then
					cbAnzahlMeIdentPro.SelectedIndex = 0
				End If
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
				Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
				' Reselects the unit the user was editing before the conflict, but only if the
				' reload put any names back into lbxZu.
				If lbxZu.Items.Count > 0 Then
					bsMeStaffel.Position = bsMeStaffel.Find("MeIdent", _
					fctLookupMeIdent(dt, strMeStaffel))
					lbxZu.SelectedItem = strMeStaffel
				End If
			Catch ex As Exception
				Dim strT = "Speichern MeStaffel"
				Dim strFehler() As String = {Name, "subMeStaffelUpdate", CStr(Err.Number), Err.Description, "Fehler beim Speichern der Staffel-Daten"}
				fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
			End Try
		End If
	End Sub
	''' <summary>
	''' RemoveCurrent deletes whichever row bsMeStaffel is on, which lbxZu_Click keeps in step with
	''' the selected name. The name is returned to lbxVon before it is taken out of lbxZu, because
	''' removing it changes SelectedItem. After the save, if any units remain, the name of the
	''' now-current row is looked up and selected.
	''' </summary>
	Private Sub btnMeEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeEntfernen.Click
		Try
			If lbxZu.Items.Count > 0 AndAlso lbxZu.SelectedItem IsNot Nothing Then
				Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
				bsMeStaffel.RemoveCurrent()
				bsMeStaffel.EndEdit()
				lbxVon.Items.Add(lbxZu.SelectedItem.ToString)
				lbxZu.Items.Remove(lbxZu.SelectedItem.ToString)
				subMeStaffelUpdate()
				If lbxZu.Items.Count > 0 Then
					Dim strMeBezeichnung As String = fctLookupMeBezeichnung(dt, bsMeStaffel.Current("MeIdent"))
					Dim intIndexLookUp = lbxZu.FindStringExact(strMeBezeichnung)
					lbxZu.SetSelected(intIndexLookUp, True)
				End If
			End If
			subMeFelderAktiv()
		Catch ex As Exception
			Dim strT = "Entfernen Mengeneinheit"
			Dim strFehler() As String = {Name, "btnMeEntfernen_Click", CStr(Err.Number), Err.Description, "Fehler beim Entfernen einer Mengen-Einheit"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' Builds a DataTable.Select filter that quotes the name and returns the MeIdent of the first
	''' matching row. If no row matches, indexing the empty result throws. The error is then shown
	''' and the function ends without a Return, so the caller gets 0.
	''' </summary>
	Public Function fctLookupMeIdent(ByVal dt As DataTable, ByVal strMeBezeichnung As String) As Integer
		Try
			Dim strFilter = "MeBezeichnung = '" & strMeBezeichnung & "'"
			Dim filteredRows() As DataRow = dt.Select(strFilter)
			Return (filteredRows(0).Item("MeIdent"))
		Catch ex As Exception
			Dim strT = "Ermittlung Me-Kennung"
			Dim strFehler() As String = {Name, "fctLookupMeIdent", CStr(Err.Number), Err.Description, "Fehler beim Ermitteln der Me-Kennung"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Function
	''' <summary>
	''' Rows.Find searches the table's primary key, so dt must have one. If no row matches, Find
	''' gives Nothing and reading the item throws. The error is shown and String.Empty is returned.
	''' </summary>
	Public Function fctLookupMeBezeichnung(ByVal dt As DataTable, ByVal intIdent As Integer) As String
		Dim strMengeneinheit As String = String.Empty
		Try
			Dim dr As DataRow = Nothing
			dr = dt.Rows.Find(intIdent)
			strMengeneinheit = dr.Item("MeBezeichnung")
		Catch ex As Exception
			Dim strT = "Ermittlung Me-Bezeichnung"
			Dim strFehler() As String = {Name, "fctLookupMeBezeichnung", CStr(Err.Number), Err.Description, "Fehler beim Ermitteln der Me-Bezeichnung"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
		Return strMengeneinheit
	End Function
	''' <summary>
	''' Acts only when Start = 1, lbxZu has units and the box has just been checked. The filter
	''' looks for other rows that already carry VKMe. For example, if unit A has VKMe and the user
	''' checks it on unit B, the filter VKMe = True AND MeIdent &lt;&gt; B finds A, so the box is
	''' unchecked and the user is told to clear it on A first. Unchecking raises this handler again,
	''' but then Checked is False and nothing more runs.
	''' </summary>
	Private Sub chbVKMe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbVKMe.CheckedChanged
		Try
			If Start = 1 And lbxZu.Items.Count > 0 Then
				If chbVKMe.Checked Then
					Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
					If lbxZu.SelectedItem.ToString.Length > 0 Then
						Dim intMeIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString)
						Dim dv = New DataView(dsMeStaffel.Tables("MeStaffel"))
						dv.RowFilter = "VKMe = True AND MeIdent <> " & intMeIdent
						If dv.Count > 0 Then
							Dim strMeldung As String = Nothing
							' When several rows match, only the text of the last one is kept for
							' the message.
							For Each drv As DataRowView In dv
								strMeldung = fctMengeneinheitText(drv("MeIdent"), True)
							Next
							chbVKMe.Checked = False
							MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf & _
							"bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf & _
							"Bitte die Kennung unter >> " & strMeldung & _
							" << zunächst entfernen!", "Kontrolle Verkaufs-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
						End If
					Else
						MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
					End If
				End If
			End If
		Catch ex As Exception
			Dim strT = "Kontrolle CheckBox VK"
			Dim strFehler() As String = {Name, "chbVKMe_CheckedChanged", CStr(Err.Number), Err.Description, "Fehler bei der Kontrolle der CheckBox für VK"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' The same single-owner rule as chbVKMe_CheckedChanged, applied to EKMe.
	''' </summary>
	Private Sub chbEKMe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbEKMe.CheckedChanged
		Try
			If Start = 1 And lbxZu.Items.Count > 0 Then
				If chbEKMe.Checked Then
					Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
					If lbxZu.SelectedItem.ToString.Length > 0 Then
						Dim intMeIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString)
						Dim dv = New DataView(dsMeStaffel.Tables("MeStaffel"))
						dv.RowFilter = "EKMe = True AND MeIdent <> " & intMeIdent
						If dv.Count > 0 Then
							Dim strMeldung As String = Nothing
							For Each drv As DataRowView In dv
								strMeldung = fctMengeneinheitText(drv("MeIdent"), True)
							Next
							chbEKMe.Checked = False
							MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf & _
							"bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf & _
							"Bitte die Kennung unter >> " & strMeldung & _
							" << zunächst entfernen!", "Kontrolle Einkaufs-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
						End If
					Else
						MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
					End If
				End If
			End If
		Catch ex As Exception
			Dim strT = "Kontrolle CheckBox EK"
			Dim strFehler() As String = {Name, "chbEKMe_CheckedChanged", CStr(Err.Number), Err.Description, "Fehler bei der Kontrolle der CheckBox für EK"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' The same single-owner rule as chbVKMe_CheckedChanged, applied to LagerMe.
	''' </summary>
	Private Sub chbLagerMe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbLagerMe.CheckedChanged
		Try
			If Start = 1 And lbxZu.Items.Count > 0 Then
				If chbLagerMe.Checked Then
					Dim dt = dsCrossRefArtikel.Tables("MeAlleLBox")
					If lbxZu.SelectedItem.ToString.Length > 0 Then
						Dim intMeIdent = fctLookupMeIdent(dt, lbxZu.SelectedItem.ToString)
						Dim dv = New DataView(dsMeStaffel.Tables("MeStaffel"))
						dv.RowFilter = "LagerMe = True AND MeIdent <> " & intMeIdent
						If dv.Count > 0 Then
							Dim strMeldung As String = Nothing
							For Each drv As DataRowView In dv
								strMeldung = fctMengeneinheitText(drv("MeIdent"), True)
							Next
							chbLagerMe.Checked = False
							MessageBox.Show("Kennung konnte nicht gesetzt werden, da bereits" & vbCrLf & _
							"bei einer anderen Mengeneinheit vorhanden!" & vbCrLf & vbCrLf & _
							"Bitte die Kennung unter >> " & strMeldung & _
							" << zunächst entfernen!", "Kontrolle Lager-Me", MessageBoxButtons.OK, MessageBoxIcon.Information)
						End If
					Else
						MessageBox.Show("Bitte eine Mengeneinheit auswählen", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
					End If
				End If
			End If
		Catch ex As Exception
			Dim strT = "Kontrolle CheckBox Lager"
			Dim strFehler() As String = {Name, "chbLagerMe_CheckedChanged", CStr(Err.Number), Err.Description, "Fehler bei der Kontrolle der CheckBox für Lager"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' Leaving the right-hand panel saves any pending scale edits, but only when Start = 1.
	''' </summary>
	Private Sub scMeStaffelRechts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scMeStaffelRechts.Leave
		Try
			If Start = 1 Then
				subMeStaffelUpdate()
			End If
		Catch ex As Exception
			Dim strT = "Speichern MeStaffel"
			Dim strFehler() As String = {Name, "scMeStaffelRechts_Leave", CStr(Err.Number), Err.Description, "Fehler beim Speichern des Satzes"}
			fctShowMessageError(strFehler, strT, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub
	''' <summary>
	''' Nothing changes while strAktion is DEL. With exactly one unit assigned, the VKMe box and all
	''' quantity fields and unit combos are enabled. EKMe and LagerMe are disabled unless the
	''' StrgMeVariabel setting reads true. With no unit, everything is disabled. With two or more
	''' units, the current states are left as they are.
	''' </summary>
	Public Sub subMeFelderAktiv()
		If strAktion <> "DEL" Then
			If lbxZu.Items.Count = 1 Then
				chbVKMe.Enabled = True
				If Not subReadBoolean("StrgMeVariabel", "A"c, Nothing) Then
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
				' This focus chain again runs MeStaffelFelder_GotFocus, so strMeStaffel holds the
				' selected name.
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
	''' Each edit field reports on focus which unit name is being edited. subMeStaffelUpdate uses
	''' strMeStaffel in its conflict message and to select the row again after the reload.
	''' </summary>
	Private Sub MeStaffelFelder_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAnzahlMeIdentPro.GotFocus, _
	_03nbVolumen.GotFocus, _03nbGewicht.GotFocus, _03nbFlaeche.GotFocus, _03nbAnzahl.GotFocus, cbVolumenMeIdent.GotFocus, _
	cbGewichtMeIdent.GotFocus, cbFlaecheMeIdent.GotFocus, cbAnzahlMeIdent.GotFocus, chbVKMe.GotFocus, chbLagerMe.GotFocus, chbEKMe.GotFocus
		strMeStaffel = lbxZu.SelectedItem.ToString
	End Sub
	Public Sub subMeStaffel_MeChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
	End Sub
	''' <summary>
	''' The discount, cash discount and commission boxes all lead to subRabatt_Skonto_Provision, so
	''' any of the three refreshes the same dependent state.
	''' </summary>
	Private Sub chbRabatt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRabatt.CheckedChanged
		subRabatt_Skonto_Provision()
	End Sub
	Private Sub chbSkonto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSkonto.CheckedChanged
		subRabatt_Skonto_Provision()
	End Sub
	Private Sub chbProvision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbProvision.CheckedChanged
		subRabatt_Skonto_Provision()
	End Sub
End Class
