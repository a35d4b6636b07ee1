' Stand-in for List & Label 17 (combit.ListLabel17), which can't be had here. It renders
' nothing: Print writes what the project handed over (project file, variables, each row of the
' data source) as plain text to the export file set through Core.LlXSetParameter, or else to
' a file beside the project file, so that a print run can be read.

Public Enum LlProject
    List = 1
End Enum

Public Enum LlPrintMode
    Normal = 0
    Preview = 1
End Enum

Public Enum LlExtensionType
    Export = 1
End Enum

Public Enum LlOption
    HelpAvailable = 1
    SkipReturnAtEndOfRTF = 2
End Enum

Public Enum LlOptionString
    ExportsAllowed = 1
End Enum

Public Class LL_User_Aborted_Exception
    Inherits Exception
End Class

Public Class LlCore
    Friend ExportFile As String

    Public Sub LlSetOption(ByVal Opt As LlOption, ByVal Value As Integer)
    End Sub

    Public Sub LlSetOptionString(ByVal Opt As LlOptionString, ByVal Value As String)
    End Sub

    ' Only the export file name is kept; it is where Print writes.
    Public Sub LlXSetParameter(ByVal ExtType As LlExtensionType, ByVal ExtName As String, ByVal Key As String, ByVal Value As String)
        If Key = "Export.File" Then ExportFile = Value
    End Sub
End Class

Public Class VariableCollection
    Friend ReadOnly Items As New List(Of KeyValuePair(Of String, Object))

    Public Sub Add(ByVal Name As String, ByVal Value As Object)
        Items.Add(New KeyValuePair(Of String, Object)(Name, Value))
    End Sub
End Class

Public Class ListLabel
    Implements IDisposable

    Public ReadOnly Property Core As New LlCore
    Public ReadOnly Property Variables As New VariableCollection
    Public Property DataSource As Object
    Public Property AutoProjectType As LlProject
    Public Property AutoProjectFile As String
    Public Property AutoDestination As LlPrintMode
    Public Property AutoShowPrintOptions As Boolean
    Public Property AutoShowSelectFile As Boolean
    Public Property LicensingInfo As String

    Public Sub Print()
        Print("")
    End Sub

    ' Writes the run to the export file (a bare name lands beside the project file), else to
    ' the project file's name with ".txt" added.
    Public Sub Print(ByVal Printer As String)
        Dim Ziel As String = AutoProjectFile & ".txt"
        If Not String.IsNullOrEmpty(Core.ExportFile) Then
            Ziel = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(AutoProjectFile)), Core.ExportFile)
        End If

        Using w As New StreamWriter(Ziel, False, New Text.UTF8Encoding(False))
            w.WriteLine("Projekt: " & AutoProjectFile)
            w.WriteLine("Ziel: " & AutoDestination.ToString() & " " & Printer)
            For Each v In Variables.Items
                w.WriteLine("Variable " & v.Key & " = " & Convert.ToString(v.Value))
            Next
            Dim Zeilen As IEnumerable = TryCast(DataSource, IEnumerable)
            If Zeilen IsNot Nothing Then
                For Each Zeile As Object In Zeilen
                    Dim Felder As New List(Of String)
                    For Each p In Zeile.GetType().GetProperties()
                        Felder.Add(p.Name & "=" & Convert.ToString(p.GetValue(Zeile, Nothing)))
                    Next
                    w.WriteLine("Zeile " & String.Join("; ", Felder))
                Next
            End If
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
