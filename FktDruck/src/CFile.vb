' Describes a file by directory, file name, creation time and last write time, and orders files by
' file name. Getters pass null fields through DeNull, and the directory also goes through
' CheckPfadBackslash.
Option Explicit On

Imports System
Friend Class CFile
    Implements IComparable(Of CFile)

    Private fCreationTime As DateTime
    Private fFilename As String
    Private fFullDirectoryname As String
    Private fLastWriteTime As DateTime

#Region "Konstruktor/Destruktor"
    Sub New()
        MyBase.New()

    End Sub


#End Region

    Public Property CreationTime() As DateTime
        Get
            Return fCreationTime
        End Get
        Set(ByVal Value As DateTime)
            fCreationTime = Value
        End Set
    End Property

    Public Property Filename() As String
        Get
            Return DeNull(fFilename)
        End Get
        Set(ByVal Value As String)
            fFilename = Value
        End Set
    End Property

    Public Property FullDirectoryname() As String
        Get
            Return CheckPfadBackslash(DeNull(fFullDirectoryname))
        End Get
        Set(ByVal Value As String)
            fFullDirectoryname = Value
        End Set
    End Property

    Public ReadOnly Property FullFilename() As String
        Get
            ' Plain concatenation adds no separator, so the path depends on what
            ' CheckPfadBackslash returns for the directory.
            Return FullDirectoryname & Filename
        End Get
    End Property

    Public Property LastWriteTime() As DateTime
        Get
            Return fLastWriteTime
        End Get
        Set(ByVal Value As DateTime)
            fLastWriteTime = Value
        End Set
    End Property

    Public Overloads Function CompareTo(ByVal other As CFile) _
                              As Integer Implements IComparable(Of CFile).CompareTo
        ' Against Nothing this returns -1, so the instance sorts before Nothing entries.
        If Not other Is Nothing Then
            ' String.CompareTo compares by current culture, so only file names count; directory
            ' and times are ignored.
            Return Filename.CompareTo(other.Filename)
        End If

        ' Special-case handling of Nothing.
        Return (-1)
    End Function

    Public Overrides Function ToString() As String
        Return Me.FullFilename
    End Function

End Class
