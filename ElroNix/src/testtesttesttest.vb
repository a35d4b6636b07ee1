''' <summary>
''' Declares testtesttesttest with Friend access, so it is visible only inside this assembly.
''' </summary>
Friend Class testtesttesttest

End Class
