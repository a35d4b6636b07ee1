Imports combit.ListLabel17

Friend Class CListLabel

    Private WithEvents mLL As ListLabel

    ''' <summary>
    ''' Returns True only when printing finished; a user cancel returns False without an exception,
    ''' other errors propagate.
    ''' </summary>
    Public Function Drucken(ListLabelReportDatei As String _
                , Daten As Object _
                , Optional VariablenWerte As IEnumerable(Of CItem) = Nothing _
                , Optional parZusatzdateien As List(Of String) = Nothing _
                , Optional prmPrintOptions As CH_PrintOptions = Nothing _
                , Optional FooterDaten As Object = Nothing _
                , Optional pZielDateiname As String = "LLReport.lst") As Boolean

        Drucken = False

        Try

            ' Name of catalog file (where the template will be copied to the TEMP directory for editing)
            Dim vKatalogDatei As String

            Dim vPrintOptions As CH_PrintOptions

            ' Achtung : mindestens eine Zieldatei muss angegeben sein !! andernfalls
            ' Address  0x10033feae3 ist in 6 aufgetreten:LLNET.DLL bei 0x10033fe000+000eae3.

            ' Initialize the ListLabel object
            '***************************
            If prmPrintOptions Is Nothing Then
                ' Without options the defaults of a new CH_PrintOptions apply.
                vPrintOptions = New CH_PrintOptions
            Else
                vPrintOptions = prmPrintOptions.Clone(True)
            End If

            mLL = GetListLabelObject()

            ' Set up the variables
            '**********************
            If VariablenWerte IsNot Nothing Then
                For Each tmpVar As CItem In VariablenWerte
                    mLL.Variables.Add(tmpVar.Text, tmpVar.Wert)
                Next
            End If


            ' Initialize recordset and commit data to ListLabel
            '****************************************
            mLL.DataSource = Daten

            ' Copy template catalog file and template (lst) file from Application folder to the TEMP directory
            '*********************************************************************

            vKatalogDatei = pZielDateiname

            ' A name whose extension is not lst (compared case-insensitively) gets ".lst"
            ' appended; an empty name falls back to LLReport.lst.
            If CString.HatInhalt(vKatalogDatei) Then
                If Not CString.SindGleich(CFilesystem.ExtractExtensionFromFilename(vKatalogDatei, False), "lst", True) Then vKatalogDatei &= ".lst"
            Else
                vKatalogDatei = "LLReport.lst"
            End If

            vKatalogDatei = CGH.GetTempDir() & vKatalogDatei

            ' Copy the template file to the temp directory to enable the user to change the design
            Dim llDataFile As New IO.FileInfo(ListLabelReportDatei)
            ' The engine works on this temp copy, overwritten on each run, so design changes land
            ' in the copy and not in ListLabelReportDatei.
            llDataFile.CopyTo(vKatalogDatei, True)


            ' Copy the additional files to the temp directory
            If parZusatzdateien IsNot Nothing Then
                Dim vFilePath As String
                vFilePath = CFilesystem.ExtractDirFromFullFilename(ListLabelReportDatei)
                If vFilePath = "\" Then vFilePath = ""

                For Each tmpFilename As String In parZusatzdateien
                    llDataFile = New IO.FileInfo(tmpFilename)
                    ' Extra files land flat in the temp directory under their own names, next to
                    ' the template copy; equal names overwrite each other.
                    llDataFile.CopyTo(CGH.GetTempDir() & CFilesystem.ExtractFilenameFromFullFilename(tmpFilename, True), True)
                Next
            End If

            mLL.AutoProjectFile = vKatalogDatei

            mLL.AutoShowSelectFile = False
            mLL.AutoProjectType = LlProject.List

            ' Export Optionen
            mLL.Core.LlSetOption(LlOption.HelpAvailable, 0)
            mLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "Export.File", vPrintOptions.DefaultPDFExportFilename)
            mLL.Core.LlSetOption(LlOption.SkipReturnAtEndOfRTF, If(vPrintOptions.SkipReturnAtEndOfRTF, 1, 0))

            ' immer zurück zum Standarddrucker drucken
            mLL.Core.LlSetOption(171, 1)
            mLL.Core.LlSetOptionString(LlOptionString.ExportsAllowed, "PRN;PDF;PRV")

            ' A preview request or a named printer prints without the options dialog; otherwise
            ' the user picks the destination in the dialog.
            If vPrintOptions.PreviewOnly OrElse CString.HatInhalt(vPrintOptions.Printername) Then
                If vPrintOptions.PreviewOnly Then
                    mLL.AutoDestination = LlPrintMode.Preview
                Else
                    mLL.AutoDestination = LlPrintMode.Normal
                End If

                mLL.AutoShowPrintOptions = False


                ' Each copy is a separate Print call.
                If (vPrintOptions.AnzahlExemplare > 1) Then
                    For I = 1 To vPrintOptions.AnzahlExemplare
                        mLL.Print(vPrintOptions.Printername)
                    Next
                Else
                    ' print one example with addional print in preview
                    mLL.Print(vPrintOptions.Printername)
                End If
            Else
                mLL.Core.LlSetOptionString(LlOptionString.ExportsAllowed, "PRN;PDF;PRV")
                mLL.AutoShowPrintOptions = True
                mLL.Print()
            End If

            ' Reached only after printing succeeded.
            Drucken = True

        Catch ex As combit.ListLabel17.LL_User_Aborted_Exception
            ' nicht melden

        Catch ex As Exception
            Throw
        Finally
            If mLL IsNot Nothing Then
                mLL.Dispose()
                mLL = Nothing
            End If
        End Try
    End Function

    Private Function GetListLabelObject() As ListLabel
        If mLL Is Nothing Then
            mLL = New ListLabel
            mLL.LicensingInfo = "<LICENSING_INFO>"
        End If
        Return mLL
    End Function

End Class
