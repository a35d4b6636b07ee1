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
        Dim rc As New RECT
        If wLock Then ' disable redrawing
            SendMessage(hWnd, WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero)
        Else ' enable redrawing
            ' Re-enabling does not repaint by itself, so the client area is invalidated and
            ' repainted at once, child windows included.
            SendMessage(hWnd, WM_SETREDRAW, New IntPtr(-1), IntPtr.Zero)
            ' RedrawWindow takes its rectangle in client coordinates, which is what GetClientRect
            ' returns.
            GetClientRect(hWnd, rc)
            ' Each flag is a separate bit, so + equals Or: 1+4+&H80+&H100 = &H185.
            RedrawWindow(hWnd, rc, IntPtr.Zero, RDW_INVALIDATE + RDW_ERASE + _
                     RDW_ALLCHILDREN + RDW_UPDATENOW)
        End If
    End Sub
End Class
