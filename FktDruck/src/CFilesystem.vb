''' <summary>
''' Provides shared helpers for file and folder work: normalizing paths to a trailing backslash,
''' splitting names with System.IO.Path, checking existence, listing, deleting, moving and copying a
''' file to the clipboard. ExtractDirFromFullFilename and GetFilesFromDirectory pass directory names
''' through CheckPfadBackslash, so callers can append a filename directly. GetFilesFromDirectory
''' first checks the folder with FolderExists and then filters each file with IsExecutable.
''' DeleteFile and MoveFile catch any exception, report it through CApp.ShowFehlermeldung and return
''' False instead of throwing. No state is kept between calls.
''' </summary>
Class CFilesystem

    Shared Function CheckPfadBackslash(Verzeichnis As String) As String

        ' Verzeichnis must not be Nothing, since EndsWith is called on it; "C:\Temp" becomes
        ' "C:\Temp\", while "C:\Temp\" comes back unchanged.
        If Not Verzeichnis.EndsWith("\") Then
            Verzeichnis = Verzeichnis & "\"
        End If
        Return Verzeichnis

    End Function

    ''' <summary>
    ''' Does nothing, and shows no message, when the file does not exist. The clipboard must be
    ''' used from an STA thread.
    ''' </summary>
    Friend Shared Sub CopyFileToClipoard(parFullFilename As String)

        If FileExists(parFullFilename) Then
            Dim d As New System.Collections.Specialized.StringCollection
            d.Add(parFullFilename)
            ' SetFileDropList puts the path on the clipboard as a file drop, so pasting copies the
            ' file itself rather than its name as text.
            Clipboard.SetFileDropList(d)
        End If

    End Sub

    Shared Function CreateValidFilename(parName As String) As String

        Dim parValid As New System.Text.StringBuilder
        Dim verboteneZeichen As String = "^'\/:*?""<>|"

        If CString.HatInhalt(parName) Then

            For i As Integer = 0 To parName.Length - 1

                ' Each character is checked on its own and forbidden ones are dropped, not
                ' replaced, so "Rechnung 3/2" becomes "Rechnung 32"; empty or Nothing input gives
                ' "".
                If verboteneZeichen.IndexOf(parName.Substring(i, 1)) < 0 Then
                    parValid.Append(parName.Substring(i, 1))
                End If

            Next

        End If

        Return parValid.ToString

    End Function

    Friend Shared Function DeleteFile(fFullFilename As String) As Boolean

        Dim result As Boolean = False

        Try
            ' File.Delete does not throw for a file that is already missing, so that case also
            ' returns True.
            System.IO.File.Delete(fFullFilename)
            result = True
        Catch ex As Exception
            ' The result stays False after the error message.
            CApp.ShowFehlermeldung("Programmfehler beim Löschen einer Datei:", ex, True)
        End Try

        Return result

    End Function

    Friend Shared Function ExtractDirFromFullFilename(parFullFilename As String) As String

        If CString.HatInhalt(parFullFilename) Then
            ' For example, "C:\Daten\a.txt" gives "C:\Daten\".
            Return CheckPfadBackslash(System.IO.Path.GetDirectoryName(parFullFilename))
        End If

        Return ""

    End Function

    Friend Shared Function ExtractExtensionFromFilename(parFilename As String, Optional WithDot As Boolean = True) As String

        '*** Variante mit oder ohne Punkt '.' in der Extension
        If WithDot Then
            Return IO.Path.GetExtension(parFilename)
        Else
            ' With WithDot False, ".pdf" becomes "pdf"; a name without an extension gives "".
            Return IO.Path.GetExtension(parFilename).Replace(".", "")
        End If

    End Function

    Friend Shared Function ExtractFilenameFromFullFilename(parFullFilename As String, Optional WithExtension As Boolean = True) As String

        If WithExtension Then
            '*** Mit Extension (Endung)
            Return IO.Path.GetFileName(parFullFilename)
        Else
            '*** Ohne Extension (Endung) --> nur Dateiname
            Return IO.Path.GetFileNameWithoutExtension(parFullFilename)
        End If

    End Function

    Friend Shared Function FileExists(parFullFilename As String) As Boolean

        ' A directory with this path reports False, because only files count.
        Dim esExists As New IO.FileInfo(parFullFilename)

        Return esExists.Exists

    End Function

    Friend Shared Function FolderExists(Verzeichnisname As String, Optional CreateIfNecessary As Boolean = False) As Boolean

        Dim VZ As IO.DirectoryInfo
        Dim Exists As Boolean

        ' An empty name leaves the function with its default result of False.
        If Not CString.HatInhalt(Verzeichnisname) Then Exit Function

        VZ = New IO.DirectoryInfo(Verzeichnisname)
        Exists = VZ.Exists
        If Not Exists Then
            If CreateIfNecessary Then
                IO.Directory.CreateDirectory(Verzeichnisname)
                ' The check runs again with CreateIfNecessary False, so there is no second create
                ' attempt; an exception from CreateDirectory is not caught here.
                Exists = FolderExists(Verzeichnisname, False)
            End If
        End If


        Return Exists

    End Function

    Friend Shared Function GetFilesFromDirectory(parFullDirectoryname As String, Optional parFilter As String = "*.*", Optional IgnoreExecutables As Boolean = True) As List(Of CFile)

        Dim result As New List(Of CFile)

        '*** Ordnerexistenz prüfen
        If FolderExists(parFullDirectoryname) Then

            '*** Listung aktualisieren, wenn es das gewünschte Verzeichnis auch tatsächlich gibt
            For Each file In IO.Directory.EnumerateFiles(parFullDirectoryname, parFilter, IO.SearchOption.TopDirectoryOnly)

                Dim eFI As New IO.FileInfo(file)

                '*** Prüfung, ob die Datei als "ausführbar" gilt
                If IgnoreExecutables AndAlso IsExecutable(eFI.Extension) Then Continue For

                Dim FileInfo As New CFile
                With FileInfo
                    .CreationTime = eFI.CreationTime
                    ' The stored Filename keeps its extension.
                    .Filename = ExtractFilenameFromFullFilename(eFI.FullName)
                    .FullDirectoryname = CheckPfadBackslash(eFI.DirectoryName)
                    .LastWriteTime = eFI.LastWriteTime
                End With

                result.Add(FileInfo)

            Next

        End If

        Return result

    End Function

    Friend Shared Function IsExecutable(parExtension As String) As Boolean

        Dim result As Boolean = False
        Dim ext As String

        ' ".EXE" becomes "exe"; a file without an extension gives "", which matches no case.
        ext = parExtension.ToLower.TrimStart(".".ToCharArray)

        Select Case ext
            Case "bat", "com", "exe", "vbs"
                result = True
            Case Else

        End Select

        Return result

    End Function

    Friend Shared Function MoveFile(parFullSourceFilename As String, parFullDestinationFilename As String) As Boolean

        Dim result As Boolean = False

        Try
            ' File.Move throws if the destination already exists, and that ends in a False result
            ' with a message.
            System.IO.File.Move(parFullSourceFilename, parFullDestinationFilename)
            result = True
        Catch ex As Exception
            CApp.ShowFehlermeldung("Programmfehler beim Verschieben einer Datei:", ex, True)
        End Try

        Return result

    End Function

End Class
