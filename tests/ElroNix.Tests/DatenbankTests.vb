' Points modDB at a freshly made database and runs FktDruck.CDB against its connection string: a
' row count, a maximum number, and an UPDATE on an unknown table that must throw a SqlException.
Imports System.Data.SqlClient
Imports ElroNix

''' <summary>The database behind the SQL Server stand-in, reached with FktDruck's own SQL text.</summary>
Public Class DatenbankTests

    <Fact>
    Public Sub FktDruck_liest_mit_eigenem_SQL_und_bekommt_Fehler_als_SqlException()
        NeueDatenbank()
        modDB.subAktuelleDatenbank()
        Dim db As New FktDruck.CDB(modDB.strConnectionString)
        Assert.Equal(1, db.GetAnzahlRecords("tblAnwenderDetails", "LogInName = 'Admin'"))
        db.Open()
        Assert.Equal(1, db.GetMaxNr("tblAnwenderDetails", "AnwenderdetailsIdent"))
        Dim ex = Assert.Throws(Of SqlException)(Sub() db.ExecuteSQL("UPDATE tblGibtEsNicht SET Nr = 1"))
        ' Lower-casing keeps the check independent of how the server spells the table name.
        Assert.Contains("tblgibtesnicht", ex.Message.ToLower())
        db.Close()
    End Sub
End Class
