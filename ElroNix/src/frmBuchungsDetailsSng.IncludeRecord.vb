' Inserts the current booking-detail row of bsDetailsSng through a stored procedure and writes the
' generated key back to the form. fctIncludeRecord copies the row's columns into typed command
' parameters, opens the form's shared connection only if it is closed, and runs the procedure. It
' then stores the output identity in the row and in intBuchDetailIdent before calling
' subUpdateMulti. The connection is closed on every exit path, so callers cannot rely on it
' staying open afterwards.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports FktDruck
Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form


#Region "record include"

    ''' <summary>
    ''' This inserts the current row of bsDetailsSng as a new booking position. The result is
    ''' returned through the row and intBuchDetailIdent. Errors are shown to the user, and the
    ''' function returns True only when the insert succeeded.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean

        ' The function keeps its default result of False unless the final assignment in this block
        ' is reached. An exception while building parameters, executing the procedure or running
        ' subUpdateMulti therefore yields False.
        Try
            ' ADO.NET accepts a new connection string only while the connection is closed. The
            ' Finally block closes con after every call.
            con.ConnectionString = strConnectionString
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewBuchungsDetails"

            With cmd.Parameters
                ' Values are read late-bound from the current row and passed on unchanged, so a
                ' DBNull column arrives as SQL NULL. Each parameter name has to match the stored
                ' procedure's parameter list.
                .Add("@BuchungsIdent", SqlDbType.Int).Value = bsDetailsSng.Current("BuchungsIdent")

                .Add("@BuchungsDetailHGIdent", SqlDbType.Int).Value = bsDetailsSng.Current("BuchungsDetailHGIdent")
                ' The size given for a VarChar parameter limits what is sent. SqlClient truncates
                ' a longer input string to that length rather than rejecting it.
                .Add("@PositionsNummer", SqlDbType.VarChar, 5).Value = bsDetailsSng.Current("PositionsNummer")
                .Add("@ArtikelIdent", SqlDbType.Int).Value = bsDetailsSng.Current("ArtikelIdent")
                .Add("@QualID1", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID1")
                .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsDetailsSng.Current("QualID2")
                .Add("@LieferantenIdent", SqlDbType.Int).Value = bsDetailsSng.Current("LieferantenIdent")
                .Add("@LagerIdent", SqlDbType.Int).Value = bsDetailsSng.Current("LagerIdent")
                .Add("@ArtikelNrLieferant", SqlDbType.VarChar, 30).Value = bsDetailsSng.Current("ArtikelNrLieferant")
                .Add("@BestandAngepasst", SqlDbType.Bit).Value = bsDetailsSng.Current("BestandAngepasst")
                .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Value = bsDetailsSng.Current("ArtikelNummer")
                .Add("@InfoBasis", SqlDbType.Bit).Value = bsDetailsSng.Current("InfoBasis")
                .Add("@ArtikelBezeichnung1", SqlDbType.VarChar, 70).Value = bsDetailsSng.Current("ArtikelBezeichnung1")
                .Add("@ArtikelBezeichnung2", SqlDbType.VarChar, 70).Value = bsDetailsSng.Current("ArtikelBezeichnung2")
                .Add("@Merkmale", SqlDbType.Text).Value = bsDetailsSng.Current("Merkmale")
                .Add("@DruckenMerkmale", SqlDbType.Bit).Value = bsDetailsSng.Current("DruckenMerkmale")
                .Add("@Artikelbeschreibung", SqlDbType.Text).Value = bsDetailsSng.Current("ArtikelBeschreibung")
                .Add("@DruckenBeschreibung", SqlDbType.Bit).Value = bsDetailsSng.Current("DruckenBeschreibung")
                .Add("@AlternativProdukt", SqlDbType.Bit).Value = bsDetailsSng.Current("AlternativProdukt")
                .Add("@KopfInfo", SqlDbType.Text).Value = bsDetailsSng.Current("KopfInfo")
                .Add("@FussInfo", SqlDbType.Text).Value = bsDetailsSng.Current("FussInfo")
                ' For Decimal parameters the third argument is the size in bytes, not the
                ' precision. Precision and scale are not set on these Decimal parameters.
                .Add("@UmsatzsteuerSatz", SqlDbType.Decimal, 4).Value = bsDetailsSng.Current("UmsatzsteuerSatz")
                .Add("@MeIdent", SqlDbType.SmallInt).Value = bsDetailsSng.Current("MeIdent")
                .Add("@PreisSTD", SqlDbType.Money).Value = bsDetailsSng.Current("PreisSTD")
                .Add("@Preis", SqlDbType.Money).Value = bsDetailsSng.Current("Preis")
                .Add("@Menge", SqlDbType.Decimal, 9).Value = bsDetailsSng.Current("Menge")
                .Add("@PreisGesamt", SqlDbType.Money).Value = bsDetailsSng.Current("PreisGesamt")
                .Add("@DirektRabatt", SqlDbType.Money).Value = bsDetailsSng.Current("DirektRabatt")
                .Add("@DirektrabattartIdent", SqlDbType.TinyInt).Value = bsDetailsSng.Current("DirektrabattartIdent")
                .Add("@PEGruppenIdent", SqlDbType.TinyInt).Value = bsDetailsSng.Current("PEGruppenIdent")
                .Add("@PEVerfahrenIdent", SqlDbType.Int).Value = bsDetailsSng.Current("PEVerfahrenIdent")

                .Add("@Skonto", SqlDbType.Bit).Value = bsDetailsSng.Current("Skonto")
                .Add("@Provision", SqlDbType.Bit).Value = bsDetailsSng.Current("Provision")
                .Add("@SonderPreis", SqlDbType.Bit).Value = bsDetailsSng.Current("SonderPreis")
                .Add("@KategoriePreis", SqlDbType.Bit).Value = bsDetailsSng.Current("KategoriePreis")
                .Add("@KundenPreis", SqlDbType.Bit).Value = bsDetailsSng.Current("KundenPreis")
                .Add("@ArtikelRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("ArtikelRabatt")
                .Add("@KundenRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KundenRabatt")
                .Add("@KategorieRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("KategorieRabatt")
                .Add("@WarenGrpRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("WarenGrpRabatt")
                .Add("@AktionsRabatt", SqlDbType.Bit).Value = bsDetailsSng.Current("AktionsRabatt")
                .Add("@Lagerhaltig", SqlDbType.Bit).Value = bsDetailsSng.Current("Lagerhaltig")
                .Add("@AutoBestellung", SqlDbType.Bit).Value = bsDetailsSng.Current("AutoBestellung")

                .Add("@BuchungUnterbestand", SqlDbType.Bit).Value = bsDetailsSng.Current("BuchungUnterbestand")
                .Add("@AutoBestandsanpassung", SqlDbType.Bit).Value = bsDetailsSng.Current("AutoBestandsanpassung")
                .Add("@StrgSW", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgSW")
                .Add("@StrgSWPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgSWPosition")
                .Add("@StrgZS", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgZS")
                .Add("@StrgZSPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgZSPosition")

                .Add("@StrgZSText", SqlDbType.VarChar, 50).Value = bsDetailsSng.Current("StrgZSText")
                .Add("@StrgTL", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgTL")
                .Add("@StrgTLPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgTLPosition")
                .Add("@StrgTLDicke", SqlDbType.TinyInt).Value = bsDetailsSng.Current("StrgTLDicke")

                .Add("@StrgFT", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgFT")
                .Add("@StrgFTPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgFTPosition")
                .Add("@StrgFTBeschreibung", SqlDbType.Text).Value = bsDetailsSng.Current("StrgFTBeschreibung")

                .Add("@StrgAS", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgAS")
                .Add("@StrgASPosition", SqlDbType.Bit).Value = bsDetailsSng.Current("StrgASPosition")
                .Add("@StrgASHoehe", SqlDbType.SmallInt).Value = bsDetailsSng.Current("StrgASHoehe")

                .Add("@Bemerkung", SqlDbType.Text).Value = bsDetailsSng.Current("Bemerkung")
                ' This is the only non-input parameter. After execution, its value is read back as
                ' the key of the new row.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With
            ' The state check avoids the exception Open throws on a connection that is already
            ' open. Either way, Finally closes it.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
            ' The row receives the key first, so the bound data holds the database key before the
            ' field is set.
            bsDetailsSng.Current("BuchDetailIdent") = cmd.Parameters("@identity").Value
            ' CInt throws if the output value is DBNull. That exception is caught below, so the
            ' function returns False even though the row was already updated.
            Me.intBuchDetailIdent = CInt(cmd.Parameters("@identity").Value)


            ' This runs only after the insert succeeded and the new key is stored. An exception
            ' inside it is caught below and makes the function return False, although the stored
            ' procedure has already run.
            subUpdateMulti("")

            fctIncludeRecord = True
        Catch ex As Exception
            ' Inside a Catch block, VB fills the Err object from the exception, so Err.Number and
            ' Err.Description describe ex. The array passes the form name, the method name, the
            ' code, the description and a fixed German message.
            Call fctShowMessageError(New String() {Me.Name, "fctIncludeRecord", CStr(Err.Number), Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neue Buchungs-Position", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            ' Finally runs after success and after a caught error alike, so con is closed whenever
            ' the function returns.
            con.Close()
        End Try

    End Function

#End Region


End Class
