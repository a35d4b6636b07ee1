''' <summary>
''' Holds one shared integer, intAnsprechpartnerIdent, readable and writable from anywhere in the
''' project.
''' </summary>
Module modDatenaustausch
    Public intAnsprechpartnerIdent As Integer
End Module
