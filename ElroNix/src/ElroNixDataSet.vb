Partial Public Class ElroNixDataSet

End Class
