Option Compare Text

Imports System.Runtime.InteropServices

''' <summary>
''' Switches a window's repainting off and back on around bulk changes.
''' </summary>
Public Class cLockUpdate
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

#Region "Declarations"
    <DllImport("user32.dll", EntryPoint:="GetClientRect", CharSet:=CharSet.Auto)> _
    Private Shared Function GetClientRect(ByVal hWnd As System.IntPtr, ByRef lpRECT As RECT) As Integer
    End Function
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As System.IntPtr, ByVal msg As Integer, ByVal wParam As System.IntPtr, ByVal lParam As System.IntPtr) As System.IntPtr
    <DllImport("user32.dll", EntryPoint:="RedrawWindow", CharSet:=CharSet.Auto)> _
    Private Shared Function RedrawWindow(ByVal hWnd As System.IntPtr, ByRef lprcUpdate As RECT, ByVal hrgnUpdate As System.IntPtr, ByVal flags As Integer) As Integer
    End Function

    ' some constants we need along the way
    Private Const RDW_INVALIDATE As Integer = &H1
    Private Const WM_SETREDRAW As Integer = &HB
    Private Const RDW_ALLCHILDREN As Integer = &H80
    Private Const RDW_UPDATENOW As Integer = &H100
    Private Const RDW_ERASE As Integer = &H4
#End Region

    ' call this to turn updates on or off
    Public Shared Sub LockWindow(ByVal hWnd As IntPtr, ByVal wLock As Boolean)
        ' Managed, without user32: layout is suspended and resumed, then the window repainted.
        Dim ctl As Control = Control.FromHandle(hWnd)
        If ctl Is Nothing Then Exit Sub
        If wLock Then ' disable redrawing
            ctl.SuspendLayout()
        Else ' enable redrawing
            ' Re-enabling does not repaint by itself, so the window is repainted at once, child
            ' windows included.
            ctl.ResumeLayout()
            ctl.Refresh()
        End If
    End Sub
End Class
