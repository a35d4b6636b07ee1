Partial Public Class frmArtikelSng
  Inherits Form

End Class
