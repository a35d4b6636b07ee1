' Prepares RTF text for printing. RTFBereinigen regenerates RTF through one RichTextBox that is
' shared by all calls and created on first use. RemoveLastRTFAbsaetze trims trailing paragraph
' marks. Three shared flags decide whether either step runs, and each returns the input unchanged
' when its flag is off.
Imports Microsoft.VisualBasic
Imports SystemHelper
Imports StringHelper
Imports System


Public Class CRTF

#Region "Felder"
    ''' <summary>
    ''' Shared by every call, so each use overwrites the content left by the previous one.
    ''' </summary>
    Private Shared WithEvents fRTFBox As Windows.Forms.RichTextBox
    Private Shared fIsRemovePARActive As Boolean = False
    Private Shared fIsRTFBereinigenActive As Boolean = True
    Private Shared fSelektiertenTextVerwenden As Boolean = False
#End Region

#Region "Properties"
    Friend Shared ReadOnly Property RTFBox() As Windows.Forms.RichTextBox
        Get
            If fRTFBox Is Nothing Then fRTFBox = New Windows.Forms.RichTextBox
            Return fRTFBox
        End Get
    End Property
#End Region

#Region "RTF Funktionen"
    Friend Shared Function IstRTFText(ByVal pRTFText As String) As Boolean
        ' Text counts as RTF only if it starts with "{\rtf", compared case-insensitively.
        If CString.HatInhalt(pRTFText) AndAlso pRTFText.StartsWith("{\rtf", StringComparison.InvariantCultureIgnoreCase) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Entfernt die Letzten RTF-Paragraphenwechsel
    ''' </summary>
    ''' <param name="parText">Text aus dem der Zeilenumbruch entfernt werden soll</param>
    ''' <returns>Der Bereinigte RTFText</returns>
    Public Shared Function RemoveLastRTFAbsaetze(ByVal parText As String, Optional ByVal parRemoveAll As Boolean = True) As String
        Dim neuerText As String = ""
        Dim TestString As String

        ' While the flag keeps its initial False, the text comes back unchanged; when it is on,
        ' empty input returns an empty string.
        If fIsRemovePARActive Then
            If CString.HatInhalt(parText) Then
                neuerText = parText.Trim
                ' With the loop bound at 1, only the ending "\par", CRLF, "}" is tested; removing
                ' it and re-appending "}" keeps the group closed.
                For I As Integer = 1 To 1
                    If I = 1 Then
                        TestString = "\par" & vbCrLf & "}"
                    Else
                        TestString = "\par}"
                    End If

                    If neuerText.EndsWith(TestString) Then
                        If parRemoveAll Then
                            While neuerText.EndsWith(TestString)
                                neuerText = CString.RemoveTextAtEnd(neuerText, TestString, False) & "}"
                            End While
                        Else
                            neuerText = CString.RemoveTextAtEnd(neuerText, TestString, False) & "}"
                        End If
                        Exit For
                    End If
                Next
            End If
        Else
            neuerText = parText
        End If


        Return neuerText
    End Function

    ''' <summary>
    ''' Bereinigt einem RTFTExt, damit nur noch der Text mit RTF Formatierung enthalten ist
    ''' </summary>
    ''' <param name="pRTFText">Zu bereinigender RTFText</param>
    ''' <returns>Bereiniger RTFText mit RTF Formatierung</returns>
    Friend Shared Function RTFBereinigen(ByVal pRTFText As String) As String
        If fIsRTFBereinigenActive Then
            If CString.HatInhalt(pRTFText) Then
                If IstRTFText(pRTFText) Then
                    ' Assigning RTF to the box and reading it back yields the control's own
                    ' regenerated RTF for the same content.
                    RTFBox.Rtf = pRTFText
                    If fSelektiertenTextVerwenden Then
                        RTFBox.SelectAll()
                        Return RTFBox.SelectedRtf
                    End If
                    ' RTF that contains no visible text comes back as an empty string; non-RTF
                    ' input is returned as given.
                    If RTFBox.TextLength > 0 Then Return RTFBox.Rtf
                    Return ""
                End If
            End If
            Return pRTFText
        Else
            Return pRTFText
        End If
    End Function
#End Region

End Class
