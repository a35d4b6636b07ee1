''' <summary>
''' Declares the public class x3; this declaration contributes no members or behavior.
''' </summary>
Public Class x3

End Class
