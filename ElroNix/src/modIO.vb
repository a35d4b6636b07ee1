' Wraps System.IO.Path helpers so that a bad path argument shows a German message box instead of
' throwing. It also builds labeled text for Windows special folders and counts the programs
' registered for opening PDF files. The path wrappers catch only ArgumentException. On it,
' fctGetFileName and fctGetDirectoryName list the invalid characters and return Nothing, while the
' others report through modDialoge.fctShowMessageError and return String.Empty, so callers must
' test for both. The methods share no state and can be called in any order.
Option Compare Text
Imports Microsoft.Win32
Module modIO

    Function fctGetFileName(ByVal strPathFile As String) As String
        Try
            ' Only ArgumentException is caught; any other exception type passes through to the
            ' caller.
            Return System.IO.Path.GetFileName(strPathFile)
        Catch ex As ArgumentException
            ' Assigning the Char array to a String joins the characters into one string for the
            ' message text; this relies on implicit conversion being allowed in this project.
            Dim strMsg As String = System.IO.Path.GetInvalidFileNameChars
            MessageBox.Show("Der Dateiname enthält mindestens eines" & vbCrLf &
                            "der folgenden ungültigen Zeichen: " _
                            & strMsg & " " & vbCrLf & vbCrLf &
                            "Bitte korrigieren Sie die Angaben!",
                            "Ungültige Zeichen in Dateiname",
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Returns Nothing rather than String.Empty as fctGetExtension does, so callers of this
            ' method must check for Nothing.
            Return Nothing
        End Try
    End Function

    Function fctGetExtension(ByVal strPathFile As String) As String
        Try
            Return System.IO.Path.GetExtension(strPathFile)
        Catch ex As ArgumentException
            ' The array carries module name, method name, the VB Err number and description, and a
            ' short German note; Err.Number becomes text through implicit conversion.
            modDialoge.fctShowMessageError(New String() {"modIO", "fctGetExtension", Err.Number, Err.Description, "Fehlerhafter Übergabewert"}, "Extension zurückgeben", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return String.Empty
        End Try
    End Function

    Function fctChangeExtension(ByVal strPathFile As String, ByVal strNewExt As String) As String
        Try
            ' Passing Nothing as strNewExt removes the existing extension, per
            ' Path.ChangeExtension; for example ("a\b.txt", ".pdf") gives "a\b.pdf".
            Return System.IO.Path.ChangeExtension(strPathFile, strNewExt)
        Catch ex As ArgumentException
            modDialoge.fctShowMessageError(New String() {"modIO", "fctChangeExtension", Err.Number, Err.Description, "Fehlerhafter Übergabewert"}, "Ändern der Extension", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return String.Empty
        End Try
    End Function

    Function fctGetDirectoryName(ByVal strPathFile As String) As String
        Try
            Return System.IO.Path.GetDirectoryName(strPathFile)
        Catch ex As ArgumentException
            ' Lists the invalid path characters rather than the file name characters, matching a
            ' check on a whole path.
            Dim strMsg As String = System.IO.Path.GetInvalidPathChars
            MessageBox.Show("Der Pfad enthält mindestens" & vbCrLf &
                             "eines der folgenden ungültigen" & vbCrLf &
                             "Zeichen: " _
                            & strMsg & " " & vbCrLf & vbCrLf &
                            "Bitte korrigieren Sie die Angaben!",
                            "Ungültige Zeichen in Dateiname",
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Returns Nothing on a bad argument, like fctGetFileName and unlike the String.Empty
            ' of the other wrappers.
            Return Nothing
        End Try
    End Function

    Function fctGetFileNameWithoutExtension(ByVal strPathFile As String) As String
        Try
            Return System.IO.Path.GetFileNameWithoutExtension(strPathFile)
        Catch ex As ArgumentException
            modDialoge.fctShowMessageError(New String() {"modIO", "fctGetFileNameWithoutExtension", Err.Number, Err.Description, "Fehlerhafter Übergabewert"}, "Rückgabe des Dateinamens ohne Extension", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return String.Empty
        End Try
    End Function

    Public Function fctIsInvalidFileName(ByVal strFile As String) As String
        Try
            Dim invalidChars As Char() = System.IO.Path.GetInvalidFileNameChars()
            For Each ch As Char In invalidChars
                If Char.IsWhiteSpace(ch) Then
                ElseIf String.IsNullOrEmpty(ch) Then
                End If
            Next
            Return String.Empty
        Catch ex As ArgumentException
            modDialoge.fctShowMessageError(New String() {"modIO", "fctGetFileNameWithoutExtension", Err.Number, Err.Description, "Fehlerhafter Übergabewert"}, "Rückgabe des Dateinamens ohne Extension", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Returns one labeled special folder path for Pfade 1 to 23, or all of them joined for Pfade
    ''' 0. Each entry is a label, one to three tabs chosen by label length, then the path. Any other
    ''' value, such as -1 or 24, matches no branch and returns Nothing.
    ''' </summary>
    Public Function Folders(ByVal Pfade As Integer) As String
        Dim Ret As String = Nothing
        If Pfade = 0 Then
            ' These entries follow the same labels and order as the single-folder cases below,
            ' plus the executable's folder, which has no index of its own.
            Dim appData As String = "ApplicationData:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim commonAppData As String = "CommonApplicationData:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            Dim commonProgramFiles As String = "CommonProgramFiles:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
            Dim cookie As String = "Cookies:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
            Dim desktop As String = "Desktop:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim desktopDir As String = "DesktopDirectory:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim fav As String = "Favorites:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
            Dim history As String = "History:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.History)
            Dim intCache As String = "InternetCache:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
            Dim localAppData As String = "LocalApplicationData:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim myComputer As String = "MyComputer:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
            ' MyDocuments and Personal both read SpecialFolder.Personal, so these two entries
            ' always show the same path.
            Dim myDocs As String = "MyDocuments:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Dim myMusic As String = "MyMusic:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
            Dim myPics As String = "MyPictures:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Dim personal As String = "Personal:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Dim pFiles As String = "ProgramFiles:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            Dim programs As String = "Programs:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Programs)
            Dim recent As String = "Recent:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Recent)
            Dim sendTo As String = "SendTo:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.SendTo)
            Dim startMenu As String = "StartMenu:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
            Dim startup As String = "Startup:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            Dim systemFolder As String = "System:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.System)
            Dim template As String = "Templates:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Templates)
            ' Directory that holds the running assembly file, taken from its Location.
            Dim exePath As String = "EXE-Bereich:" & vbTab & vbTab & System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)

            ' Every entry, the last included, is followed by "@". Splitting the 24 entries on "@"
            ' therefore yields 25 parts, the last one empty.
            Ret = appData &
                "@" & commonAppData &
                "@" & commonProgramFiles &
                "@" & cookie &
                "@" & desktop &
                "@" & desktopDir &
                "@" & fav &
                "@" & history &
                "@" & intCache &
                "@" & localAppData &
                "@" & myComputer &
                "@" & myDocs &
                "@" & myMusic &
                "@" & myPics &
                "@" & personal &
                "@" & pFiles &
                "@" & programs &
                "@" & recent &
                "@" & sendTo &
                "@" & startMenu &
                "@" & startup &
                "@" & systemFolder &
                "@" & template &
                "@" & exePath &
                "@"

            Return Ret

        ElseIf Pfade = 1 Then
            ' Pfade 1 is set here; the single-line If tests below all fail for it, so Ret keeps
            ' this value.
            Ret = "ApplicationData:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        End If

        If Pfade = 2 Then Ret = "CommonApplicationData:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        If Pfade = 3 Then Ret = "CommonProgramFiles:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
        If Pfade = 4 Then Ret = "Cookies:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
        If Pfade = 5 Then Ret = "Desktop:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If Pfade = 6 Then Ret = "DesktopDirectory:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If Pfade = 7 Then Ret = "Favorites:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        If Pfade = 8 Then Ret = "History:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.History)
        If Pfade = 9 Then Ret = "InternetCache:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
        If Pfade = 10 Then Ret = "LocalApplicationData:" & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If Pfade = 11 Then Ret = "MyComputer:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
        If Pfade = 12 Then Ret = "MyDocuments:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Pfade = 13 Then Ret = "MyMusic:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
        If Pfade = 14 Then Ret = "MyPictures:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        If Pfade = 15 Then Ret = "Personal:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Pfade = 16 Then Ret = "ProgramFiles:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        If Pfade = 17 Then Ret = "Programs:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Programs)
        If Pfade = 18 Then Ret = "Recent:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Recent)
        If Pfade = 19 Then Ret = "SendTo:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.SendTo)
        If Pfade = 20 Then Ret = "StartMenu:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
        If Pfade = 21 Then Ret = "Startup:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Startup)
        If Pfade = 22 Then Ret = "System:" & vbTab & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.System)
        If Pfade = 23 Then Ret = "Templates:" & vbTab & vbTab & Environment.GetFolderPath(Environment.SpecialFolder.Templates)
        ' Still Nothing when Pfade matched none of 1 to 23.
        Return Ret
    End Function

    ''' <summary>
    ''' Counts the value names under the current user's Explorer OpenWithProgIds key for .pdf, i.e.
    ''' how many program IDs are listed there for opening PDF files.
    ''' </summary>
    Function PDFAlloc() As Integer


        ' Opened read-only (False). OpenSubKey returns Nothing if the key does not exist, and the
        ' method then returns 0.
        Dim PDFKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.pdf\OpenWithProgIds", False)

        Dim pdfCount As Integer = 0
        If Not PDFKey Is Nothing Then
            Dim PDFNames As String() = PDFKey.GetValueNames
            ' Adds one per name, so the result equals PDFNames.Length.
            For i As Integer = 0 To PDFNames.Length - 1
                pdfCount += 1
            Next
            ' Closing releases the registry handle; it is reached only when the key was opened.
            PDFKey.Close()
        End If
        Return pdfCount
    End Function

End Module
