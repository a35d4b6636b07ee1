Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Eigenschaften"

    ''' <summary>
    ''' These are auto-implemented properties with no checks. Until a caller sets them, the Integer
    ''' properties read 0, the String reads Nothing, and the DataTable and BindingSource properties
    ''' are Nothing.
    ''' </summary>
    Public Property FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent As Integer

    Public Property FENBETOEinstellungenDetailsSng_FENBETOIdent As Integer

    Public Property FENBETOEinstellungenDetailsSng_Aktion As String

    ''' <summary>
    ''' DataTable and BindingSource are reference types, so these properties hold the caller's own
    ''' objects. Changes made through them are seen by whoever passed them in.
    ''' </summary>
    Public Property dtFENBETO As DataTable

    Public Property dtFENBETODetails As DataTable

    Public Property bsFENBETODetails As BindingSource

#End Region

End Class
