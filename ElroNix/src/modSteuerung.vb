' Reports whether any open form of the application has the given name, comparing in lower case and
' stopping at the first match.
Option Compare Text

Module modSteuerung

    Public Function fctIstFormGeladen(ByVal strFormName As String) As Boolean
        Dim blnFormCheck As Boolean = False
        For Each frm As Form In Application.OpenForms
            If frm.Name.ToLower = strFormName.ToLower Then
                blnFormCheck = True
                Exit For
            End If
        Next
        Return blnFormCheck
    End Function

End Module
