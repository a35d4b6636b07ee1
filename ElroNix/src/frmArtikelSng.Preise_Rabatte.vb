' Code-behind for the price and discount tabs of the article form. Right-clicking the group list
' fills it with the distinct group values of the customer prices, and picking an entry filters
' those prices through a shared filter string. Standard prices, special prices and article
' discounts each have a launcher method, called from double-click, context menu and key handlers
' with an action code of NEW, EDIT, DEL or COPY. Each launcher checks the access right for its
' area and that a sales unit is present, then opens the detail form modally. With Option Compare
' Text, string tests such as strAktion = "NEW" ignore case.
Option Compare Text

Imports ElroNix.modFunktionen

Partial Public Class frmArtikelSng
	Inherits System.Windows.Forms.Form

	'  --------------------------------------------------------------------------------


	Private Sub lbxGrouped_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbxGrouped.MouseDown

		'=================================================
		'Anzeigen der Gruppen:
		'=================================================
		If e.Button = Windows.Forms.MouseButtons.Right Then
			' Only the right button reloads the list; a left click just selects an entry and
			' triggers the filter through SelectedValueChanged.
			Call subLoadGroup()
		End If


	End Sub


	Private Sub lbxGroup_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxGrouped.SelectedValueChanged
		'=================================================
		'Auswahl einer Gruppe (Eigenschaft)
		'"-- Alle anzeigen --" = alles (the list is sorted, a group may come first)
		'=================================================

		If lbxGrouped.Text = "-- Alle anzeigen --" Then
			' An empty filter string makes subGroupFilter remove the filter rather than set an
			' empty expression.
			strLoadGroupFilter = ""
			Call subGroupFilter()
			' The address number column is shown only in the unfiltered view and hidden while a
			' single group is shown.
			dgvKundenPreise.Columns("KP_Adressennummer").Visible = True
		Else
			' Single quotes are doubled for the DataView filter syntax, so a group O'Neil becomes
			' 'O''Neil'. Both columns are matched because the list may hold either descriptions or
			' numbers, depending on the last load.
			strLoadGroupFilter = "GroupedBezeichnung = '" & lbxGrouped.Text.Replace("'", "''") & "' OR GroupedNummer = '" & lbxGrouped.Text.Replace("'", "''") & "'"
			Call subGroupFilter()
			dgvKundenPreise.Columns("KP_Adressennummer").Visible = False
		End If
	End Sub

	''' <summary>
	''' Reads the form-level strLoadGroupFilter, so callers set that field first and then call this
	''' method.
	''' </summary>
	Sub subGroupFilter()

		'==========================================
		'Anwenden des Gruppenfilters auf Kundenpreise
		'==========================================

		If strLoadGroupFilter <> "" Then
			bsKundenPreiseMultiArtikel.Filter = strLoadGroupFilter
		Else
			bsKundenPreiseMultiArtikel.RemoveFilter()
		End If


	End Sub

	''' <summary>
	''' Each run lists one column and then flips intLoadGroup, so successive right-clicks alternate
	''' between GroupedBezeichnung (1) and GroupedNummer (any other value).
	''' </summary>
	Sub subLoadGroup()

		'===================================================
		'Füllen der Listbox (Eigenschaften) und befüllen
		'===================================================

		Try

			lbxGrouped.Items.Clear()
			' Sorting is on, so the show-all entry takes its place in the sort order among the
			' group values rather than staying at the top.
			lbxGrouped.Sorted = True

			lbxGrouped.BeginUpdate()
			lbxGrouped.Items.Add("-- Alle anzeigen --")

			Dim strSpalte As String = Nothing
			If intLoadGroup = 1 Then
				strSpalte = "GroupedBezeichnung"
			Else
				strSpalte = "GroupedNummer"
			End If

			For Each dr As DataRow In dsKundenPreiseMultiArtikel.Tables("KundenPreise").Rows

				' Reading a field of a deleted DataRow throws, so rows marked deleted are skipped.
				If dr.RowState <> DataRowState.Deleted Then
					' A DBNull value turns into an empty string here, so rows without a group
					' share a single blank entry.
					If Not lbxGrouped.Items.Contains(dr.Item(strSpalte).ToString) Then
						lbxGrouped.Items.Add(dr.Item(strSpalte).ToString)
					End If
				End If
			Next

			lbxGrouped.EndUpdate()

			Call subGroupFilter()
			' The filter is cleared whatever subGroupFilter just applied, so the freshly loaded
			' list starts from the full customer price set.
			bsKundenPreiseMultiArtikel.RemoveFilter()

			' The toggle happens after filling, so the column used now is decided by the value
			' left from the previous load.
			If intLoadGroup = 1 Then
				intLoadGroup = 2
			Else
				intLoadGroup = 1
			End If

			' Selecting the show-all entry raises SelectedValueChanged, which again clears the filter
			' and shows the address number column.
			lbxGrouped.SelectedItem = "-- Alle anzeigen --"
			dgvKundenPreise.Columns("KP_Adressennummer").Visible = True

		Catch ex As Exception
			Dim strErrorTitle = "Aktualisieren der Gruppen"

			' Five slots for fctShowMessageError: form name, method, error number, description and
			' a German hint text.
			Dim strError(4) As String
			strError(0) = Me.Name
			strError(1) = "subLoadGroup"
			strError(2) = Err.Number
			strError(3) = Err.Description
			strError(4) = "Fehler beim Füllen der ListBox mit Gruppen"
			modDialoge.fctShowMessageError(strError, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	''' <summary>
	''' Opens the standard price dialog. The action code, the price ident and the article ident
	''' travel to the dialog in its Tag, e.g. "EDIT;17;42", or "NEW;;42" when no price row exists
	''' yet.
	''' </summary>
	Private Sub subShowArtikelPreiseStd(ByVal strAktion As String)

		'========================================================
		'Aufruf des Formulars zur PflegeStandard-Preise Standard
		'========================================================

		Try
			' Despite the int prefix these two hold the idents as strings, and the local
			' intArtikelIdent hides the form field of the same name.
			Dim intArtikelIdent As String
			Dim intArtikelPreisStdIdent As String
			Dim intArtikelvariantenIdent As Integer

			intArtikelIdent = Nothing
			intArtikelPreisStdIdent = Nothing

			' NEW needs no selected row, so only the form's article ident is used and the variant
			' ident stays 0.
			If strAktion = "NEW" Then
				intArtikelIdent = Me.intArtikelIdent
			Else
				' With no current row this throws, and the Catch below shows the exception
				' message.
				intArtikelIdent = dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelIdent").Value.ToString
				intArtikelPreisStdIdent = dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelPreisStdIdent").Value.ToString
				intArtikelvariantenIdent = CInt(dgvArtikelPreiseStd.CurrentRow.Cells("APS_ArtikelvariantenIdent").Value)
			End If


			' Using disposes the dialog on every exit, including the early Exit Sub when access is
			' denied.
			Using f As New frmArtikelPreiseStdSng    'Form definieren

			'Prüfen, ob Zugriff erlaubt ist:
			If Not modZugriffsrechte.ZRAlle("ART_STDP", strAktion, False) Then
				' Denied access ends here with a message and the dialog is never shown.
				modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
				Exit Sub	'Zugriff nicht erlaubt
			End If

			Dim objMe As Object
			' Element 0 of the returned array is passed as the sales unit.
			objMe = modFunktionen.fctMeAlle(frmArtikelSng.dsArtikelSng, dsMeStaffel)

			f.ArtikelPreiseStdSng_VKMe = objMe(0)
			' The VAT rate is looked up for the article's tax number as of today.
			f.ArtikelPreiseStdSng_MwstSatz = modFunktionen.fctUmsatzsteuersatz(frmArtikelSng.bsArtikel.Current("UmsatzsteuerNummer"), Date.Now)

			f.Tag = strAktion & ";" & intArtikelPreisStdIdent & ";" & intArtikelIdent

			' Without a sales unit none of the variant checks run and only the hint is shown.
			If fctVKMeVorhanden() Then

				'Verkaufs-Mengeneinheit ist vorhanden

				Dim blnVariantenSperre As Boolean = False
				Dim intVariantenInaktiv As Integer = 0	'Zähler
				Dim intVariantenAktiv As Integer = 0	'Zähler
				' Walks all variants of the article: it counts blocked and unblocked ones and
				' notes whether the selected row's variant is blocked.
				Dim dvArtikelVariantePreise As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
				For Each drv As DataRowView In dvArtikelVariantePreise

					'Prüfen, ob alle Varianten gesperrt sind:
					If drv("Sperre") = True Then
						intVariantenInaktiv += 1
					Else
						intVariantenAktiv += 1
					End If

					' And, not AndAlso, evaluates both sides; a match needs a blocked variant
					' whose ident equals the selected one, so for NEW only a variant with ident 0
					' could match.
					If drv("Sperre") = True And drv("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
						blnVariantenSperre = True
					End If
				Next
				' The dialog receives the blocked flag for the selected variant only, not for the
				' article as a whole.
				f.VariantenSperre = blnVariantenSperre

				' Only NEW is refused when every variant is blocked or none exist. Example: three
				' variants, all blocked, give aktiv = 0, so NEW shows the hint while EDIT still
				' opens.
				If intVariantenAktiv = 0 And strAktion = "NEW" Then
					MessageBox.Show("Bevor Sie Veränderungen an den Standardpreisen vornehmen," & vbCrLf &
									"muss eine Variante aufgenommen werden!", "Variante fehlt",
									MessageBoxButtons.OK, MessageBoxIcon.Information)
				Else
					f.ShowDialog(Me)
				End If

			Else
				MessageBox.Show("Preis (Standard) kann nicht aufgerufen werden," & vbCrLf &
								"da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbCrLf & vbCrLf &
								"Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
								MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

			End Using
		Catch ex As Exception
			' Any failure in this method, such as a missing cell or column, ends up here as a
			' plain message.
			MessageBox.Show(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Double-click is an EDIT on the clicked row; exceptions are swallowed silently.
	''' </summary>
	Private Sub dgvArtikelPreiseStd_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelPreiseStd.CellDoubleClick
		Try
			' Row index -1 is the column header, which must not open the dialog.
			If e.RowIndex < 0 Then Exit Sub
			If bsArtikelPreiseStd.Count = 0 Then
				modDialoge.fctLeeresDGV("Artikelpreise Standard")
				Exit Sub
			End If
			Call Me.subShowArtikelPreiseStd("EDIT")

		Catch ex As Exception
		End Try

	End Sub

	Private Sub cmstArtikelPreiseStd_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miBearbeiten.Click
		subShowArtikelPreiseStd("EDIT")
	End Sub

	Private Sub cmstArtikelPreiseStd_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miNeu.Click
		subShowArtikelPreiseStd("NEW")
	End Sub

	Private Sub cmstArtikelPreiseStd_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miLoeschen.Click
		subShowArtikelPreiseStd("DEL")
	End Sub

	Private Sub cmstArtikelPreiseStd_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelPreiseStd_miKopieren.Click
		subShowArtikelPreiseStd("COPY")
	End Sub

	''' <summary>
	''' Enter edits, Delete deletes and Insert creates. Handled keeps the grid from also acting on
	''' the key, such as moving to the next row or removing the row itself.
	''' </summary>
	Private Sub dgvArtikelPreiseStd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArtikelPreiseStd.KeyDown
		If e.KeyCode = Keys.Return Then
			e.Handled = True
			Call subShowArtikelPreiseStd("EDIT")
		ElseIf e.KeyCode = Keys.Delete Then
			e.Handled = True
			Call subShowArtikelPreiseStd("DEL")
		ElseIf e.KeyCode = Keys.Insert Then
			e.Handled = True
			Call subShowArtikelPreiseStd("NEW")
		End If
	End Sub

	''' <summary>
	''' The menu state is rebuilt each time it opens: row-dependent items follow the row count, and
	''' then the access rights can only switch items off.
	''' </summary>
	Private Sub cmstArtikelPreiseStd_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstArtikelPreiseStd.Opening

		' Neu is left out of the count check because creating a price needs no selected row.
		If bsArtikelPreiseStd.Count = 0 Then
			cmstArtikelPreiseStd_miBearbeiten.Enabled = False
			cmstArtikelPreiseStd_miKopieren.Enabled = False
			cmstArtikelPreiseStd_miLoeschen.Enabled = False
		Else
			cmstArtikelPreiseStd_miBearbeiten.Enabled = True
			cmstArtikelPreiseStd_miKopieren.Enabled = True
			cmstArtikelPreiseStd_miLoeschen.Enabled = True
		End If

		'Zugriffsrechte berücksichtigen:
		If Not modZugriffsrechte.ZRAlle("ART_STDP", "NEW", False) Then cmstArtikelPreiseStd_miNeu.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_STDP", "EDIT", False) Then cmstArtikelPreiseStd_miBearbeiten.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_STDP", "COPY", False) Then cmstArtikelPreiseStd_miKopieren.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_STDP", "DEL", False) Then cmstArtikelPreiseStd_miLoeschen.Enabled = False

	End Sub

	''' <summary>
	''' Same flow as the standard price launcher but with access area ART_SOP and no VAT rate. There
	''' is no Try, so errors reach the event handler that called it.
	''' </summary>
	Private Sub subShowSonderPreise(ByVal strAktion As String)

		'========================================================
		'Aufruf des Formulars zur Pflege der Sonderpreise
		'========================================================

		Dim intArtikelIdent As String = Nothing
		Dim intArtikelPreisIdent As String = Nothing
		Dim intArtikelvariantenIdent As Integer = Nothing

		If strAktion = "NEW" Then
			intArtikelIdent = Me.intArtikelIdent
		Else
			' A missing current row is reported as an empty grid instead of failing on the cell
			' access below.
			If dgvSonderPreise.CurrentRow Is Nothing Then
				modDialoge.fctLeeresDGV("Sonderpreise")
				Exit Sub
			End If
			intArtikelIdent = dgvSonderPreise.CurrentRow.Cells("SP_ArtikelIdent").Value.ToString
			intArtikelPreisIdent = dgvSonderPreise.CurrentRow.Cells("SP_ArtikelPreisIdent").Value.ToString
			intArtikelvariantenIdent = CInt(dgvSonderPreise.CurrentRow.Cells("SP_ArtikelvariantenIdent").Value)
		End If

		' The dialog is created before the access check, so a denied call still constructs it.
		Dim f As New frmArtikelPreiseSng    'Form definieren

		'Prüfen, ob Zugriff erlaubt ist:
		If Not modZugriffsrechte.ZRAlle("ART_SOP", strAktion, False) Then
			modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
			Exit Sub	'Zugriff nicht erlaubt
		End If

		Dim objMe As Object
		objMe = modFunktionen.fctMeAlle(dsArtikelSng, dsMeStaffel)

		f.ArtikelPreiseSng_VKMe = objMe(0)

		' Same Tag layout as for standard prices: action;price ident;article ident.
		f.Tag = strAktion & ";" & intArtikelPreisIdent & ";" & intArtikelIdent
		If fctVKMeVorhanden() Then

			'Verkaufs-Mengeneinheit ist vorhanden

			Dim blnVariantenSperre As Boolean = False
			Dim intVariantenInaktiv As Integer = 0  'Zähler
			Dim intVariantenAktiv As Integer = 0  'Zähler
			Dim dvArtikelVariantePreise As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
			For Each drv As DataRowView In dvArtikelVariantePreise

				'Prüfen, ob alle Varianten gesperrt sind:
				If drv("Sperre") = True Then
					intVariantenInaktiv += 1
				Else
					intVariantenAktiv += 1
				End If

				' The blocked flag covers only the variant of the selected special price row; for
				' NEW the ident stays 0.
				If drv("Sperre") = True And drv("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
					blnVariantenSperre = True
				End If
			Next
			f.VariantenSperre = blnVariantenSperre

			' As with standard prices, only NEW is stopped when no unblocked variant exists.
			If intVariantenAktiv = 0 And strAktion = "NEW" Then
				MessageBox.Show("Bevor Sie Veränderungen an den Sonderpreisen vornehmen," & vbCrLf &
								"muss eine Variante aufgenommen werden!", "Variante fehlt",
								MessageBoxButtons.OK, MessageBoxIcon.Information)
			Else
				f.ShowDialog(Me)
			End If

		Else
			MessageBox.Show("Sonderpreis kann nicht aufgerufen werden," & vbCrLf &
								"da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbCrLf & vbCrLf &
								"Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
								MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If


	End Sub

	''' <summary>
	''' Empty-grid check against the special price binding source, then EDIT; exceptions are
	''' swallowed.
	''' </summary>
	Private Sub dgvSonderPreise_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSonderPreise.CellDoubleClick
		Try
			If e.RowIndex < 0 Then Exit Sub
			If bsSonderPreiseMulti.Count = 0 Then
				modDialoge.fctLeeresDGV("Sonderpreise")
				Exit Sub
			End If
			Call Me.subShowSonderPreise("EDIT")

		Catch ex As Exception
		End Try
	End Sub

	Private Sub cmstSonderPreise_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miBearbeiten.Click
		subShowSonderPreise("EDIT")
	End Sub

	Private Sub cmstSonderPreise_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miNeu.Click
		subShowSonderPreise("NEW")
	End Sub

	Private Sub cmstSonderPreise_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miLoeschen.Click
		subShowSonderPreise("DEL")
	End Sub

	Private Sub cmstSonderPreise_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstSonderPreise_miKopieren.Click
		subShowSonderPreise("COPY")
	End Sub

	''' <summary>
	''' Same key mapping as the standard price grid, sent to the special price launcher.
	''' </summary>
	Private Sub dgvSonderPreise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSonderPreise.KeyDown
		If e.KeyCode = Keys.Return Then
			e.Handled = True
			Call subShowSonderPreise("EDIT")
		ElseIf e.KeyCode = Keys.Delete Then
			e.Handled = True
			Call subShowSonderPreise("DEL")
		ElseIf e.KeyCode = Keys.Insert Then
			e.Handled = True
			Call subShowSonderPreise("NEW")
		End If
	End Sub

	''' <summary>
	''' Same enable logic as the standard price menu, checked against the ART_SOP rights.
	''' </summary>
	Private Sub cmstSonderPreise_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstSonderPreise.Opening

		If bsSonderPreiseMulti.Count = 0 Then
			cmstSonderPreise_miBearbeiten.Enabled = False
			cmstSonderPreise_miKopieren.Enabled = False
			cmstSonderPreise_miLoeschen.Enabled = False
		Else
			cmstSonderPreise_miBearbeiten.Enabled = True
			cmstSonderPreise_miKopieren.Enabled = True
			cmstSonderPreise_miLoeschen.Enabled = True
		End If

		'Zugriffsrechte berücksichtigen:
		If Not modZugriffsrechte.ZRAlle("ART_SOP", "NEW", False) Then cmstSonderPreise_miNeu.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_SOP", "EDIT", False) Then cmstSonderPreise_miBearbeiten.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_SOP", "COPY", False) Then cmstSonderPreise_miKopieren.Enabled = False
		If Not modZugriffsrechte.ZRAlle("ART_SOP", "DEL", False) Then cmstSonderPreise_miLoeschen.Enabled = False

	End Sub

	''' <summary>
	''' Runs only when discount basis, method and type are all chosen (SelectedValue &gt; 0);
	''' otherwise it shows a hint and focuses the first missing combo box.
	''' </summary>
	Private Sub subShowArtikelRabatte(ByVal strAktion As String)

		'=========================================================================================
		'Aufruf des Formulars zur Pflege der Artikelrabatte
		'Voraussetzungen prüfen (Rabatttyp, Rabattart)
		'=========================================================================================

		If cbRabattBasis.SelectedValue > 0 And cbRabattVerfahren.SelectedValue > 0 And cbRabattArt.SelectedValue > 0 Then

			'Dinge, die für frmArtikelRabatteSng in jeder Aktion benötigt werden:
			'=======================================================
			Dim intArtikelIdent As String = Nothing
			Dim intArtikelRabattIdent As String = Nothing
			Dim intArtikelvariantenIdent As Integer = Nothing

			If strAktion = "NEW" Then
				intArtikelIdent = Me.intArtikelIdent
			Else
				If dgvArtikelRabatte.CurrentRow Is Nothing Then
					modDialoge.fctLeeresDGV("Rabatte")
					Exit Sub
				End If
				intArtikelIdent = dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelIdent").Value.ToString
				intArtikelRabattIdent = dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelRabattIdent").Value.ToString
				intArtikelvariantenIdent = CInt(dgvArtikelRabatte.CurrentRow.Cells("AR_ArtikelvariantenIdent").Value)
			End If

			Dim f As New frmArtikelRabatteSng    'Form definieren

			'Prüfen, ob Zugriff erlaubt ist:
			If Not modZugriffsrechte.ZRAlle("ART_ARTR", strAktion, False) Then
				modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
				Exit Sub	'Zugriff nicht erlaubt
			End If

			' Adds a fourth Tag segment with the article's discount type from the current article
			' row, e.g. "EDIT;17;42;2".
			f.Tag = strAktion & ";" & intArtikelRabattIdent & ";" & intArtikelIdent & ";" & CStr(bsArtikel.Current("ArtikelrabattArt"))

			Dim objMe As Object
			objMe = modFunktionen.fctMeAlle(dsArtikelSng, dsMeStaffel)

			f.ArtikelRabatteSng_VKMe = objMe(0)
			' The selected discount basis is handed to the dialog separately, in addition to the
			' sales unit.
			f.ArtikelRabatteSng_RabattBasis = cbRabattBasis.SelectedValue

			If fctVKMeVorhanden() Then
				'Verkaufs-Mengeneinheit ist vorhanden

				Dim blnVariantenSperre As Boolean = False
				Dim intVariantenInaktiv As Integer = 0	'Zähler
				Dim intVariantenAktiv As Integer = 0	'Zähler
				Dim dvArtikelVariantePreise As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
				For Each drv As DataRowView In dvArtikelVariantePreise

					'Prüfen, ob alle Varianten gesperrt sind:
					If drv("Sperre") = True Then
						intVariantenInaktiv += 1
					Else
						intVariantenAktiv += 1
					End If

					If drv("Sperre") = True And drv("ArtikelvariantenIdent") = intArtikelvariantenIdent Then
						blnVariantenSperre = True
					End If
				Next
				f.VariantenSperre = blnVariantenSperre

				' As in the other launchers, NEW is refused when no unblocked variant exists;
				' other actions still open the dialog.
				If intVariantenAktiv = 0 And strAktion = "NEW" Then
					MessageBox.Show("Bevor Sie Veränderungen an den Artikelrabatten vornehmen," & vbCrLf &
									"muss eine Variante aufgenommen werden!", "Variante fehlt",
									MessageBoxButtons.OK, MessageBoxIcon.Information)
				Else
					f.ShowDialog(Me)
				End If

			Else
				MessageBox.Show("Artikelrabatt kann nicht aufgerufen werden," & vbCrLf &
								"da die Verkaufs-Mengeneinheit nicht eingetragen wurde!" & vbCrLf & vbCrLf &
								"Bitte Eintragung kontrollieren!", "Kontrolle Verkaufs-Mengeneinheit",
								MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If

		Else
			MessageBox.Show("Bitte zunächst die Daten für die" & vbCrLf &
						"Rabatt-Steuerung vervollständigen!", "Rabattsteuerung unvollständig",
							MessageBoxButtons.OK, MessageBoxIcon.Information)
			' The checks run in order basis, method, type, so focus lands on the first incomplete
			' combo box.
			If cbRabattBasis.SelectedValue <= 0 Then
				cbRabattBasis.Focus()
			ElseIf cbRabattVerfahren.SelectedValue <= 0 Then
				cbRabattVerfahren.Focus()
			ElseIf cbRabattArt.SelectedValue <= 0 Then
				cbRabattArt.Focus()
			End If
		End If
	End Sub

	Private Sub dgvArtikelRabatte_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvArtikelRabatte.CellDoubleClick
		Try
			If e.RowIndex < 0 Then Exit Sub
			If bsArtikelRabatteMulti.Count = 0 Then
				modDialoge.fctLeeresDGV("Artikelrabatte")
				Exit Sub
			End If
			Call Me.subShowArtikelRabatte("EDIT")

		Catch ex As Exception
		End Try
	End Sub

	Private Sub cmstArtikelRabatte_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miBearbeiten.Click
		subShowArtikelRabatte("EDIT")
	End Sub

	Private Sub cmstArtikelRabatte_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miNeu.Click
		subShowArtikelRabatte("NEW")
	End Sub

	Private Sub cmstArtikelRabatte_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miLoeschen.Click
		subShowArtikelRabatte("DEL")
	End Sub

	Private Sub cmstArtikelRabatte_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstArtikelRabatte_miKopieren.Click
		subShowArtikelRabatte("COPY")
	End Sub


End Class
