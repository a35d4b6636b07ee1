' Builds a parameter set for the FktDruck report engine and starts printing or preview of either a
' booking document or a dunning letter. subDrucken and subDruckenMahnung each create a
' CDruckManager and take a print object from it. They fill its Parameter collection from settings
' keyed by a document class code and from RTF texts in the database, then pass it to Drucken.
' fctReportsVerzWithBackslash finds the Reports folder for default images and leaves the process's
' current directory there. Exceptions during setup or printing are caught and shown in a message
' box, not passed to the caller.
Option Compare Text
Option Explicit On

Imports System
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports FktDruck

Module modDrucken

	''' <summary>
	''' Key for the first-page header RTF, shared by both print routines.
	''' </summary>
	Public Const cPRM_KopfRTFErsteSeite As String = "KopfRTFErsteSeite"

	''' <summary>
	''' A non-blank strNurVorschau is passed through as NurVorschau unchanged. Otherwise NurVorschau
	''' becomes "1" when the DefDruckVorschau setting is true and "2" when it is false, so an empty
	''' argument with preview switched off yields "2". intDokNr serves both as BuchungsIdent and for
	''' every fctDBRTFText lookup.
	''' </summary>
	Public Sub subDrucken(ByVal intBuchartIdent As Integer	, _
						  ByVal intDokNr As Integer			, _
						  ByVal strNurVorschau As String	)
		Dim objDruckManager As New FktDruck.CDruckManager
		Dim objFakturaDruckObjekt As CFakturaDruckObjekt = objDruckManager.NewFakturaDruckObjekt
		Dim strKlasse As String
		Try
			' The codes of frmEinstellungen's document groups (RG, LS, GS, BG, AG, AGB, MNG). A
			' booking type not listed here leaves strKlasse empty, so the keys read below come
			' out as "DefDruck__..." with no class code.
			Select Case intBuchartIdent
				Case eSysBuchart.Angebot                : strKlasse = "AG"
				Case eSysBuchart.Rechnung               : strKlasse = "RG"
				Case eSysBuchart.Lieferschein           : strKlasse = "LS"
				Case eSysBuchart.Gutschrift             : strKlasse = "GS"
				Case eSysBuchart.VerbrauchsgutschriftNN : strKlasse = "VBG"
				' Cash sales and orders share class BG and so read one set of settings;
				' Auftragsbestaetigung and AnlieferavisoNN likewise share AGB. For a Rechnung the
				' keys read below look like "DefDruck_RG_FussDrucken".
				Case eSysBuchart.Barverkauf, eSysBuchart.Bestellung : strKlasse = "BG"
				Case eSysBuchart.Divers                 : strKlasse = "DV"
				Case eSysBuchart.Auftragsbestaetigung   : strKlasse = "AGB"
				Case eSysBuchart.AnlieferavisoNN        : strKlasse = "AGB"
				Case eSysBuchart.Mahnung                : strKlasse = "MNG"
			End Select

			' Initialisieren der Parameter
			objFakturaDruckObjekt.Parameter.Add("NurVorschau"					, _
								If(Not String.IsNullOrWhiteSpace(strNurVorschau), strNurVorschau, _
								If(subReadBoolean("DefDruckVorschau", "A"), "1", "2")))
			objFakturaDruckObjekt.Parameter.Add("BuchungsIdent"					, intDokNr)
			objFakturaDruckObjekt.Parameter.Add("ConnectionString"				, modDB.strConnectionString)
			objFakturaDruckObjekt.Parameter.Add("RTF_Bereinigen"				, 1)
			objFakturaDruckObjekt.Parameter.Add("RTF_ParEntfernen"				, 0)
			objFakturaDruckObjekt.Parameter.Add("RTF_LLSkipReturnAtEndOfRTF"	, 1)
			objFakturaDruckObjekt.Parameter.Add("RTF_SelektiertenTextVerwenden"	, 0)
			' The path is relative. Once fctReportsVerzWithBackslash below has run, the current
			' directory is the Reports folder beside the assembly, and ..\Reports\Faktura.lst
			' resolved from there points back into that same folder.
			objFakturaDruckObjekt.Parameter.Add("ReportDatei"					, "..\Reports\Faktura.lst")
			' Fetched once for all image branches. On failure it returns "", and the default image
			' names are then tested relative to whatever the current directory is at that moment.
			Dim strReportsVerz As String = fctReportsVerzWithBackslash()
			' Each page section follows one pattern: its Drucken setting gates it, Intern adds
			' database RTF text, Extern adds an image path, and both may be on. With Drucken on
			' but Intern or Extern off, that key is not added at all, whereas with Drucken off
			' both keys are added as empty strings.
			If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteIntern", "S") Then
					objFakturaDruckObjekt.Parameter.Add(cPRM_KopfRTFErsteSeite, _
														fctDBRTFText(strKlasse, eRTFTextTyp.KopftextErsteSeite, intDokNr))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteExtern", "S") Then
					' Option Compare Text makes this comparison case-insensitive. A value equal to
					' the default file name means that file in the Reports folder, and any other
					' value is used as a path of its own. A file that does not exist is passed as
					' "", so the report gets no image.
					If fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S") = "KopfgrafikErsteSeite.png" Then
						objFakturaDruckObjekt.Parameter.Add("KopfgrafikErsteSeite", _
															If(File.Exists(strReportsVerz & "KopfgrafikErsteSeite.png"), strReportsVerz & _
								"KopfgrafikErsteSeite.png", ""))
					Else
						' A relative setting such as "Logo.png" is checked by File.Exists against
						' the current directory, which after the call above is the Reports folder;
						' the value itself is passed on still relative.
						objFakturaDruckObjekt.Parameter.Add("KopfgrafikErsteSeite", _
															If(File.Exists(fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S")), _
															fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S"), ""))
					End If
				End If
			Else
				objFakturaDruckObjekt.Parameter.Add(cPRM_KopfRTFErsteSeite, "")
				objFakturaDruckObjekt.Parameter.Add("KopfgrafikErsteSeite", "")
			End If
			' Same pattern for the pages after the first.
			If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenIntern", "S") Then
					objFakturaDruckObjekt.Parameter.Add("KopfRTFFolgeseiten", _
														fctDBRTFText(strKlasse, eRTFTextTyp.KopftextFolgeseiten, intDokNr))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenExtern", "S") Then
					If fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S") = "KopfgrafikFolgeseiten.png" Then
						objFakturaDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten", _
															If(File.Exists(strReportsVerz & "KopfgrafikFolgeseiten.png"), _
															strReportsVerz & "KopfgrafikFolgeseiten.png", ""))
					Else
						objFakturaDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten", _
															If(File.Exists(fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S")), _
															fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S"), ""))
					End If
				End If
			Else
				objFakturaDruckObjekt.Parameter.Add("KopfRTFFolgeseiten", "")
				objFakturaDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten", "")
			End If

			If subReadBoolean("DefDruck_" & strKlasse & "_FussDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_FussIntern", "S") Then
					objFakturaDruckObjekt.Parameter.Add("FussRTF", _
														fctDBRTFText(strKlasse, eRTFTextTyp.Fuesstext, intDokNr))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_FussExtern", "S") Then
					If fctReadString("DefDruck_" & strKlasse & "_Fussgrafik", "S") = "Fussgrafik.png" Then
						objFakturaDruckObjekt.Parameter.Add("Fussgrafik", _
															If(File.Exists(strReportsVerz & "Fussgrafik.png"), _
															strReportsVerz & "Fussgrafik.png", ""))
					Else
						objFakturaDruckObjekt.Parameter.Add("Fussgrafik", _
															If(File.Exists(fctReadString("DefDruck_" & strKlasse & _
																"_Fussgrafik", "S")), fctReadString("DefDruck_" & strKlasse & "_Fussgrafik", "S"), ""))
					End If
				End If
			Else
				objFakturaDruckObjekt.Parameter.Add("FussRtf", "")
				objFakturaDruckObjekt.Parameter.Add("Fussgrafik", "")
			End If

			' Unlike the page sections, this key is always added: it holds the information block
			' RTF when InfoblockDrucken is set, otherwise "".
			objFakturaDruckObjekt.Parameter.Add("InformationsblockRTF"			, _
				If(subReadBoolean("DefDruck_" & strKlasse & "_InfoblockDrucken", "S"), _
				fctDBRTFText(strKlasse, eRTFTextTyp.InformationsblockZusatz, intDokNr), ""))

			' A colon and space are appended to the configured name, so an empty name still
			' produces ": ".
			objFakturaDruckObjekt.Parameter.Add("BezeichnungQualID1"			, fctReadString("StrgLagerQualID1Name", "S") & ": ")
			objFakturaDruckObjekt.Parameter.Add("BezeichnungQualID2"			, fctReadString("StrgLagerQualID2Name", "S") & ": ")
			objFakturaDruckObjekt.Parameter.Add("TrennerGueteTonalitaet"		, fctReadString("DefDruck_" & strKlasse & "_TrennerGueteTon", "S"))
			objFakturaDruckObjekt.Parameter.Add("Ruecksendeadresse"				, _
									If(subReadBoolean("DefDruck_" & strKlasse & "_RSADrucken", "S"), _
									fctReadString("DefDruck_" & strKlasse & "_RSA", "S"), ""))
			' The Boolean from subReadBoolean is compared with "True" and IIf maps it to 1 or 0,
			' so the engine receives an integer flag. PositionspalteDrucken below reads one key
			' without a class code, so it applies to every document class.
			objFakturaDruckObjekt.Parameter.Add("AdresseDrucken"				, _
				IIf(subReadBoolean("DefDruck_" & strKlasse & "_AdresseDrucken", "S") = "True", 1, 0))
			objFakturaDruckObjekt.Parameter.Add("PositionspalteDrucken"			, _
				IIf(subReadBoolean("DefDruckPositionsspalteDrucken", "S") = "True", 1, 0))
				' Runs only after every parameter is added and stays inside the Try, so errors
				' raised by the engine also end in the message box below.
				objDruckManager.Drucken(objFakturaDruckObjekt)
		Catch ex As Exception
			' Formatting ex calls its ToString, so the box shows type, message and stack trace.
			' Nothing is rethrown, and the caller cannot tell that printing failed.
			MessageBox.Show(String.Format("Exception beim Druck: {0}", ex))
		End Try
	End Sub

	''' <summary>
	''' Same flow as subDrucken for a dunning letter. The class is fixed to MNG, so it shares its
	''' settings with bookings of type Mahnung, and intMahnungIdent serves both as the report key
	''' and for every RTF lookup.
	''' </summary>
	Public Sub subDruckenMahnung( ByVal intMahnungIdent As Integer, _
								  ByVal strNurVorschau As String)
		Dim objDruckManager As New FktDruck.CDruckManager
		Dim objMahnungDruckObjekt As FktDruck.CMahnungDruckObjekt = objDruckManager.NewMahnungDruckObjekt
		Dim strKlasse As String
		Try
			strKlasse = "MNG"
			' Initialisieren der Parameter
			objMahnungDruckObjekt.Parameter.Add("NurVorschau"					, _
								If(Not String.IsNullOrWhiteSpace(strNurVorschau), strNurVorschau, _
								If(subReadBoolean("DefDruckVorschau", "A"), "1", "2")))
			objMahnungDruckObjekt.Parameter.Add("MahnungIdent".ToLower()		, intMahnungIdent)
			objMahnungDruckObjekt.Parameter.Add("ConnectionString"				, modDB.strConnectionString)
			' Apart from the report file, this routine adds none of the RTF_ flags, quality
			' labels, separator or position-column parameters that subDrucken sets.
			objMahnungDruckObjekt.Parameter.Add("REPORTDatei"					, "..\Reports\Mahnung.lst")

			Dim strReportsVerz As String = fctReportsVerzWithBackslash()
			If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteIntern", "S") Then

					objMahnungDruckObjekt.Parameter.Add(cPRM_KopfRTFErsteSeite			, fctDBRTFText(strKlasse, eRTFTextTyp.KopftextErsteSeite, intMahnungIdent))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_1SeiteExtern", "S") Then
					If fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S") = "KopfgrafikErsteSeite.png" Then
						objMahnungDruckObjekt.Parameter.Add("KopfgrafikErsteSeite"	, If(File.Exists(strReportsVerz & "KopfgrafikErsteSeite.png"), strReportsVerz & _
								"KopfgrafikErsteSeite.png", ""))
					Else
						objMahnungDruckObjekt.Parameter.Add("KopfgrafikErsteSeite"	, If(File.Exists(fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S")), _
								fctReadString("DefDruck_" & strKlasse & "_KopfgrafikErsteSeite", "S"), ""))
					End If
				End If
			Else
				objMahnungDruckObjekt.Parameter.Add(cPRM_KopfRTFErsteSeite			, "")
				objMahnungDruckObjekt.Parameter.Add("KopfgrafikErsteSeite"			, "")
			End If
			If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenIntern", "S") Then
					objMahnungDruckObjekt.Parameter.Add("KopfRTFFolgeseiten"		, fctDBRTFText(strKlasse, eRTFTextTyp.KopftextFolgeseiten, intMahnungIdent))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_FolgeseitenExtern", "S") Then
					If fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S") = "KopfgrafikFolgeseiten.png" Then
						objMahnungDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten"	, If(File.Exists(strReportsVerz & "KopfgrafikFolgeseiten.png"), strReportsVerz & "KopfgrafikFolgeseiten.png", ""))
					Else
						objMahnungDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten"	, If(File.Exists(fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S")), _
								fctReadString("DefDruck_" & strKlasse & "_KopfgrafikFolgeseiten", "S"), ""))
					End If
				End If
			Else
				objMahnungDruckObjekt.Parameter.Add("KopfRTFFolgeseiten"			, "")
				objMahnungDruckObjekt.Parameter.Add("KopfgrafikFolgeseiten"			, "")
			End If

			If subReadBoolean("DefDruck_" & strKlasse & "_FussDrucken", "S") Then
				If subReadBoolean("DefDruck_" & strKlasse & "_FussIntern", "S") Then
					objMahnungDruckObjekt.Parameter.Add("FussRTF"					, fctDBRTFText(strKlasse, eRTFTextTyp.Fuesstext, intMahnungIdent))
				End If
				If subReadBoolean("DefDruck_" & strKlasse & "_FussExtern", "S") Then
					If fctReadString("DefDruck_" & strKlasse & "_Fussgrafik", "S") = "Fussgrafik.png" Then
						objMahnungDruckObjekt.Parameter.Add("Fussgrafik"			, If(File.Exists(strReportsVerz & "Fussgrafik.png"), _
								strReportsVerz & "Fussgrafik.png", ""))
					Else
						objMahnungDruckObjekt.Parameter.Add("Fussgrafik"			, If(File.Exists(fctReadString("DefDruck_" & strKlasse & _
									"_Fussgrafik", "S")), fctReadString("DefDruck_" & strKlasse & "_Fussgrafik", "S"), ""))
					End If
				End If
			Else
				objMahnungDruckObjekt.Parameter.Add("FussRtf"						, "")
				objMahnungDruckObjekt.Parameter.Add("Fussgrafik"					, "")
			End If
			objMahnungDruckObjekt.Parameter.Add("InformationsblockRTF"				, If(subReadBoolean("DefDruck_" & _
							strKlasse & "_InfoblockDrucken", "S"), fctDBRTFText(strKlasse, eRTFTextTyp.InformationsblockZusatz, _
							intMahnungIdent), ""))
			objMahnungDruckObjekt.Parameter.Add("Ruecksendeadresse"					, If(subReadBoolean("DefDruck_" & strKlasse & _
									"_RSADrucken", "S"), fctReadString("DefDruck_" & strKlasse & "_RSA", "S"), ""))
			objMahnungDruckObjekt.Parameter.Add("AdresseDrucken"					, IIf(subReadBoolean("DefDruck_" & strKlasse & _
									"_AdresseDrucken", "S") = "True", 1, 0))
			' The upper and lower letter texts come from fctDBRTFTextMahnung with selector 1 and 2
			' respectively.
			objMahnungDruckObjekt.Parameter.Add("RTFObertext"						, fctDBRTFTextMahnung(1, intMahnungIdent))
			objMahnungDruckObjekt.Parameter.Add("RTFUntertext"						, fctDBRTFTextMahnung(2, intMahnungIdent))
			objDruckManager.Drucken(objMahnungDruckObjekt)
		Catch ex As Exception
			MessageBox.Show(String.Format("Exception beim Druck der Mahnung: {0}", ex))
		End Try
	End Sub

	''' <summary>
	''' Sets the process's current directory to the folder of the executing assembly, then changes
	''' into its Reports subfolder. The directory stays changed after return, which affects later
	''' relative paths. The trailing backslash lets callers append a file name directly.
	''' </summary>
	Public Function fctReportsVerzWithBackslash() As String
		Try
			'Get the current directory, typically in the bin folder
			Dim startupPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location())
			'Change the current directory to the Reports folder inside the current folder
			IO.Directory.SetCurrentDirectory(startupPath)
			' ChDir is relative and depends on the SetCurrentDirectory call just before it. If
			' Reports is missing it throws, and the current directory stays at the assembly
			' folder.
			ChDir("Reports")
			'Get the absolute path for the reports directory
			Return (System.IO.Directory.GetCurrentDirectory & "\")
		Catch ex As exception
			fctShowMessageError(New String() {"modDruck", "fctReportsVerzWithBackslash", Err.Number, Err.Description, "Fehler beim Wechsel ins Verzeichnis Report"}, _
				   "Verzeichnis-Wechsel", _
				   MessageBoxButtons.OK, _
				   MessageBoxIcon.Hand, _
				   MessageBoxDefaultButton.Button1)
			' After the error box, "" lets the print routines carry on; they then test bare file
			' names.
			Return ""
		End Try
	End Function


End Module
