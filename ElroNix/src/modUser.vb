' Holds module-wide values for the current application user and helpers that read the Windows
' user. The name helper strips any domain prefix. Each role helper casts My.User.CurrentPrincipal
' to WindowsPrincipal and tests one built-in role on its own, so a user can be in several roles at
' once.
Imports System.Security.Principal


Module modUser
    ''' <summary>
    '''Allgemeine Variablen fuer den Datenbankzugriff
    ''' </summary>
    ''' <remarks></remarks>
    Public projAnwenderIdent As Integer = 1
    Public projAnwenderName As String = ""
    Public projAnwenderLogInName As String = ""
    Public projAnwenderZugangscode As String = ""

    Private bolMultiUser As Boolean = False

    ''' <summary>
    '''  Anwendername ermitteln
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Anmeldename ohne Domaene</remarks>
    Public Function fctUserName() As String
        Dim strName As String = My.User.Name

        ' IndexOf gives -1 when there is no backslash, so the whole name is kept. "DOM\mueller"
        ' gives "mueller".
        fctUserName = strName.Substring(strName.IndexOf("\") + 1)
    End Function

    ''' <summary>
    '''Ist der Anwender Admin?
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fctIsUserAdmin() As Boolean
        ' CType throws InvalidCastException when the current principal is not a WindowsPrincipal,
        ' for example when no Windows identity has been set.
        Dim wp As WindowsPrincipal = CType(My.User.CurrentPrincipal,
                                            WindowsPrincipal)

        ' Anwender Administrator oder Domänen-Administrator?
        If wp.IsInRole(WindowsBuiltInRole.Administrator) Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Function fctIsUserPowerUser() As Boolean
        Dim wp As WindowsPrincipal = CType(My.User.CurrentPrincipal,
                                            WindowsPrincipal)
        ' PowerUser?
        If wp.IsInRole(WindowsBuiltInRole.PowerUser) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function fctIsUserNormalUser() As Boolean
        Dim wp As WindowsPrincipal = CType(My.User.CurrentPrincipal,
                                            WindowsPrincipal)
        ' Normaler Wiondowsuser?
        If wp.IsInRole(WindowsBuiltInRole.User) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function fctIsUserGuest() As Boolean
        Dim wp As WindowsPrincipal = CType(My.User.CurrentPrincipal,
                                            WindowsPrincipal)
        ' Gast?
        If wp.IsInRole(WindowsBuiltInRole.Guest) Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
