' Holds a Main procedure whose body is empty.
Option Compare Text

Module modStart

    Public Sub Main()


    End Sub

End Module
