' Exposes the form's AAGruppe value as a read-write string property, which reads and writes the
' _AAGruppe field.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports VB = Microsoft.VisualBasic

Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form

    Public Property AAGruppe() As String
        Get
            Return _AAGruppe
        End Get
        Set(ByVal value As String)
            ' Stores the value as given, with no check, so Nothing or an empty string is accepted.
            _AAGruppe = value
        End Set
    End Property

End Class
