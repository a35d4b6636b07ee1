' Adds six public auto-implemented properties to the form, each keeping its type's default until a
' caller assigns it.
Imports System.Data.SqlClient
Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    'Propertys 
    Public Property ArtikelIdent As Int32
    ''' <summary>
    ''' Like Aktion and TP, this string starts as Nothing, while ArtikelIdent starts at 0.
    ''' </summary>
    Public Property ArtikelNummer As String
    Public Property Aktion As String
    ''' <summary>
    ''' OnlyRead and TP_OnlyRead are separate flags that start as False and are set independently.
    ''' </summary>
    Public Property OnlyRead As Boolean
    Public Property TP As String
    Public Property TP_OnlyRead As Boolean

End Class
