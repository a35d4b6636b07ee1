Namespace Global.StringHelper

    ''' <summary>
    ''' Text helpers. A module, so that DeNull and HatInhalt also resolve unqualified through the
    ''' project's import of StringHelper.
    ''' </summary>
    Friend Module CString

        ''' <summary>
        ''' Nothing and DBNull give "", any other value its text, untrimmed.
        ''' </summary>
        Friend Function DeNull(ByVal Wert As Object) As String
            If Wert Is Nothing OrElse IsDBNull(Wert) Then Return ""
            Return Wert.ToString
        End Function

        ''' <summary>
        ''' Text that is Nothing, empty or blank has no content.
        ''' </summary>
        Friend Function HatInhalt(ByVal Wert As Object) As Boolean
            Return DeNull(Wert).Trim.Length > 0
        End Function

        Friend Function IstLeer(ByVal Wert As Object) As Boolean
            Return Not HatInhalt(Wert)
        End Function

        ''' <summary>
        ''' Nothing counts as "". The comparison is ordinal, with IgnoreCase ignoring upper and lower case.
        ''' </summary>
        Friend Function SindGleich(ByVal Text1 As String, ByVal Text2 As String, ByVal IgnoreCase As Boolean) As Boolean
            Return String.Equals(DeNull(Text1), DeNull(Text2), Vergleich(IgnoreCase))
        End Function

        ''' <summary>
        ''' Removes Entfernen once where Text starts with it; other text comes back unchanged.
        ''' </summary>
        Friend Function RemoveTextAtBeginning(ByVal Text As String, ByVal Entfernen As String, ByVal IgnoreCase As Boolean) As String
            Text = DeNull(Text)
            Entfernen = DeNull(Entfernen)
            If Entfernen.Length > 0 AndAlso Text.StartsWith(Entfernen, Vergleich(IgnoreCase)) Then Return Text.Substring(Entfernen.Length)
            Return Text
        End Function

        ''' <summary>
        ''' Removes Entfernen once where Text ends with it; other text comes back unchanged.
        ''' </summary>
        Friend Function RemoveTextAtEnd(ByVal Text As String, ByVal Entfernen As String, ByVal IgnoreCase As Boolean) As String
            Text = DeNull(Text)
            Entfernen = DeNull(Entfernen)
            If Entfernen.Length > 0 AndAlso Text.EndsWith(Entfernen, Vergleich(IgnoreCase)) Then Return Text.Substring(0, Text.Length - Entfernen.Length)
            Return Text
        End Function

        Private Function Vergleich(ByVal IgnoreCase As Boolean) As StringComparison
            Return If(IgnoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
        End Function

    End Module

End Namespace
