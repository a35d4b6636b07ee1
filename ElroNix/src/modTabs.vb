' Sets the tab width of a TextBox or RichTextBox by sending the Win32 EM_SETTABSTOPS message
' through User32 SendMessage; any other control is left unchanged.
Imports System.Runtime.InteropServices

Module modTabs
    Private Const EM_SETTABSTOPS As UInteger = &HCB

    Public Declare Function SendMessage Lib "User32.dll" Alias _
    "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Integer, _
    ByVal wParam As Integer, ByVal lParam() As Integer) As IntPtr

    ''' <summary>
    '''  Tabulatorlaenge setzen (Leerzeichenlaenge * 4)
    '''</summary>
    ''' <param name="control">Control</param>
    ''' <param name="distance">Tab-Laenge</param>
    <System.Security.Permissions.SecurityPermissionAttribute(System.Security.Permissions.SecurityAction.LinkDemand,
    Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)>
    Public Sub SetTabLength(ByVal control As Control, ByVal distance As Integer)
        If (TypeOf control Is TextBox) Or (TypeOf control Is RichTextBox) Then
            ' EM_SETTABSTOPS takes dialog template units, where four units equal one average
            ' character width, so a distance of 4 characters becomes 16.
            distance = distance * 4

            ' A wParam of 1 passes a single stop, which the edit control repeats at every multiple
            ' of that distance.
            SendMessage(control.Handle,
                EM_SETTABSTOPS,
                1, New Int32() {distance})
        End If
    End Sub

End Module
