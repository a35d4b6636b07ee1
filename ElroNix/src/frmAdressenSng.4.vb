Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form
#Region "Designer"

#End Region

End Class
