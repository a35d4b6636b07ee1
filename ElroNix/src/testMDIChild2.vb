''' <summary>
''' Declares the public class testMDIChild2; this declaration contributes no members or behavior.
''' </summary>
Public Class testMDIChild2

End Class
