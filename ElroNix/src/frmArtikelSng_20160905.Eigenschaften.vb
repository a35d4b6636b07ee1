' Adds plain auto-properties to the form for an article's ident and number, an action string, and
' two separate read-only flags.
Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    '20170112
    Public Property ArtikelIdent As Integer
    Public Property ArtikelNummer As String

    Public Property Aktion As String
    Public Property OnlyRead As Boolean

    Public Property TP As String
    Public Property TP_OnlyRead As Boolean

End Class
