' Keeps a Hashtable and a SortedList in a private serializable container and exposes them through
' properties that hand out the live collections. Serialize writes the whole container with
' BinaryFormatter, and Deserialize replaces it with the one read back. Both default to
' MySettings.ser in the user's application data folder and return False on any exception. Reading
' goes through SettingsBinder, which accepts a type only from this assembly or from the core
' library's collection and globalization namespaces.
Option Compare Text

Imports System.IO
Imports System.Collections.Generic
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Public Class SerializeDemo

    ' Your variables go here.

    Private MySettings As New SettingsVariable

    ' Expose the variables you want saved here.

    Public Property Hash() As Hashtable
        Get
            ' Collections fetched before a Deserialize still point to the replaced container's
            ' objects.
            Return MySettings._hash
        End Get
        Set(ByVal value As Hashtable)
            MySettings._hash = value
        End Set
    End Property

    ' Use properties to manipulate the values.

    Public Property SList() As SortedList
        Get
            Return MySettings._list
        End Get
        Set(ByVal value As SortedList)
            MySettings._list = value
        End Set
    End Property

    Public Function Serialize(Optional ByVal filename As String = "") As Boolean
        If String.IsNullOrEmpty(filename) Then
            filename = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "MySettings.ser")
        End If

        Try
            ' FileMode.Create truncates an existing file, so a failure mid-write leaves a partial
            ' file and returns False.
            Using fs As New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.None)
                Dim Formatter As New BinaryFormatter
                Formatter.Serialize(fs, MySettings)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Deserialize(Optional ByVal Filename As String = "") As Boolean
        If String.IsNullOrEmpty(Filename) Then
            Filename = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "MySettings.ser")
        End If

        Try
            Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim Formatter As New BinaryFormatter
                Formatter.Binder = New SettingsBinder
                ' MySettings changes only if both reading and the cast succeed; otherwise the
                ' previous settings stay.
                MySettings = CType(Formatter.Deserialize(fs), SettingsVariable)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


   <Serializable()> _
     Private Class SettingsVariable

        Friend _hash As New Hashtable
        Friend _list As New SortedList

    End Class

    ' Only lets the settings classes and the collection types they use be read back.
    Private NotInheritable Class SettingsBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim ownAssembly As System.Reflection.Assembly = GetType(SettingsVariable).Assembly
            Dim coreAssembly As System.Reflection.Assembly = GetType(Object).Assembly
            ' Only the simple assembly name is compared, case-insensitively, so version and key
            ' parts are ignored.
            Dim simpleName As String = New System.Reflection.AssemblyName(assemblyName).Name
            Dim resolved As Type = Nothing
            If String.Equals(simpleName, ownAssembly.GetName().Name, StringComparison.OrdinalIgnoreCase) Then
                resolved = ownAssembly.GetType(typeName, True)
            ElseIf String.Equals(simpleName, coreAssembly.GetName().Name, StringComparison.OrdinalIgnoreCase) AndAlso _
               (typeName.StartsWith("System.Collections.", StringComparison.Ordinal) OrElse _
                typeName.StartsWith("System.Globalization.", StringComparison.Ordinal)) Then
                ' With throwOnError True, an unknown name throws, and Deserialize catches it and
                ' returns False.
                resolved = coreAssembly.GetType(typeName, True)
            End If
            If resolved IsNot Nothing AndAlso IsPermitted(resolved, ownAssembly, coreAssembly) Then
                Return resolved
            End If
            ' Also reached when a resolved type fails IsPermitted, e.g. a System.Collections
            ' generic whose type argument lies outside the permitted set.
            Throw New SerializationException("Type not allowed: " & typeName)
        End Function

        Private Shared Function IsPermitted(ByVal t As Type, ByVal ownAssembly As System.Reflection.Assembly, ByVal coreAssembly As System.Reflection.Assembly) As Boolean
            ' Arrays and other element-bearing types are judged by their element type.
            If t.HasElementType Then
                Return IsPermitted(t.GetElementType(), ownAssembly, coreAssembly)
            End If
            ' A constructed generic passes only if every argument passes; it is then judged by its
            ' definition.
            If t.IsGenericType AndAlso Not t.IsGenericTypeDefinition Then
                For Each arg As Type In t.GetGenericArguments()
                    If Not IsPermitted(arg, ownAssembly, coreAssembly) Then
                        Return False
                    End If
                Next
                t = t.GetGenericTypeDefinition()
            End If
            If t.Assembly Is ownAssembly Then
                Return True
            End If
            If t.Assembly Is coreAssembly Then
                ' These are reached only as element types or generic arguments, since BindToType
                ' resolves core names only under the two namespace prefixes.
                If t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse _
                   t Is GetType(DateTime) OrElse t Is GetType(TimeSpan) Then
                    Return True
                End If
                ' The appended dot lets a type sitting directly in a namespace match that prefix.
                ' For example, Hashtable gives System.Collections. and passes, while a namespace
                ' that only shares the start of the name does not.
                Dim ns As String = If(t.Namespace, String.Empty) & "."
                Return ns.StartsWith("System.Collections.", StringComparison.Ordinal) OrElse _
                       ns.StartsWith("System.Globalization.", StringComparison.Ordinal)
            End If
            Return False
        End Function
    End Class

End Class
