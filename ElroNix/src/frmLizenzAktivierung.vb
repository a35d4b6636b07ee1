' Lets the user enter a 12-character key in three 4-character boxes and applies it as a demo
' extension or as a license to the current row of the AnwenderLizenzen table in dsAnwenderPool.
' SF_KeyPress filters typing, and KeyTextChanged decodes the key with fctCheckAnwenderKey once all
' twelve characters are present. It rejects invalid, repeated or downgrading keys through
' subResetWerte and writes accepted values into bsLizenzen. btnOK then commits both binding
' sources and saves AnwenderDetails and AnwenderLizenzen, hashing a new admin password first when
' PWKontrolle is set. Window size and location are restored on load and saved on closing.
Option Compare Text

#Region "Imports"
Imports ElroNix.modDB
Imports System.Security.Cryptography
Imports ElroNix.modDialoge
#End Region

Public Class frmLizenzAktivierung

	Private conTest As System.Data.SqlClient.SqlConnection
	Dim LizenzRecord As Boolean = False
	Dim KeyArt As Char = Nothing
	Dim NewPWAfterResetOK As Boolean = False
	Dim bolDemo As Boolean = False
	Dim dateDemodatum As Date = Nothing
	Dim AnwenderName As String
	Dim bsLizenzen As BindingSource
	Dim bsDetails As BindingSource
	''' <summary>
	''' Set by KeyTextChanged when a license key replaces an empty or demo key; btnOK then requires
	''' the two password boxes to agree and stores the hashed password.
	''' </summary>
	Dim PWKontrolle As Boolean = False
	Dim drResult As DialogResult
	''' <summary>
	''' Set when reading the saved window settings failed, so that subSchreibenSettings leaves the
	''' zeroed size in place instead of writing the current one back.
	''' </summary>
	Dim bolSizeReset As Boolean = False
	'Aussensteuerung
	Private _Aussensteuerung As Boolean
	Property Aussensteuerung() As Boolean
		Get
			Return _Aussensteuerung
		End Get
		Set(ByVal value As Boolean)
			_Aussensteuerung = value
		End Set
	End Property

#Region "Initialisieren"

	''' <summary>
	''' Ctrl+Alt+J on the form opens the admin password reset, but only after the user confirms it
	''' and only when the first AnwenderLizenzen row holds a 12-character key that decodes as a
	''' license ("L"); demo installations get nothing.
	''' </summary>
	Private Sub Passwortruecksetzung(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim dvAdmin As DataView
		Dim strLicInfo As String = Nothing
		Dim zahlen As Object = Nothing
		Dim dres As DialogResult
		Dim frmResetAdminKennwort As frmAnmeldungResetPW

		If e.KeyData = (Keys.J Or Keys.Alt Or Keys.Control) Then
			e.SuppressKeyPress = True

			dvAdmin = New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))
			If dvAdmin.Count > 0 Then strLicInfo = dvAdmin(0)!KeyInformation
			If strLicInfo.Length <> 12 Then Exit Sub

			'Lizenzel auslesen
			zahlen = fctCheckAnwenderKey(strLicInfo)
			If zahlen(0) = "L" Then

				dres = MessageBox.Show("Möchten Sie das Kennwort des Admin zurücksetzen?" _
									   & vbCrLf & vbCrLf _
									   & "Sie können danach sofort ein neues Kennwort vorgeben!", "Kennwort zurücksetzen", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
				If dres = DialogResult.Yes Then
					frmResetAdminKennwort = New frmAnmeldungResetPW
					frmResetAdminKennwort.IsAdminReset = True
					frmResetAdminKennwort.AWIdent = projAnwenderIdent
					frmResetAdminKennwort.ShowDialog(Me)
				Else
					Exit Sub
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Restores the window geometry first, then binds both BindingSources to dsAnwenderPool; the
	''' rest of the form reads and writes bsLizenzen.Current, so the license table's current row is
	''' the one being edited.
	''' </summary>
	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		subLesenSettings()

		subControlStyle(Me, False, False)

		bsLizenzen = New BindingSource
		bsLizenzen.DataSource = dsAnwenderPool
		bsLizenzen.DataMember = "AnwenderLizenzen"

		bsDetails = New BindingSource
		bsDetails.DataSource = dsAnwenderPool
		bsDetails.DataMember = "AnwenderDetails"
	End Sub

	''' <summary>
	''' Clears the key boxes through subResetWerte, which switches validation off so the empty boxes
	''' raise no "4 Zeichen erforderlich" errors; exceptions are swallowed.
	''' </summary>
	Private Sub frmAnmeldung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		Try
			subResetWerte()
		Catch ex As Exception

		End Try
	End Sub


#End Region

	''' <summary>
	''' Re-enables validation that subResetWerte switched off, so txb_Validated checks the length
	''' again once the user works in any key box.
	''' </summary>
	Private Sub SF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbThree.Enter, txbTwo.Enter, txbOne.Enter
		Try
			txbOne.CausesValidation = True
			txbTwo.CausesValidation = True
			txbThree.CausesValidation = True
		Catch ex As Exception

		End Try
	End Sub

#Region "Eigenschaften"

	''' <summary>
	''' Reads the size once to test it; a size for which IsEmpty is true, such as 0x0, counts as
	''' nothing stored and the designer size and location are kept.
	''' </summary>
	Public Sub subLesenSettings()
		Dim sngWennGross As String() = Nothing
		Dim msg As Exception
		Dim boxinhalt As String
		Dim MaxGr As Size

		Try
			MaxGr = fctReadSize("frmLizenzAktivierung_Size", "A"c, Nothing)
			If MaxGr.IsEmpty = False Then
				Me.Size = fctReadSize("frmLizenzAktivierung_Size", "A"c, Nothing)
				Me.Location = fctReadPoint("frmLizenzAktivierung_Location", "A"c, Nothing)
			End If
		Catch ex As Exception
			msg = ex
			boxinhalt = "Lesen Einstellungen"
			sngWennGross = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
			fctShowMessageError(sngWennGross, boxinhalt, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
			' Overwrites the stored size with 0x0 so the IsEmpty test on the next load skips
			' restoring, and bolSizeReset stops the closing handler from saving the current size
			' over it.
			subWriteSize("frmLizenzAktivierung_Size", New Size(0, 0), "A"c, Nothing)
			bolSizeReset = True
		End Try
	End Sub

	Public Sub subSchreibenSettings()
		Dim sngWennGross As String() = Nothing
		Dim msg As Exception
		Dim boxinhalt As String

		Try
			If bolSizeReset = True Then
				Exit Sub
			End If
			subWriteSize("frmLizenzAktivierung_Size", Me.Size, "A"c, Nothing)
			subWritePoint("frmLizenzAktivierung_Location", Me.Location, "A"c, Nothing)
		Catch ex As Exception
			msg = ex
			boxinhalt = "Schreiben Einstellungen"
			sngWennGross = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
			fctShowMessageError(sngWennGross, boxinhalt, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

#End Region

#Region "Steuerung der Form"

	''' <summary>
	''' Saves whatever KeyTextChanged put into the binding sources and closes the form; when
	''' PWKontrolle is set, the password is hashed first into the AnwenderDetails row whose
	''' AnwenderdetailsIdent is 1.
	''' </summary>
	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
		Dim dv As DataView
		Dim intIndex As Integer


		Try
			' A mismatch is reported only when both boxes are non-empty and differ; if either box
			' is empty, the else branch runs and hashes the trimmed first box as it stands.
			If PWKontrolle Then
				'Prüfen, ob Kennworte übereinstimmen
				If txbKennwort.Text <> txbKennwort2.Text And txbKennwort.Text.Length > 0 And txbKennwort2.Text.Length > 0 Then
					MessageBox.Show("Das Kennwort und die Bestätigung haben" & vbCrLf _
					& "unterschiedliche Inhalte" & vbCrLf & vbCrLf _
					& "Bitte überprüfen Sie die Kennworte!", "Kennworte falsch", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)
					txbKennwort.Focus()
					Exit Sub
				Else
					dv = New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
					dv.Sort = "AnwenderdetailsIdent"
					' Find needs the Sort set on the line above; it returns -1 when no row has
					' ident 1, and then no password is written.
					intIndex = dv.Find(1)
					If intIndex <> -1 Then
						dv(intIndex).BeginEdit()
						dv(intIndex)!Passwort = fctDBMakePWWithMD5(txbKennwort.Text.Trim)
						dv(intIndex).EndEdit()
					End If
				End If
			End If
			' EndEdit commits pending edits from the bound rows into the DataSet, so HasChanges
			' sees values written through bsLizenzen.Current.
			bsDetails.EndEdit()
			bsLizenzen.EndEdit()
			If dsAnwenderPool.HasChanges Then
				' Details are sent before licenses, each through its own adapter; an exception
				' from either lands in the catch and the form stays open.
				daAPDetails.Update(dsAnwenderPool, "AnwenderDetails")
				daAPLizenzen.Update(dsAnwenderPool, "AnwenderLizenzen")
			End If
			btnAktiveLizenzen.Enabled = True
			txbKennwort.Enabled = False
			txbKennwort.Enabled = False
			txbOne.ReadOnly = False
			txbTwo.ReadOnly = False
			txbThree.ReadOnly = False

			Me.Close()
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub

	Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbbrechen.Click
		Me.Close()
	End Sub

	Private Sub frmSystemInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		subSchreibenSettings()
	End Sub

#End Region

	''' <summary>
	''' Lets through only Backspace, the listed special characters, digits and letters, and
	''' upper-cases lower-case letters: typing "a" (97) becomes "A", while "*" (42) is swallowed by
	''' setting Handled.
	''' </summary>
	Private Sub SF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txbOne.KeyPress, txbThree.KeyPress, txbTwo.KeyPress
		Try
			Select Case Asc(e.KeyChar)

				'Steuerzeichen wie
				'	Backspace
				Case 8

				'	Sonderzeichen: "!#$%&()+/<=>"
				Case 33, 35, 36, 37, 38, 40, 41, 43, 47, 60, 61, 62

				'Zahlen 0-9
				Case 48 To 57

				'Buchstaben A bis Z
				Case 65 To 90

				'Buchstaben a bis z
				Case 97 To 122
					e.KeyChar = Char.ToUpper(e.KeyChar)

				Case Else : e.Handled = True
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Each key box needs at least 4 non-blank characters; a shorter box gets an error icon and the
	''' focus back, and a valid one has its error cleared.
	''' </summary>
	Private Sub txb_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbThree.Validated, txbTwo.Validated, txbOne.Validated
		Try
			Select Case sender.name
				Case Is = "txbOne"
					If txbOne.Text.Trim.Length < 4 Then
						EPKey.SetError(txbOne, "4 Zeichen erforderlich")
						txbOne.Focus()
					Else
						EPKey.SetError(txbOne, String.Empty)
					End If

				Case Is = "txbTwo"
					If txbTwo.Text.Trim.Length < 4 Then
						EPKey.SetError(txbTwo, "4 Zeichen erforderlich")
						txbTwo.Focus()
					Else
						EPKey.SetError(txbTwo, String.Empty)
					End If

				Case Is = "txbThree"
					If txbThree.Text.Trim.Length < 4 Then
						EPKey.SetError(txbThree, "4 Zeichen erforderlich")
						txbThree.Focus()
					Else
						EPKey.SetError(txbThree, String.Empty)
					End If
			End Select

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Fires on every change in any of the three boxes, so all checks run each time the user types;
	''' the work starts only when the three parts together give 12 characters.
	''' </summary>
	Private Sub KeyTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txbOne.TextChanged, txbTwo.TextChanged, txbThree.TextChanged
		Dim strNewKey As String
		Dim zahlenNew As Object()
		Dim strOldKey As String
		Dim zahlenOld As Object
		Dim zahlenAct As Object
		Dim intDemoNR As Integer
		Dim dateNew As Date
		Dim dateOld As Date
		Dim zahlenDE As Object
		Dim strLicInfo As String

		Try
			strNewKey = txbOne.Text & txbTwo.Text & txbThree.Text
			' Clearing the boxes in subResetWerte also raises this event, but the empty text stops
			' here.
			If strNewKey.Trim.Length <> 12 Then
				Exit Sub
			End If

			'Den neuen Schlüssel analysieren
			zahlenNew = fctCheckAnwenderKey(strNewKey)

			' Element 4 of the decoded key is treated as a rejection flag: any non-zero value
			' clears the boxes before the key kind is looked at.
			If zahlenNew(4) <> 0 Then
				MessageBox.Show("Der 12-stellige Code ist weder zulässig" & vbCrLf _
				& "für eine Demozeitraum-Verlängerung, noch" & vbCrLf _
				& "ist es eine gültige Lizenz-Nummer" & vbCrLf & vbCrLf _
				& "Bitte den Schlüssel kontrollieren und anpassen!" & vbCrLf & vbCrLf _
				& "Der Schlüssel wird zurückgesetzt", _
				"Falscher Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				subResetWerte()
				txbOne.Focus()
				Exit Sub
			End If

			' Because Option Compare Text is set, a key equal to the stored one in any letter case
			' counts as already activated.
			strOldKey = bsLizenzen.Current("KeyInformation")
			If Not String.IsNullOrEmpty(strNewKey) Then
				'Prüfen ob der neue Schlüssel bereits aktiviert war
				If strNewKey = strOldKey Then
					MessageBox.Show("Der eingetragene Schlüssel wurde schon aktiviert!" & vbCrLf & vbCrLf _
					& "Bitte einen anderen Schlüssel verwenden" & vbCrLf & vbCrLf _
					& "Schlüssel wird zurückgesetzt", _
					"Fehlerhafter Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					subResetWerte()
					txbOne.Focus()
					Exit Sub
				End If

				zahlenOld = fctCheckAnwenderKey(strOldKey)
				zahlenAct = fctCheckAnwenderKey(strNewKey)
				' A demo key ("D") may not replace a stored license key ("L"), since that would
				' turn the licensed system back into a demo.
				If zahlenAct(0) = "D" And zahlenOld(0) = "L" Then
					MessageBox.Show("Der neue Schlüssel ist von der Lizenz-Art:    Demo-Verlängerung" & vbCrLf _
					& "Der hinterlegte Schlüssel hat die Lizenz-Art: Lizenz" & vbCrLf & vbCrLf _
					& "Diese Konstellation ist nicht zulässig," & vbCrLf _
					& "da der neue Key das System zu einer Demo-Version" & vbCrLf _
					& "herabsetzen würde!" & vbCrLf & vbCrLf _
					& "Schlüssel wird zurückgesetzt", _
					"Fehlerhafter Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					subResetWerte()
					txbOne.Focus()
					Exit Sub
				End If
			End If

			If zahlenNew(0) = "D" Then 'Demo wird verlängert

				'Prüfung der gültigen Demo-Nr
				intDemoNR = bsLizenzen.Current("DemoExtension")
				zahlenDE = fctCheckAnwenderKey(strNewKey) 'Key prüfen
				' Element 2 of the key carries a demo number that must be higher than the stored
				' DemoExtension: with 2 stored, a key carrying 2 is rejected and one carrying 3 is
				' accepted.
				If intDemoNR >= zahlenDE(2) Then
					MessageBox.Show("Der Verlängerungs-Schlüssel passt nicht" & vbCrLf _
								& "zur aktuellen Demo-Nummer!" & vbCrLf & vbCrLf _
								& "Bitte setzen Sie sich mit dem Hersteller in Verbindung", "Falsche Demo-Nr.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					subResetWerte()
					txbOne.Focus()
					Exit Sub
				End If

				KeyArt = "D" 'Demoverlängerung
				btnAktiveLizenzen.Enabled = False
				'DEndatum ändern
				dateNew = CDate(Date.Now.ToString("yyyy.MM.dd"))
				dateOld = dateNew.AddDays(zahlenDE(3))
				bsLizenzen.Current("DemoEndedatum") = dateOld

				' Storing the new demo number makes this same key fail the check above if it is
				' entered again.
				bsLizenzen.Current("DemoExtension") = zahlenDE(2) 'neue DemoNR.

				MessageBox.Show("Der Schlüssel für die " & vbCrLf _
							& "Demozeitraum-Verlängerung ist richtig!" & vbCrLf & vbCrLf _
							& "Speichern des Schlüssels mit der Schaltfläche Speichern", _
							"Gültiger Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Information)
				'Sperren für den Lizenz-Key
				txbOne.ReadOnly = True
				txbTwo.ReadOnly = True
				txbThree.ReadOnly = True
			ElseIf zahlenNew(0) = "L" Then 'Eine Lizenz

				KeyArt = "L" 'Lizenz

				btnAktiveLizenzen.Enabled = False

				strLicInfo = bsLizenzen.Current("KeyInformation")
				' A password must be set only when moving from no key or a demo key to a license;
				' replacing one license with another leaves the password boxes disabled.
				If strLicInfo.Trim.Length = 0 Or fctCheckAnwenderKey(strLicInfo)(0) = "D" Then 'Evtl. war es eine Demo
					PWKontrolle = True 'Kennwort-Kontrolle für Lizenz ist anzuschalten
				End If
				bsLizenzen.Current("KeyInformation") = strNewKey 'neuen Lizenz-Key einspielen

				If PWKontrolle Then
					MessageBox.Show("Der Lizenz-Schlüssel ist richtig!" & vbCrLf _
								& "Das Kennwort muss eingetragen und bestätigt werden" & vbCrLf & vbCrLf _
								& "Speichern des Schlüssels mit der Schaltfläche Speichern", _
								"Lizenz-Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					txbKennwort.Enabled = True 'altes Kennwort kann geändert werden
					txbKennwort2.Enabled = True
				Else
					MessageBox.Show("Der Lizenz-Schlüssel ist richtig!" & vbCrLf _
								& "Das Kennwort muss nicht eingetragen (bestätigt) werden" & vbCrLf & vbCrLf _
								& "Speichern des Schlüssels mit der Schaltfläche Speichern", _
								"Lizenz-Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Information)
					txbKennwort.Enabled = False
					txbKennwort2.Enabled = False
				End If

				'Sperren für den Lizenz-Key
				txbOne.ReadOnly = True
				txbTwo.ReadOnly = True
				txbThree.ReadOnly = True
			Else
				MessageBox.Show("Der 12-stellige Code ist weder gültig" & vbCrLf _
				& "für eine Demozeitraum-Verlängerung, noch" & vbCrLf _
				& "ist es eine gültige Lizenz-Nummer" & vbCrLf & vbCrLf _
				& "Bitte den Schlüssel kontrollieren und anpassen!", _
				"Falscher Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				subResetWerte()
				txbOne.Focus()
				Exit Sub
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try

	End Sub

	''' <summary>
	''' Validation is switched off before clearing, so the empty boxes do not show the 4-character
	''' error or pull the focus back; SF_Enter switches it on again.
	''' </summary>
	Public Sub subResetWerte()
		txbOne.CausesValidation = False
		txbTwo.CausesValidation = False
		txbThree.CausesValidation = False
		txbOne.Text = ""
		txbTwo.Text = ""
		txbThree.Text = ""
	End Sub

	''' <summary>
	''' Shows the kind of the stored key: an empty key means demo, "L" shows the license count from
	''' element 1 of the decoded key, and any other kind is reported as a demo extension that ends
	''' on its own.
	''' </summary>
	Private Sub btnAktiveLizenzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAktiveLizenzen.Click
		Dim strLicInfo As String
		Dim zahlen As Object()

		strLicInfo = bsLizenzen.Current("KeyInformation")

		If String.IsNullOrEmpty(strLicInfo.Trim) Then
			MessageBox.Show("Es handelt sich um eine Demoversion" & vbCrLf & vbCrLf _
								 & " Es liegt keine Lizenz vor!", "Lizenzen")
		Else
			'Lizenzel auslesen
			zahlen = fctCheckAnwenderKey(strLicInfo)
			If zahlen(0) = "L" Then
				MessageBox.Show("Lizenz-Informationen" _
					 & vbCrLf & vbCrLf _
					 & "Lizenz-Art:" & Chr(9) & "Anwender-Lizenz" & vbCrLf _
					 & "Anzahl Lizenzen:" & Chr(9) & zahlen(1), "Lizenzen")
			Else
				MessageBox.Show("Lizenz-Informationen" _
					 & vbCrLf & vbCrLf _
					 & "Lizenz-Art: Lizenz für eine Demoverlängerung" & vbCrLf & vbCrLf _
					 & "Hinweis: Die Lizenz endet automatisch!", "Lizenzen")
			End If
		End If
	End Sub
End Class
