''' <summary>
''' Declares the public class testtesttest; this declaration contributes no members or behavior.
''' </summary>
Public Class testtesttest

End Class
