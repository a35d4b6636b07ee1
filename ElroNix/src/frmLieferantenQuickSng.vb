' Shows one supplier record in a short form so it can be viewed, edited, created, copied or
' flagged as deleted, according to strAktion. Load reads the row by intAdressenIdent through a
' stored procedure into a DataSet, binds every control to it through one BindingSource and lookup
' tables from dsCrossRefAdressen, then applies the action to the bound row. On closing, the action
' and the button pressed decide whether changes are discarded or validated and saved. Existing
' rows are saved through the adapter. New or copied rows are inserted by a separate procedure that
' returns the new ident, and the pool table Lieferanten is then updated to match. intAdressenIdent
' and strAktion must be set before the form loads.
Option Compare Text
Option Explicit On

Public Class frmLieferantenQuickSng
	''' <summary>
	''' Adapter built in subDBZugriff over the select procedure; its write commands come from the
	''' command builder cmb, and fctdsLieferantenQuickSngFill reuses it to re-read the row.
	''' </summary>
	Dim daLieferantenQuickSng As SqlClient.SqlDataAdapter
	''' <summary>
	''' Holds the single table AdressenQuick that every binding, change check and update in this
	''' form works on.
	''' </summary>
	Dim dsLieferantenQuickSng As DataSet
	''' <summary>
	''' Created in subDatenBindung, not in subDBZugriff; every use of Current (subDoAction, the
	''' Shown handler, fctIncludeRecord, subUpdateMulti) depends on that having run first.
	''' </summary>
	Dim bsLieferantenQuickSng As BindingSource
	Dim cmd As SqlClient.SqlCommand
	''' <summary>
	''' Kept as a field so the builder stays attached to the adapter; daLieferantenQuickSng.Update
	''' relies on the insert, update and delete commands it derives from the select.
	''' </summary>
	Dim cmb As SqlClient.SqlCommandBuilder
	''' <summary>
	''' Shared by the select command and by the insert in fctIncludeRecord, which closes it in its
	''' Finally block.
	''' </summary>
	Dim con As SqlClient.SqlConnection
	''' <summary>
	''' Row count of the last fill; zero with any action other than NEW closes the form in Load and
	''' short-circuits FormClosing.
	''' </summary>
	Dim intAnzahlAdressenQuick As Integer

	Dim strGruppe As String 'Für AuftragsGruppe
	Dim intwilli As Integer 'Für AuftragsGruppe
	Dim bolDelFlagArtikelIdent As Boolean 'Für AuftragsGruppe

	''' <summary>
	''' Type (Privat or Firma) the form was last laid out for; subTypSteuerung compares against it
	''' to ignore clicks that do not change the type.
	''' </summary>
	Dim strLastClickedField As String
	''' <summary>
	''' Combo indexes saved when switching to Firma and restored when switching back to Privat; they
	''' stay 0 until a switch to Firma has saved real values.
	''' </summary>
	Dim intTitelOld As Integer
	Dim intAnredeOld As Integer
	Dim intBBOld As Integer

	''' <summary>
	''' Number as shown at the end of Load; fctValidierung checks uniqueness only when the current
	''' number differs from it.
	''' </summary>
	Dim strAdressennummerOld As String
	''' <summary>
	''' Tells FormClosing which button closed the dialog; it starts as CANCEL, so closing by the
	''' title bar takes the cancel branch.
	''' </summary>
	Dim strClose As String = "CANCEL"

	Private _strAktion As String

	''' <summary>
	''' Supplier ident passed to the select procedure; fctIncludeRecord overwrites it with the ident
	''' of the newly inserted row.
	''' </summary>
	Public Property intAdressenIdent As Integer

	''' <summary>
	''' The setter stores the value upper-cased; under Option Compare Text the Select Case and =
	''' tests would match any case anyway.
	''' </summary>
	Public Property strAktion As String 'NEW, DEL, COPY, EDIT
		Get
			Return _strAktion
		End Get
		Set(ByVal value As String)
			_strAktion = value.ToUpper
		End Set
	End Property

	''' <summary>
	''' Set when reading the settings failed; it keeps subSchreibenSettings from overwriting the
	''' cleared size for the rest of this session.
	''' </summary>
	Private bolSizeReset As Boolean = False

	''' <summary>
	''' The call order matters: the dataset must be filled before subDatenBindung binds to it, and
	''' subDoAction needs the BindingSource that subDatenBindung creates.
	''' </summary>
	Private Sub frmLieferantenQuickSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'Datenpool für die CrossReference-Daten erzeugen. DatenPool ist Public im Module
		'============================================================================================================================
		MakeDatenPool(False)

		'Lesen der Settings aus der Registry für das Frame
		'=================================================================================================================
		subLesenSettings()

		'Hinzufügen der Startwerte für das Formular
		'=================================================================================================================
		subLesenStartwerte()

		'Datenbankzugriff
		'===================================================================================================================
		subDBZugriff()

		'Anzahlkontrolle
		'===================================================================================================================
		If intAnzahlAdressenQuick = 0 And strAktion = "NEW" = False Then
			Me.Close()
			Exit Sub
		End If

		'Steuerung der TextBox bezüglich der Datenbindungen
		'===================================================================================================================
		subDatenBindung()

		'DefaultValue entsprechend einstellen
		'====================================================================================================================
		If strAktion = "NEW" Then
			' Only the radio is set here; the new row does not exist yet, and subDoAction later
			' writes the Privat value into its AdressTyp.
			rbPrivat.Checked = True
		End If

		'zur Erkennung und Steuerung der Aktionen wird entsprechend dem AdressType das Formular ausgerichtet
		'========================================================================================================================
		subTypSteuerung(False)

		'Muss aufrecht erhalten werden zur Erkennung der Typ-Änderung und der Datenänderungen in den Textboxen
		'========================================================================================================================
		If rbPrivat.Checked Then
			' Recorded after subTypSteuerung ran; on that first call the field was still Nothing,
			' so neither early exit in subTypSteuerung applied and the labels and combos were laid
			' out for the loaded type.
			strLastClickedField = "Privat"
		Else
			strLastClickedField = "Firma"
		End If

		' Snapshot taken before subDoAction adds a NEW row and before the Shown handler may
		' generate a number, so fctValidierung compares any later generated or typed number
		' against this earlier value.
		strAdressennummerOld = _01txbAdressennummer.Text

		'Festlegen des Anrede und Briefgruß
		'=================================================================================================================
		Call modFunktionen.subBriefanredenChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, _
		 cbTitel.Text.ToString, cbBB.Text.ToString, "")

		'Funktionen, die vor dem Start abgearbeitet werden müssen
		'Test auf Action und bestimmen der Funktion für die DB-Actionen
		'===================================================================================================
		subDoAction()

		'Style übergeben
		'===================================================================================================
		subControlStyle(Me, False, False)
	End Sub

	''' <summary>
	''' Sets only the window caption from strAktion; an unknown or empty action gets the same
	''' caption as EDIT.
	''' </summary>
	Public Sub subLesenStartwerte()
		Try
			Dim strAnzeige As String = "Lieferant (Quick)"
			Select Case strAktion
				Case "NEW"
					Me.Text = strAnzeige + " neu anlegen"
				Case "DEL"
					Me.Text = strAnzeige + " - löschen"
				Case "COPY"
					Me.Text = strAnzeige + " - kopieren"
				Case "EDIT"
					Me.Text = strAnzeige + " - anzeigen / bearbeiten"
				Case Else
					Me.Text = strAnzeige + " - anzeigen / bearbeiten"
			End Select

		Catch ex As Exception
			Dim strTitle As String = "Start-Parameter"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subLesenStartwerte"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Fehler bei der Startwert-Übergabe"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	''' <summary>
	''' Applies the action to the bound row: NEW adds a row and fills defaults, DEL flags the loaded
	''' row, EDIT and COPY change nothing here. Must run after subDatenBindung, because it works
	''' through bsLieferantenQuickSng.Current.
	''' </summary>
	Public Sub subDoAction()
		'Actionsroutine
		'====================================================================================================
		Select Case strAktion
			Case "EDIT"
			Case "NEW"
				' AddNew appends a row to AdressenQuick and makes it Current; the assignments
				' below write into that row, not into the database.
				bsLieferantenQuickSng.AddNew()
				bsLieferantenQuickSng.Current("DelFlag") = False
				bsLieferantenQuickSng.Current("PFPrivileg") = 0

				bsLieferantenQuickSng.Current("AdressTyp") = 1 'Es erfolgt eine Notierung des Defaultvalues Privat
				' Status and group get fixed ident values; they have no control on this form but
				' are passed on to the insert by fctIncludeRecord.
				bsLieferantenQuickSng.Current("AdressstatusIdent") = 1
				bsLieferantenQuickSng.Current("AdressgruppenIdent") = 4


				bsLieferantenQuickSng.Current("BerufsbezeichnungsIdent") = 0
				bsLieferantenQuickSng.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing)
				' Mono findet einen Listenwert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
				cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing))
				bsLieferantenQuickSng.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing)
				cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing))

				' Setting the Postleitzahl combo raises its SelectedValueChanged handler, which
				' moves Ort and Land to the same OrtIdent as well.
				cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)

				bsLieferantenQuickSng.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
				cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
				' Land is also keyed by OrtIdent (the ValueMember of its Orte list), so the place
				' ident, not a country ident, selects the country row.
				_05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
				cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)
				bsLieferantenQuickSng.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing)
				cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing))
				bsLieferantenQuickSng.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing)
				cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing))

			Case "DEL"
				' Deletion is a flag on the row; EndEdit commits it at once, so the change check
				' in FormClosing sees a pending change even if nothing else is edited.
				bsLieferantenQuickSng.Current("DelFlag") = True
				bsLieferantenQuickSng.EndEdit()
			Case "COPY"
		End Select
	End Sub

	''' <summary>
	''' Builds the connection, the select command with the ident parameter, the adapter and its
	''' command builder, then fills AdressenQuick and stores the row count. On failure the count
	''' keeps its old value (0 on first load), which makes Load close the form unless the action is
	''' NEW.
	''' </summary>
	Public Sub subDBZugriff()
		'Datenbankvorbereitungen
		'=======================================================================================================
		subAktuelleDatenbank()

		Try
			Dim strConnection As String = strConnectionString
			con = New SqlClient.SqlConnection
			con.ConnectionString = strConnection

			dsLieferantenQuickSng = New DataSet

			'CommandObjekt einrichten
			'--------------------------------
			cmd = New SqlClient.SqlCommand
			cmd.Connection = con
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "usp_SelectLieferantenQuickSng"

			With cmd
				.Parameters.Add("@LieferantenIdent", SqlDbType.Int).Value = intAdressenIdent
			End With

			'DataAdapter
			'--------------------------------
			daLieferantenQuickSng = New SqlClient.SqlDataAdapter(cmd)
			' AddWithKey loads the primary key with the data; the command builder needs that key
			' to generate its update and delete commands.
			daLieferantenQuickSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
			cmb = New SqlClient.SqlCommandBuilder(daLieferantenQuickSng)

			' Constraints are off during Fill and switched back on afterwards, which checks the
			' loaded rows in one go; a violation then raises and lands in the Catch.
			dsLieferantenQuickSng.EnforceConstraints = False
			' Even with no matching row Fill creates the AdressenQuick table with its columns, so
			' a NEW action can still add a row to it.
			intAnzahlAdressenQuick = daLieferantenQuickSng.Fill(dsLieferantenQuickSng, "AdressenQuick")
			dsLieferantenQuickSng.EnforceConstraints = True

		Catch ex As Exception
			Dim strTitle As String = "Datenbankzugriff"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subDBZugriff"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Fehler beim Datenbankzugriff"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	''' <summary>
	''' Creates the BindingSource over AdressenQuick and binds every control to it; each combo first
	''' gets its list from a lookup table in dsCrossRefAdressen, then its SelectedValue is bound to
	''' the matching ident column.
	''' </summary>
	Public Sub subDatenBindung()
		Try
			bsLieferantenQuickSng = New BindingSource
			bsLieferantenQuickSng.DataMember = "AdressenQuick"
			bsLieferantenQuickSng.DataSource = dsLieferantenQuickSng

			' strReset is fixed to "x", so no jump below is taken and every section runs from
			' Anrede down to Ende. With a value such as "ORT", execution would jump to Ort, bind
			' only that combo and then go straight to Ende.
			Dim strReset As String = "x"
			Select Case strReset.ToUpper
				Case "ANREDE"
					GoTo Anrede
				Case "BB"
					GoTo BB
				Case "TITEL"
					GoTo Titel
				Case "POSTLEITZAHL"
					GoTo Postleitzahl
				Case "ORT"
					GoTo Ort
				Case "LAND"
					GoTo Land
				Case "PFPOSTLEITZAHL"
					GoTo PFPostleitzahl
				Case "BRIEFANREDE"
					GoTo Briefanrede
				Case "BRIEFGRUSS"
					GoTo Briefgruss
			End Select

			'Anrede
			Anrede:
			With cbAnrede
				' The list source is set inside BeginUpdate/EndUpdate and before the SelectedValue
				' binding, so the bound ident is matched against the ValueMember of an already
				' loaded list.
				.BeginUpdate()
				.DisplayMember = "Anrede"
				.ValueMember = "AnredeIdent"
				.DataSource = dsCrossRefAdressen.Tables("Anreden")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "AnredeIdent")
			End With
			' When the bound ident is not found in the list, the first entry is selected instead.
			If cbAnrede.SelectedIndex = -1 Then cbAnrede.SelectedIndex = 0
			If strReset = "ANREDE" Then GoTo Ende

			'BB (Berufsbezeichnung)
			BB:
			With cbBB
				.BeginUpdate()
				.DisplayMember = "Berufsbezeichnung"
				.ValueMember = "BerufsbezeichnungsIdent"
				.DataSource = dsCrossRefAdressen.Tables("Berufsbezeichnungen")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "BerufsbezeichnungsIdent")
			End With
			If cbBB.SelectedIndex = -1 Then cbBB.SelectedIndex = 0
			If strReset = "BB" Then GoTo Ende

			'Titel
			Titel:
			With cbTitel
				.BeginUpdate()
				.DisplayMember = "Titel"
				.ValueMember = "TitelIdent"
				.DataSource = dsCrossRefAdressen.Tables("Titel")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "TitelIdent")
			End With
			If cbTitel.SelectedIndex = -1 Then cbTitel.SelectedIndex = 0
			If strReset = "TITEL" Then GoTo Ende

			'Textboxen
			With _01txbAdressennummer
				.DataBindings.Add("Text", bsLieferantenQuickSng, "LieferantenNummer")
			End With

			With _01txbMatchCode
				.DataBindings.Add("Text", bsLieferantenQuickSng, "MatchCode")
			End With

			With txbName
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Adresse")
			End With

			With txbName2
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Adresse2")
			End With

			With txbAdressenzusatz
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Adressenzusatz")
			End With

			With txbStrasse
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Strasse")
			End With

			With txbTelefon
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Telefon")
			End With

			With txbFax
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Fax")
			End With

			With txbMobilTelefon
				.DataBindings.Add("Text", bsLieferantenQuickSng, "MobilTelefon")
			End With

			With txbeMailAdresse
				.DataBindings.Add("Text", bsLieferantenQuickSng, "eMailAdresse")
			End With

			'Ortsauswahl mit automatischer Füllung der anderen Ortsauswahl
			'1.) Postleitzahl
			Postleitzahl:
			' Postleitzahl, Ort and Land are all bound to the same OrtIdent column and differ only
			' in the displayed column, so choosing in one selects the same place in the others.
			With cbPostleitzahl
				.BeginUpdate()
				.DisplayMember = "Postleitzahl"
				.ValueMember = "OrtIdent"
				.DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "OrtIdent")
			End With
			If cbPostleitzahl.SelectedIndex = -1 Then cbPostleitzahl.SelectedIndex = 0
			If strReset = "POSTLEITZAHL" Then GoTo Ende

			'2.) Ort
			Ort:
			With cbOrt
				.BeginUpdate()
				' LongOrt is only the initial display; the SelectedValueChanged and LostFocus
				' handlers switch it to Ort.
				.DisplayMember = "LongOrt"
				.ValueMember = "OrtIdent"
				.DataSource = dsCrossRefAdressen.Tables("Orte")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "OrtIdent")
			End With
			If cbOrt.SelectedIndex = -1 Then cbOrt.SelectedIndex = 0
			If strReset = "ORT" Then GoTo Ende

			'3.) Land
			Land:
			With _05cbLand
				.BeginUpdate()
				.DisplayMember = "Land"
				.ValueMember = "OrtIdent"
				.DataSource = dsCrossRefAdressen.Tables("Orte")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "OrtIdent")
			End With
			' Here index 0 as well as -1 leads into the assignment, which leaves the selection on
			' the first entry either way.
			If _05cbLand.SelectedIndex < 1 Then _05cbLand.SelectedIndex = 0
			If strReset = "LAND" Then GoTo Ende

			'Postfachbehandlung
			PFPostleitzahl:
			With cbPFPostleitzahl
				.BeginUpdate()
				.DisplayMember = "Postleitzahl"
				.ValueMember = "OrtIdent"
				.DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
				.EndUpdate()
				' The post-office-box combo binds to its own column, PFOrtIdent, and is not linked
				' to the three place combos.
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "PFOrtIdent")
			End With
			If cbPFPostleitzahl.SelectedIndex = -1 Then cbPFPostleitzahl.SelectedIndex = 0
			If strReset = "PFPOSTLEITZAHL" Then GoTo Ende

			With txbPostfach
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Postfach")
			End With

			With chbPFPrivileg
				' Checked is bound to PFPrivileg, which subDoAction sets to 0 for a new row.
				.DataBindings.Add("Checked", bsLieferantenQuickSng, "PFPrivileg")
			End With

			'Briefanrede
			Briefanrede:
			With cbBriefanrede
				.BeginUpdate()
				.DisplayMember = "Briefanrede"
				.ValueMember = "BriefanredeIdent"
				.DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanreden")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "BriefanredeIdent")
			End With
			If cbBriefanrede.SelectedIndex = -1 Then cbBriefanrede.SelectedIndex = 0
			If strReset = "BRIEFANREDE" Then GoTo Ende

			'Briefgruss
			Briefgruss:
			With cbBriefgruss
				.BeginUpdate()
				.DisplayMember = "Briefgruss"
				.ValueMember = "BriefgrussIdent"
				.DataSource = dsCrossRefAdressen.Tables("Briefgruesse")
				.EndUpdate()
				.DataBindings.Add("SelectedValue", bsLieferantenQuickSng, "BriefgrussIdent")
			End With
			If cbBriefgruss.SelectedIndex = -1 Then cbBriefgruss.SelectedIndex = 0
			If strReset = "BRIEFGRUSS" Then GoTo Ende

			' Every run reaches this label, including a single-section rebind, so these two
			' bindings are always added.
			Ende:
			'AdresseTyp
			With rbPrivat
				' Only rbPrivat is bound; subTypSteuerung keeps rbFirma as its opposite.
				.DataBindings.Add("Checked", bsLieferantenQuickSng, "Adresstyp")
			End With

			'Bemerkung
			With _10txbBemerkung
				.DataBindings.Add("Text", bsLieferantenQuickSng, "Bemerkung")
			End With

		Catch ex As Exception
			Dim strTitle As String = "Datenbindung"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subDatenbindung"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Datenbindung nicht möglich"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
		' strClose is set before Close so FormClosing can tell OK from Cancel.
		strClose = "OK"
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
		strClose = "CANCEL"
		' The caller receives Cancel even when FormClosing goes on to save changes on the cancel
		' path.
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	''' <summary>
	''' Returns True when the input is invalid, which makes the callers in FormClosing cancel the
	''' close; valid input reaches End Function and returns the default False. An exception is shown
	''' and also returns False.
	''' </summary>
	Public Function fctValidierung() As Boolean
		Try
			' Trim makes a name of only blanks count as empty.
			If txbName.Text.Trim.Length = 0 Then
				MessageBox.Show("Der Nachname darf nicht leer sein!" + vbCrLf + vbCrLf + "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				txbName.Focus()
				Return True
			End If

			'Kontrolle der Adressennummer bei Neuanlage oder Änderung der Nummer bei Bearbeitung
			If strAdressennummerOld <> _01txbAdressennummer.Text Then
				' A positive result from fctSearchLieferantenNummer is taken as the number already
				' being in use.
				If fctSearchLieferantenNummer(_01txbAdressennummer.Text) > 0 Then
					MessageBox.Show("Die Adressennummer ist nicht eindeutig!" + vbCrLf + vbCrLf + "Bitte den Eintrag überprüfen1!", "Kontrolle Adressennummer", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					_01txbAdressennummer.Focus()
					Return True
				End If
			End If

		Catch ex As Exception
			Dim strTitle As String = "Validierung"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subValidierung"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Fehler bei der Validierung"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, _
			 MessageBoxDefaultButton.Button1)
		End Try
	End Function

	''' <summary>
	''' Decides, per action and per closing button, whether to discard, validate and save; setting
	''' e.Cancel keeps the dialog open after a failed validation or save, and settings are written
	''' only when the handler runs to its end.
	''' </summary>
	Private Sub frmLieferantenQuickSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		'Abfangroutine für leeres Array => Immer aussteigen und sonst nichts weiter <=
		'=================================================================================
		If intAnzahlAdressenQuick = 0 And strAktion <> "NEW" Then
			Call modDialoge.fctNoRecordMonitoring(1)
			Exit Sub
		End If

		'Abfrage und abarbeiten der einzelnen Modi
		'===============================================================================================================================
		Select Case strAktion
			' EDIT and DEL save through the adapter, and only when fctHatGeaendert reports a
			' change; for DEL the DelFlag set on load is already a change in the row.
			Case "EDIT", "DEL"
				' Cancel with changes asks via fctCancelMonitoring: Yes discards them, any other
				' answer validates and saves them.
				If strClose = "CANCEL" Then
					' EndEdit first pushes pending control edits into the row so that
					' fctHatGeaendert can see them.
					bsLieferantenQuickSng.EndEdit()

					If fctHatGeaendert(dsLieferantenQuickSng, "AdressenQuick", strAktion, "") = True Then
						If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
							bsLieferantenQuickSng.CancelEdit()
						Else
							If fctValidierung() = True Then
								e.Cancel = True
								Exit Sub
							End If

							If fctDatenaktualisierung() = True Then
								e.Cancel = True
								Exit Sub
							End If
						End If
					End If

				ElseIf strClose = "OK" Then
					bsLieferantenQuickSng.EndEdit()

					If fctHatGeaendert(dsLieferantenQuickSng, "AdressenQuick", strAktion, "") = True Then
						' OK with changes asks via fctOKMonitoring: Yes validates and saves, any
						' other answer discards.
						If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
							If fctValidierung() = True Then
								e.Cancel = True
								Exit Sub
							End If

							If fctDatenaktualisierung() = True Then
								e.Cancel = True
								Exit Sub
							End If
						Else
							bsLieferantenQuickSng.CancelEdit()
						End If
					End If
				End If

			' NEW and COPY are inserted through fctIncludeRecord without a change check; the
			' answer to the monitoring dialog decides whether validation and insert run, with the
			' same meaning per button as above.
			Case "NEW", "COPY"
				If strClose = "CANCEL" Then
					If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
						If fctValidierung() = True Then
							e.Cancel = True
							Exit Sub
						End If

						' fctIncludeRecord returns True only after a successful insert, so a
						' failure keeps the form open.
						If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
					End If

				ElseIf strClose = "OK" Then

					If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
						If fctValidierung() = True Then
							e.Cancel = True
							Exit Sub
						End If

						If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
					End If
				End If
		End Select

		' Not reached when a branch above cancelled the close, nor after the zero-row exit at the
		' top.
		Call subSchreibenSettings()
	End Sub

	''' <summary>
	''' Writes AdressenQuick back through the adapter and then mirrors an EDIT into the pool; True
	''' tells the caller to keep the form open, False lets it close.
	''' </summary>
	Public Function fctDatenaktualisierung() As Boolean
		Try
			If fctHatGeaendert(dsLieferantenQuickSng, "AdressenQuick", strAktion, "") = True Then
				' Uses the commands that the command builder generated from the select procedure's
				' result.
				daLieferantenQuickSng.Update(dsLieferantenQuickSng, "AdressenQuick")

				Select Case strAktion
					Case "EDIT", "NEW"
						Call subUpdateMulti()
					Case "COPY"
					Case "DEL"
				End Select
			End If

		Catch conEx As DBConcurrencyException
			' A DBConcurrencyException means the update touched no row; the row is re-read to tell
			' a deleted record from one whose values changed meanwhile.
			Select Case strAktion
				Case "NEW"
					Call fctNoIncludeMonitoring()
				Case "DEL"
					' fctdsLieferantenQuickSngFill returns 0 when the supplier row no longer
					' exists.
					If fctdsLieferantenQuickSngFill() = 0 Then
						Call fctDeleteNoRecordMonitoring()
					Else
						If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
							' True keeps the form open. Besides a failed update, this is the only path
							' that returns True; every other outcome lets closing proceed.
							Return True
						End If
					End If
				Case "EDIT"
					If fctdsLieferantenQuickSngFill() = 0 Then
						fctEditNoRecordMonitoring()
					Else
						' Yes keeps the form open with the re-read values now bound.
						If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
							Return True
						End If
					End If
			End Select

		Catch ex As Exception
			Dim strTitle As String = "Datenaktualisierung"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subDatenaktualisierung"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Probleme beim Aktualisieren der Daten"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
			' Any other error is shown and keeps the form open.
			Return True
		End Try
	End Function

	''' <summary>
	''' Clears the dataset and re-reads the row with the same command and ident, using the same
	''' constraint handling as subDBZugriff; the new count also updates intAnzahlAdressenQuick.
	''' </summary>
	Public Function fctdsLieferantenQuickSngFill() As Integer
		dsLieferantenQuickSng.Clear()

		dsLieferantenQuickSng.EnforceConstraints = False
		intAnzahlAdressenQuick = daLieferantenQuickSng.Fill(dsLieferantenQuickSng, "AdressenQuick")
		dsLieferantenQuickSng.EnforceConstraints = True

		Return intAnzahlAdressenQuick
	End Function

	''' <summary>
	''' Mirrors the current row into the pool table Lieferanten in dsDatenPool: NEW and COPY add a
	''' row, EDIT updates the row with the same ident. Postleitzahl and Ort are copied from the Orte
	''' lookup by OrtIdent, because the current row only holds the ident.
	''' </summary>
	Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
		'Änderung der entsprechenden Werte im Datenpool Lieferanten
		'============================================================================================================
		Try
			' An explicit strWert overrides strAktion, e.g. subUpdateMulti("EDIT") updates the
			' pool even while strAktion is NEW; with no argument the empty default falls back to
			' strAktion.
			Dim strUpdateAction As String = IIf(strWert.Length > 0, strWert, strAktion)

			Select Case strUpdateAction
				Case "NEW", "COPY" 'Neuanlage des Datenrecords in der Tabelle Lieferanten

					Dim BlattView As New DataView(dsDatenPool.Tables("Lieferanten"))
					Dim Blatt As DataRowView
					Dim intBlatt As Integer
					' AddNew on the view creates a row for the pool table that joins the table
					' only at EndEdit below.
					Blatt = BlattView.AddNew 'View mit BlattView.Addnew
					Blatt("LieferantenIdent") = bsLieferantenQuickSng.Current("LieferantenIdent")
					Blatt("DelFlag") = bsLieferantenQuickSng.Current("DelFlag")
					Blatt("LieferantenNummer") = bsLieferantenQuickSng.Current("LieferantenNummer")
					Blatt("MatchCode") = bsLieferantenQuickSng.Current("MatchCode")
					Blatt("Adresse") = bsLieferantenQuickSng.Current("Adresse")
					Blatt("Adresse2") = bsLieferantenQuickSng.Current("Adresse2")
					Blatt("Strasse") = bsLieferantenQuickSng.Current("Strasse")
					Blatt("Telefon") = bsLieferantenQuickSng.Current("Telefon")
					Blatt("Fax") = bsLieferantenQuickSng.Current("Fax")

					Dim OrtView As New DataView(dsCrossRefAdressen.Tables("Orte"))
					OrtView.Sort = "OrtIdent"
					' Find needs the Sort on OrtIdent; it returns -1 when the ident is not in
					' Orte, and then Postleitzahl and Ort stay unset.
					intBlatt = OrtView.Find(bsLieferantenQuickSng.Current("OrtIdent"))

					If intBlatt > -1 Then
						Blatt("Postleitzahl") = OrtView(intBlatt)("Postleitzahl")
						Blatt("Ort") = OrtView(intBlatt)("Ort")
					End If

					Blatt.EndEdit()
					' AcceptChanges marks the pool's rows unchanged, so the added row counts as
					' already stored rather than as a pending insert.
					dsDatenPool.Tables("Lieferanten").AcceptChanges()

				Case "EDIT"
					'In der Tabelle Lieferanten
					'============================
					Dim BlattView As New DataView(dsDatenPool.Tables("Lieferanten"))
					Dim intBlatt As Integer
					Dim intOrt As Integer

					BlattView.Sort = "LieferantenIdent"
					' When no pool row has this ident, Find returns -1 and the pool stays
					' unchanged.
					intBlatt = BlattView.Find(bsLieferantenQuickSng.Current("LieferantenIdent"))
					If intBlatt > -1 Then
						BlattView(intBlatt)("LieferantenNummer") = bsLieferantenQuickSng.Current("LieferantenNummer")
						BlattView(intBlatt)("DelFlag") = bsLieferantenQuickSng.Current("DelFlag")
						BlattView(intBlatt)("MatchCode") = bsLieferantenQuickSng.Current("MatchCode")
						BlattView(intBlatt)("Adresse") = bsLieferantenQuickSng.Current("Adresse")
						BlattView(intBlatt)("Adresse2") = bsLieferantenQuickSng.Current("Adresse2")
						BlattView(intBlatt)("Strasse") = bsLieferantenQuickSng.Current("Strasse")
						BlattView(intBlatt)("Telefon") = bsLieferantenQuickSng.Current("Telefon")
						BlattView(intBlatt)("Fax") = bsLieferantenQuickSng.Current("Fax")

						Dim OrtView As New DataView(dsCrossRefAdressen.Tables("Orte"))
						OrtView.Sort = "OrtIdent"
						intOrt = OrtView.Find(bsLieferantenQuickSng.Current("OrtIdent"))

						If intOrt > -1 Then
							BlattView(intBlatt)("Postleitzahl") = OrtView(intOrt)("Postleitzahl")
							BlattView(intBlatt)("Ort") = OrtView(intOrt)("Ort")
						End If
					End If

				Case "DEL"
					' DEL removes the current row from the binding source of frmAdressenSng's
					' default instance and moves its position back by one.
					frmAdressenSng.bsAlternativAdressenMulti.RemoveCurrent()
					frmAdressenSng.bsAlternativAdressenMulti.EndEdit()
					frmAdressenSng.bsAlternativAdressenMulti.MovePrevious()
			End Select

		Catch ex As Exception
			Dim strTitle As String = "Update Übersicht"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subAktionUpdateMulti"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Fehler beim Update der Records in Datenübersicht"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try

	End Sub

	''' <summary>
	''' Inserts the current row through usp_IdentityNewLieferantenQuick and takes the new ident from
	''' its output parameter; returns True once the insert has succeeded, otherwise the error is
	''' shown and the default False is returned.
	''' </summary>
	Public Function fctIncludeRecord() As Boolean
		Try
			con.ConnectionString = strConnectionString

			Dim cmdInsertIdentityQuick As New SqlClient.SqlCommand
			With cmdInsertIdentityQuick
				.Connection = con
				.CommandType = CommandType.StoredProcedure
				.CommandText = "usp_IdentityNewLieferantenQuick"

				With .Parameters
					.Add("@LieferantenNummer", SqlDbType.VarChar, 30).Value = bsLieferantenQuickSng.Current("LieferantenNummer")
					.Add("@DelFlag", SqlDbType.Bit).Value = bsLieferantenQuickSng.Current("DelFlag")

					.Add("@MatchCode", SqlDbType.VarChar, 30).Value = bsLieferantenQuickSng.Current("MatchCode")
					.Add("@AdressTyp", SqlDbType.Bit).Value = bsLieferantenQuickSng.Current("AdressTyp")

					.Add("@AdressstatusIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("AdressstatusIdent")
					.Add("@AdressgruppenIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("AdressgruppenIdent")

					.Add("@AnredeIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("AnredeIdent")
					.Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = bsLieferantenQuickSng.Current("BerufsbezeichnungsIdent")
					.Add("@TitelIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("TitelIdent")

					.Add("@Adresse", SqlDbType.VarChar, 50).Value = bsLieferantenQuickSng.Current("Adresse")
					.Add("@Adresse2", SqlDbType.VarChar, 50).Value = bsLieferantenQuickSng.Current("Adresse2")
					.Add("@Adressenzusatz", SqlDbType.VarChar, 50).Value = bsLieferantenQuickSng.Current("Adressenzusatz")
					.Add("@Strasse", SqlDbType.VarChar, 50).Value = bsLieferantenQuickSng.Current("Strasse")
					.Add("@OrtIdent", SqlDbType.Int).Value = bsLieferantenQuickSng.Current("OrtIdent")

					.Add("@PFOrtIdent", SqlDbType.Int).Value = bsLieferantenQuickSng.Current("PFOrtIdent")
					.Add("@Postfach", SqlDbType.VarChar, 10).Value = bsLieferantenQuickSng.Current("Postfach")
					.Add("@PFPrivileg", SqlDbType.Bit).Value = bsLieferantenQuickSng.Current("PFPrivileg")

					.Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("BriefanredeIdent")
					.Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = bsLieferantenQuickSng.Current("BriefgrussIdent")

					.Add("@Telefon", SqlDbType.VarChar, 30).Value = bsLieferantenQuickSng.Current("Telefon")
					.Add("@Fax", SqlDbType.VarChar, 30).Value = bsLieferantenQuickSng.Current("Fax")

					.Add("@MobilTelefon", SqlDbType.VarChar, 30).Value = bsLieferantenQuickSng.Current("MobilTelefon")
					.Add("@eMailAdresse", SqlDbType.VarChar, 50).Value = bsLieferantenQuickSng.Current("eMailAdresse")

					.Add("@Bemerkung", SqlDbType.Text).Value = bsLieferantenQuickSng.Current("Bemerkung")

					' Output-only; after ExecuteNonQuery it holds the ident that the procedure
					' assigned to the new row.
					.Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
				End With
			End With

			' Opened only if closed; the Finally block closes it on every path.
			If con.State = ConnectionState.Closed Then
				con.Open()
			End If
			cmdInsertIdentityQuick.ExecuteNonQuery() 'Command-Object

			Dim dtAdressenQuick As DataTable = dsLieferantenQuickSng.Tables("AdressenQuick")
			'The Identity value is returned in the @identity parameter.  
			dtAdressenQuick.Columns("LieferantenIdent").ReadOnly = False
			bsLieferantenQuickSng.Current("LieferantenIdent") = cmdInsertIdentityQuick.Parameters("@identity").Value
			' intAdressenIdent now points at the new row, so a later refill would read it.
			intAdressenIdent = CInt(cmdInsertIdentityQuick.Parameters("@identity").Value)
			dtAdressenQuick.Columns("LieferantenIdent").ReadOnly = True
			' Runs with strAktion, so NEW or COPY adds the new supplier, ident included, to the
			' pool table.
			Call subUpdateMulti()

			fctIncludeRecord = True

		Catch ex As Exception
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "fctIncludeRecord"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Anlegen eines Datensatzes nicht möglich"

			Call modDialoge.fctShowMessageError(strErrorText, "Neue Lieferantenadresse", MessageBoxButtons.OK, _
			 MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
		Finally
			con.Close()
		End Try
	End Function

	''' <summary>
	''' Restores size, position and splitter distances only when a non-empty size was stored; each
	''' splitter key that reads 0 keeps the designer's distance.
	''' </summary>
	Public Sub subLesenSettings()
		Try
			'Kontrolle der Qualität der eingelesenen Settings
			If fctReadSize("frmLieferantenQuickSng_Size", "A"c, Nothing).IsEmpty = False Then

				Me.Size = fctReadSize("frmLieferantenQuickSng_Size", "A"c, Nothing)
				Me.Location = fctReadPoint("frmLieferantenQuickSng_Location", "A"c, Nothing)

				' Example: a stored 0 keeps the current distance, a stored 250 moves the splitter
				' to 250.
				Me.scKopf__Links_Rechts.SplitterDistance = If(fctReadInt32("frmLieferantenQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing) = 0, Me.scKopf__Links_Rechts.SplitterDistance, fctReadInt32("frmLieferantenQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing))
				Me.scKopf__AdrNr_MatchCode.SplitterDistance = If(fctReadInt32("frmLieferantenQuickSng_scKopf__AdrNr_MatchCode_SD", "A"c, Nothing) = 0, Me.scKopf__AdrNr_MatchCode.SplitterDistance, fctReadInt32("frmLieferantenQuickSng_scKopf__AdrNr_MatchCode_SD", "A"c, Nothing))

				Me.scAnrede__BB.SplitterDistance = If(fctReadInt32("frmLieferantenQuickSng_scAnrede__BB_SD", "A"c, Nothing) = 0, Me.scAnrede__BB.SplitterDistance, fctReadInt32("frmLieferantenQuickSng_scAnrede__BB_SD", "A"c, Nothing))
				Me.scBB__Titel.SplitterDistance = If(fctReadInt32("frmLieferantenQuickSng_scBB__Titel_SD", "A"c, Nothing) = 0, Me.scBB__Titel.SplitterDistance, fctReadInt32("frmLieferantenQuickSng_scBB__Titel_SD", "A"c, Nothing))

				Me.scPlzOrt.SplitterDistance = If(fctReadInt32("frmLieferantenQuickSng_scPlzOrt_SD", "A"c, Nothing) = 0, Me.scPlzOrt.SplitterDistance, fctReadInt32("frmLieferantenQuickSng_scPlzOrt_SD", "A"c, Nothing))
			End If

		Catch ex As Exception
			Dim strTitle As String = "Einstellungen"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subLesenSettings"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Einstellungen für das Frame lassen sich nicht lesen"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

			'KeyWert löschen
			subWriteSize("frmLieferantenQuickSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
			' The Size(0,0) written above makes the IsEmpty test skip the stored values on the
			' next start; this flag stops the current form from writing its size back over it on
			' close.
			bolSizeReset = True
		End Try
	End Sub

	Public Sub subSchreibenSettings()
		Try
			If bolSizeReset = True Then
				Exit Sub
			End If

			subWriteSize("frmLieferantenQuickSng_Size", Me.Size, "A"c, Nothing)
			subWritePoint("frmLieferantenQuickSng_Location", Me.Location, "A"c, Nothing)

			subWriteint32("frmLieferantenQuickSng_scAnrede__BB_SD", Me.scAnrede__BB.SplitterDistance, "A"c, Nothing)
			subWriteInt32("frmLieferantenQuickSng_scBB__Titel_SD", Me.scBB__Titel.SplitterDistance, "A"c, Nothing)

			subWriteint32("frmLieferantenQuickSng_scPlzOrt_SD", Me.scPlzOrt.SplitterDistance, "A"c, Nothing)

			subWriteInt32("frmLieferantenQuickSng_scKopf__Links_Rechts_SD", Me.scKopf__Links_Rechts.SplitterDistance, "A"c, Nothing)
			subWriteint32("frmLieferantenQuickSng_scKopf__AdrNr_MatchCode_SD", Me.scKopf__AdrNr_MatchCode.SplitterDistance, "A"c, Nothing)

		Catch ex As Exception
			Dim strTitle As String = "Einstellungen"
			Dim strErrorText(4) As String
			strErrorText(0) = Me.Name
			strErrorText(1) = "subSchreibenSettings"
			strErrorText(2) = CStr(Err.Number)
			strErrorText(3) = Err.Description
			strErrorText(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

			Call modDialoge.fctShowMessageError(strErrorText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

#Region "Formatierung"
	''' <summary>
	''' A right click toggles the displayed column between the short Ort and the longer LongOrt.
	''' </summary>
	Private Sub cbOrt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown
		Try
			If e.Button = Windows.Forms.MouseButtons.Right Then
				cbOrt.Focus()

				If cbOrt.DisplayMember = "Ort" Then
					cbOrt.DisplayMember = "LongOrt"
				Else
					cbOrt.DisplayMember = "Ort"
				End If
			End If

		Catch ex As Exception
			Call modDialoge.fctShowMessageError({"AdressenSng", "cbOrt_MouseDown", CStr(Err.Number), Err.Description, _
			 "Mausbetätigung beim Feld Ort"}, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	Private Sub cbOrt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbOrt.SelectedValueChanged
		' IsNumeric filters out a SelectedValue that is Nothing or not numeric before it is
		' converted.
		If IsNumeric(cbOrt.SelectedValue) = True Then
			Dim intWert As Integer = CInt(cbOrt.SelectedValue)

			'Reset der DropDownListe
			cbOrt.DisplayMember = "Ort"

			'Werteverknüpfung
			cbPostleitzahl.SelectedValue = intWert
			' Postleitzahl and Land also use OrtIdent as value; the Ort and Postleitzahl handlers
			' set each other to the same ident, so the second call finds it already selected.
			_05cbLand.SelectedValue = intWert
		End If
	End Sub

	Private Sub cbOrt_LostFocus(sender As Object, e As EventArgs) Handles cbOrt.LostFocus
		'Reset der DropDownListe
		cbOrt.DisplayMember = "Ort"
	End Sub

	Private Sub cbPostleitzahl_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbPostleitzahl.MouseDown
		Try
			If e.Button = Windows.Forms.MouseButtons.Right Then
				cbPostleitzahl.Focus()
				' The ident is captured before DisplayMember changes and set again afterwards, so
				' the selected place survives the switch.
				Dim intIndex As Integer = CInt(cbPostleitzahl.SelectedValue)

				If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
					cbPostleitzahl.DisplayMember = "LongPlz"
					' 200 pixels widen the list for the long form; switching back, or leaving the
					' field, sets the width to the control's own width.
					cbPostleitzahl.DropDownWidth = 200
					cbPostleitzahl.SelectedValue = intIndex
				Else
					cbPostleitzahl.DisplayMember = "Postleitzahl"
					cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
				End If
				cbPostleitzahl.SelectedValue = intIndex
			End If

		Catch ex As Exception
			Call modDialoge.fctShowMessageError({"AdressenSng", "cbPostleitzahl_MouseDown", CStr(Err.Number), Err.Description, _
			 "Mausbetätigung beim Feld Postleitzahl"}, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	Private Sub cbPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPostleitzahl.SelectedValueChanged
		If IsNumeric(cbPostleitzahl.SelectedValue) = True Then
			Dim intWert As Integer = CInt(cbPostleitzahl.SelectedValue)

			cbOrt.SelectedValue = intWert
			_05cbLand.SelectedValue = intWert
		End If
	End Sub

	Private Sub cbPostleitzahl_LostFocus(sender As Object, e As EventArgs) Handles cbPostleitzahl.LostFocus
		'Reset der DropDownListe
		cbPostleitzahl.DisplayMember = "Postleitzahl"
		cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
	End Sub

	Private Sub cbPFPostleitzahl_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
		Try
			If e.Button = Windows.Forms.MouseButtons.Right Then
				cbPFPostleitzahl.Focus()
				' Same capture-and-restore of the ident as for cbPostleitzahl, applied to the
				' post-office-box place.
				Dim intIndex As Integer = CInt(cbPFPostleitzahl.SelectedValue)

				If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
					cbPFPostleitzahl.DisplayMember = "LongPlz"
					cbPFPostleitzahl.DropDownWidth = 200
					cbPFPostleitzahl.SelectedValue = intIndex
				Else
					cbPFPostleitzahl.DisplayMember = "Postleitzahl"
					cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
					cbPFPostleitzahl.SelectedValue = intIndex
				End If
			End If

		Catch ex As Exception
			Call modDialoge.fctShowMessageError({"AdressenSng", "cbPFPostleitzahl_MouseDown", CStr(Err.Number), Err.Description, _
			 "Mausbetätigung beim Feld Postleitzahl"}, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	Private Sub cbPFPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged
		If IsNumeric(cbPFPostleitzahl.SelectedValue) = True Then
		End If
	End Sub

	Private Sub cbPFPostleitzahl_LostFocus(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.LostFocus
		'Reset der DropDownListe
		cbPFPostleitzahl.DisplayMember = "Postleitzahl"
		cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
	End Sub

	' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
	Private Sub BriefanredeAnpassung(sender As Object, e As EventArgs) Handles txbName.TextChanged, txbName2.TextChanged, _
	 cbTitel.SelectedIndexChanged
		' Same call as at the end of Load, repeated on each change of the name, the second name or
		' the title.
		Call modFunktionen.subBriefanredenChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, _
		 cbTitel.Text.ToString, cbBB.Text.ToString, "")
	End Sub

	''' <summary>
	''' Both radios go through subTypSteuerung with bolWert True, so saving and restoring the
	''' indexes happens only on user clicks, not at load.
	''' </summary>
	Private Sub rbTyp_Click(sender As Object, e As EventArgs) Handles rbFirma.Click, rbPrivat.Click
		Call subTypSteuerung(True)
	End Sub

	''' <summary>
	''' Lays the form out for a private or a company address from the state of rbPrivat. Example:
	''' Privat with Titel index 2; clicking Firma saves 2, sets Titel to 0 and disables it; clicking
	''' Privat restores 2. A repeated click on the same radio exits early, so the saved indexes are
	''' not overwritten by the Firma defaults.
	''' </summary>
	Sub subTypSteuerung(ByVal bolWert As Boolean)
		If rbPrivat.Checked = True Then
			Me.rbFirma.Checked = False

			'Falls nicht verändert, dann raus
			If strLastClickedField = "Privat" Then Exit Sub

			Me.lblName.Text = "Nachname"
			Me.lblName2.Text = "Vorname"
			If bolWert = True Then
				Me.cbTitel.SelectedIndex = intTitelOld
				Me.cbAnrede.SelectedIndex = intAnredeOld
				Me.cbBB.SelectedIndex = intBBOld
			End If
			Me.cbTitel.Enabled = True
			Me.cbBB.Enabled = True

			strLastClickedField = "Privat"

		Else
			Me.rbFirma.Checked = True

			'Falls nicht verändert, dann raus
			If strLastClickedField = "Firma" Then Exit Sub

			Me.lblName.Text = "Firmenname"
			Me.lblName2.Text = "Firmenname 2"

			If bolWert = True Then
				intTitelOld = cbTitel.SelectedIndex
				intAnredeOld = cbAnrede.SelectedIndex
				intBBOld = cbBB.SelectedIndex
			End If

			Me.cbAnrede.SelectedIndex = 1  'Firma bei Anrede
			Me.cbTitel.SelectedIndex = 0
			Me.cbTitel.Enabled = False
			Me.cbBB.SelectedIndex = 0
			Me.cbBB.Enabled = False

			strLastClickedField = "Firma"
		End If
	End Sub

	Private Sub txbAdressennummer_ModifiedChanged(sender As Object, e As EventArgs) Handles _01txbAdressennummer.ModifiedChanged

	End Sub

	''' <summary>
	''' Runs after Load, when subDoAction has already added the NEW row, so Current is the new row
	''' here.
	''' </summary>
	Private Sub frmLieferantenQuickSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		'Sicherung für die Erzeugung einer neuen Adressennummer
		'Muss als Eventhandler angelegt sein !!!
		'==========================================================================================================================

		If strAktion = "NEW" Then
			' With auto-numbering on, fctNeueAutoNummerArray returns an array: a non-empty element
			' 0 marks an error, which is passed with elements 2 to 5 to subFehlerFalschesFormat;
			' otherwise element 1 is the new number.
			If subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing) = True Then
				Me._01txbAdressennummer.Text = ""
				Dim strMeldung() As String = fctNeueAutoNummerArray("Lieferant")

				If Not strMeldung(0) = "" Then
					Call modFunktionen.subFehlerFalschesFormat(strMeldung(0), strMeldung(2), strMeldung(3), strMeldung(4), _
					 strMeldung(5))
				Else
					Me._01txbAdressennummer.Text = strMeldung(1)
					bsLieferantenQuickSng.Current("Lieferantennummer") = strMeldung(1)
				End If
			Else
				' Without auto-numbering the number starts empty for the user to type;
				' fctValidierung then checks the typed value for uniqueness.
				Me._01txbAdressennummer.Text = ""
				bsLieferantenQuickSng.Current("LieferantenNummer") = ""
			End If
		End If
	End Sub
#End Region
End Class
