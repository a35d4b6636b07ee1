Imports System.Data.SqlClient

Imports FktDruck

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    '************ Funktionen ***************************************************

#Region "fct dsArtikelVarianten - nicht normalisierter Datensatz"

    ''' <summary>Holt die Artikelliste für die Preisberechnung</summary>
    ''' <returns>Anzahl der geladenen Datensätze</returns>
    ''' <remarks>nicht normalisierter Datensatz für bessere übersichtlichkeit</remarks>
    Public Function fctdsDetailsSngFill() As Integer
        ' The DataSet is shared by all instances; clearing it stops Fill from merging into old
        ' rows.
        dsDetailsSng.Clear()
        dsDetailsSng.EnforceConstraints = False
        intAnzahlDetailsSng = daDetailsSng.Fill(dsDetailsSng, "Details")
        ' Turning constraints back on throws a ConstraintException if the loaded rows break a key
        ' or relation.
        dsDetailsSng.EnforceConstraints = True
        Return intAnzahlDetailsSng

    End Function

#End Region

End Class
