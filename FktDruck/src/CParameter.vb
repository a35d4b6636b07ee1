' Holds print parameters as a dictionary of names to values. All reads scan the entries with
' CString.SindGleich rather than using the dictionary's own key lookup, so a key matches under
' that comparison. A missing key yields a typed default instead of an exception.
Imports System
Imports System.Collections.Generic
Imports System.Linq

''' <summary>
''' Klasse für die Verwaltung der Drucksachen Parameter
''' </summary>
Public Class CParameter
    Inherits Dictionary(Of String, Object)

    Friend Sub New()
        MyBase.New
    End Sub

#Region "Function"
    Public Sub DebugPrintParameters()
        Dim pair As KeyValuePair(Of String, Object)
        For Each pair In Me
        Next
    End Sub

    Public Function GetValue(ByVal ParameterKey As String) As Object
        Dim pair As KeyValuePair(Of String, Object)
        Dim wert As Object = Nothing

        pair = GetKeyValuePair(ParameterKey)
        ' FirstOrDefault returns an empty pair with a Nothing key when nothing matches, so this
        ' check decides between the stored value and Nothing.
        If CString.SindGleich(pair.Key, ParameterKey, True) Then
            wert = pair.Value
        End If
        Return wert
    End Function

    Public Function GetIntValue(ByVal ParameterKey As String) As Integer
        Dim pair As KeyValuePair(Of String, Object)
        Dim wert As Integer

        pair = GetKeyValuePair(ParameterKey)
        If CString.SindGleich(pair.Key, ParameterKey, True) Then
            ' A missing key returns 0; a present value goes through CInt, so non-numeric text
            ' throws.
            wert = CInt(pair.Value)
        End If
        Return wert
    End Function

    Public Function GetStringValue(ByVal ParameterKey As String) As String
        Dim pair As KeyValuePair(Of String, Object)
        Dim wert As String = ""

        pair = GetKeyValuePair(ParameterKey)
        If CString.SindGleich(pair.Key, ParameterKey, True) Then
            ' A missing key returns an empty string rather than Nothing.
            wert = CType(pair.Value, String)
        End If
        Return wert
    End Function

    Public Function ParameterExists(ByVal ParameterKey As String) As Boolean
        Return Not Keys.FirstOrDefault(Function(k) CString.SindGleich(k, ParameterKey, True)) Is Nothing
    End Function


    Private Function GetKeyValuePair(ByVal pKey As String) As KeyValuePair(Of String, Object)
        Return Me.FirstOrDefault(Function(pair) CString.SindGleich(pair.Key, pKey, True))
    End Function
#End Region

End Class
