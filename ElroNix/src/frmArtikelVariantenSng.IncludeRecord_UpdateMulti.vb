' Saves a new article variant through a stored procedure and then mirrors the change into the
' variant overview that frmArtikelSng holds. fctIncludeRecord reads the current row of
' bsArtikelVariantenSng, sends it with the unit fields and the lock checkbox, and writes the
' returned identity back into that row and into ArtikelVariantenSng_ArtikelVariantenIdent. It then
' calls subUpdateMulti, which adds, edits or removes the matching overview row depending on the
' action string, and re-sorts the list. Option Compare Text makes the string comparisons on the
' action case-insensitive, so "new" matches "NEW".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

    ' ''' <summary>
    ' ''' Anlegen von einem Eingabesatz und übertragen der Daten auf SQL
    ' ''' </summary>
    Public Function fctIncludeRecord() As Boolean
        ' Connectionstring
        con.ConnectionString = strConnectionString

        Dim dcmd As New SqlCommand

        dcmd.Connection = con
        ' The command runs the stored procedure usp_IdentityNewArtikelVarianten on the shared
        ' connection con; no Try block surrounds it, so SQL errors reach the caller.
        dcmd.CommandType = CommandType.StoredProcedure
        dcmd.CommandText = "usp_IdentityNewArtikelVarianten"

        With dcmd.Parameters
            ' Values are taken unchanged from the current row, so a DBNull in the row is sent as
            ' SQL NULL.
            .Add("@ArtikelIdent", SqlDbType.Int).Value = bsArtikelVariantenSng.Current("ArtikelIdent")
            .Add("@LieferantenIdent", SqlDbType.Int).Value = bsArtikelVariantenSng.Current("LieferantenIdent")
            .Add("@QualID1", SqlDbType.VarChar, 10).Value = bsArtikelVariantenSng.Current("QualID1")
            ' The three unit codes are joined as two-digit blocks, for example VK 1, EK 3 and
            ' Lager 12 give "010312".
            .Add("@MeAlle", SqlDbType.Char, 6).Value = ArtikelVariantenSng_VKMe.ToString("D2") & ArtikelVariantenSng_EKMe.ToString("D2") & ArtikelVariantenSng_LagerMe.ToString("D2")
            .Add("@ArtNrLieferant", SqlDbType.VarChar, 30).Value = bsArtikelVariantenSng.Current("ArtNrLieferant")
            .Add("@EAN", SqlDbType.VarChar, 13).Value = bsArtikelVariantenSng.Current("EAN")
            .Add("@PreisEKNetto", SqlDbType.Money).Value = bsArtikelVariantenSng.Current("PreisEKNetto")
            .Add("@PreisVKNetto", SqlDbType.Money).Value = bsArtikelVariantenSng.Current("PreisVKNetto")
            ' OrElse is needed because comparing DBNull with 0 would throw; with it, a null or
            ' zero value is sent as 0 and any other value as entered.
            .Add("@MindestBestellMenge", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsArtikelVariantenSng.Current("MindestBestellMenge")) OrElse bsArtikelVariantenSng.Current("MindestBestellMenge") = 0, 0, bsArtikelVariantenSng.Current("MindestBestellMenge"))
            .Add("@MaximalBestellMenge", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsArtikelVariantenSng.Current("MaximalBestellMenge")) OrElse bsArtikelVariantenSng.Current("MaximalBestellMenge") = 0, 0, bsArtikelVariantenSng.Current("MaximalBestellMenge"))
            .Add("@MindestBestand", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsArtikelVariantenSng.Current("MindestBestand")) OrElse bsArtikelVariantenSng.Current("MindestBestand") = 0, 0, bsArtikelVariantenSng.Current("MindestBestand"))
            .Add("@Favorit", SqlDbType.Bit).Value = bsArtikelVariantenSng.Current("Favorit")
            .Add("@Lieferzeit", SqlDbType.SmallInt).Value = bsArtikelVariantenSng.Current("Lieferzeit")

            ' The checkbox state is written into the row first because subUpdateMulti copies
            ' Sperre from the row, not from the checkbox.
            bsArtikelVariantenSng.Current("Sperre") = chbSperre.Checked
            .Add("@Sperre", SqlDbType.Bit).Value = chbSperre.Checked

            .Add("@Bemerkung", SqlDbType.Text).Value = bsArtikelVariantenSng.Current("Bemerkung")

            ' The output parameter receives the identity of the new record after ExecuteNonQuery.
            .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        ' Verbindung öffnen
        If con.State = ConnectionState.Closed Then con.Open()
        dcmd.ExecuteNonQuery()

        ' The identity must be stored before subUpdateMulti runs, because a NEW or COPY overview
        ' row takes ArtikelVariantenIdent from this row.
        bsArtikelVariantenSng.Current("ArtikelVariantenIdent") = dcmd.Parameters("@identity").Value
        ArtikelVariantenSng_ArtikelVariantenIdent = dcmd.Parameters("@identity").Value

        ' subUpdateMulti catches its own errors, so the function returns True even if the overview
        ' update fails.
        subUpdateMulti()
        Return True
    End Function

    ''' <summary>
    ''' Update der DS in der Übersicht
    ''' </summary>
    Public Sub subUpdateMulti(Optional strWert As String = "")
        Try
            ' A non-empty strWert overrides the form's action, letting callers request an overview
            ' update for a different action.
            Dim strAktion As String = IIf(strWert.Length > 0, strWert, Me.strAktion)
            ' Each of the two variables gets its own new BindingSource.
            Dim bsLieferanten, bsArtikel As New BindingSource

            ' DEL needs no lookups, so only the other actions position the helper binding sources.
            Select Case strAktion
                Case "NEW", "COPY", "EDIT"
                    bsLieferanten.DataSource = dsDatenPool
                    bsLieferanten.DataMember = "Lieferanten"
                    ' bsLieferanten must point at the variant's supplier, because a new overview row
                    ' takes its AdressenKurzKennung from bsLieferanten.Current.
                    bsLieferanten.Position = bsLieferanten.Find("LieferantenIdent", bsArtikelVariantenSng.Current("LieferantenIdent"))
                    bsArtikel.DataSource = dsCrossRefArtikel
                    bsArtikel.DataMember = "ArtikelCross"
                    bsArtikel.Position = bsArtikel.Find("ArtikelIdent", bsArtikelVariantenSng.Current("ArtikelIdent"))
            End Select

            ' Update der Liste
            Select Case strAktion
                Case "NEW", "COPY"
                    Dim tblCurrent As DataTable = Nothing
                    ' The new row goes into the table of frmArtikelSng's dataset, which is what
                    ' its overview displays.
                    tblCurrent = frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten")

                    Dim drNew As DataRow = tblCurrent.NewRow()
                    With drNew
                        .Item("ArtikelVariantenIdent") = bsArtikelVariantenSng.Current("ArtikelVariantenIdent")
                        .Item("ArtikelIdent") = bsArtikelVariantenSng.Current("ArtikelIdent")
                        .Item("LieferantenIdent") = bsArtikelVariantenSng.Current("LieferantenIdent")
                        .Item("AdressenKurzKennung") = bsLieferanten.Current("AdressenKurzKennung")
                        .Item("QualID1") = bsArtikelVariantenSng.Current("QualID1")
                        .Item("Mwst") = ArtikelVariantenSng_MwstSatz
                        .Item("PreisEKNetto") = IIf(IsDBNull(bsArtikelVariantenSng.Current("PreisEKNetto")) OrElse bsArtikelVariantenSng.Current("PreisEKNetto") = 0, 0, bsArtikelVariantenSng.Current("PreisEKNetto"))
                        ' The gross purchase price comes from the text box; blank text or text
                        ' equal to zero gives 0, otherwise the text is stored and converted by the
                        ' column.
                        .Item("PreisEKBrutto") = IIf(String.IsNullOrWhiteSpace(nbEKPreisBrutto.Text) OrElse nbEKPreisBrutto.Text = 0, 0, nbEKPreisBrutto.Text)
                        .Item("MindestBestand") = IIf(IsDBNull(bsArtikelVariantenSng.Current("MindestBestand")) OrElse bsArtikelVariantenSng.Current("MindestBestand") = 0, 0, bsArtikelVariantenSng.Current("MindestBestand"))
                        .Item("Sperre") = bsArtikelVariantenSng.Current("Sperre")
                        .Item("Favorit") = bsArtikelVariantenSng.Current("Favorit")

                        ' The row is added to the table first and only then closed with EndEdit.
                        tblCurrent.Rows.Add(drNew)
                        .EndEdit()
                    End With

                Case "EDIT"
                    Dim drvCurrent As DataRowView = Nothing
                    ' EDIT relies on the overview's current row being the variant edited here, and
                    ' rewrites only the listed columns of it.
                    drvCurrent = frmArtikelSng.bsZusatzArtikelVarianten.Current
                    With drvCurrent
                        .Item("ArtikelIdent") = bsArtikelVariantenSng.Current("ArtikelIdent")
                        .Item("LieferantenIdent") = bsArtikelVariantenSng.Current("LieferantenIdent")
                        .Item("QualID1") = bsArtikelVariantenSng.Current("QualID1")
                        .Item("PreisEKNetto") = IIf(IsDBNull(bsArtikelVariantenSng.Current("PreisEKNetto")) OrElse bsArtikelVariantenSng.Current("PreisEKNetto") = 0, 0, bsArtikelVariantenSng.Current("PreisEKNetto"))
                        .Item("PreisEKBrutto") = IIf(String.IsNullOrWhiteSpace(nbEKPreisBrutto.Text) OrElse nbEKPreisBrutto.Text = 0, 0, nbEKPreisBrutto.Text)
                        .Item("MindestBestand") = IIf(IsDBNull(bsArtikelVariantenSng.Current("MindestBestand")) OrElse bsArtikelVariantenSng.Current("MindestBestand") = 0, 0, bsArtikelVariantenSng.Current("MindestBestand"))
                        .Item("Favorit") = bsArtikelVariantenSng.Current("Favorit")
                        .Item("Sperre") = bsArtikelVariantenSng.Current("Sperre")
                        .EndEdit()
                    End With

                ' DEL removes whatever row is current in the overview.
                Case "DEL"
                    ' Aktuellen DS aus der Übersicht löschen
                    frmArtikelSng.bsZusatzArtikelVarianten.RemoveCurrent()

            End Select

            ' The check reads the form field, not the local action, so a passed strWert does not
            ' change whether the sort is set.
            If Me.strAktion <> "DEL" Then
                ' Sorting by supplier short code, then QualID1, places added or edited rows in
                ' their ordered position.
                frmArtikelSng.bsZusatzArtikelVarianten.Sort = "AdressenKurzKennung ASC, QualID1 ASC"
            End If
        Catch ex As Exception
            ' Any exception is shown in an error message box and not rethrown, so the caller
            ' continues normally.
            fctShowMessageError(New String() {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
