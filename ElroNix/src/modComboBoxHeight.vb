' Sets a ComboBox's height through the Win32 CB_SETITEMHEIGHT message. A wParam of -1 targets the
' selection field rather than the list items, and the result is True unless CB_ERR comes back.
Imports System.Runtime.InteropServices

Module modComboBoxHeight

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, _
         ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Private Const CB_ERR As Integer = -1
    Private Const CB_SETITEMHEIGHT As Integer = 339

    Public Function SetComboBoxEditHeight(ByVal ComboBox As ComboBox, ByVal Height As Integer) As Boolean
        Return SendMessage( _
           ComboBox.Handle, _
           CB_SETITEMHEIGHT, _
           New IntPtr(-1), _
           New IntPtr(Height)) <> New IntPtr(CB_ERR)
    End Function

End Module
