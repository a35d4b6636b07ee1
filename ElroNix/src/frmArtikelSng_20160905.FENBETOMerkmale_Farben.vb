' Keeps one article's feature values (FENBETOData) in step with generated value controls in Panel1
' and unit controls in Panel2 of scHMM_MeMM, and colours input fields while they have focus.
' Change handlers write control text into the in-memory FENBETOData table, either updating the
' feature's row or adding a new one. subFENBETOUpdate and subSetDefaultWerte send that table to
' the database through daFENBETOData and then rebuild the article's MerkmalText. Every data method
' does nothing unless cbFENBETO has a positive SelectedValue. Option Compare Text makes all string
' comparisons here case-insensitive, so a control name prefix ":T" matches ":t".
Option Compare Text

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives Panel2 of the split container a minimum size of 10 pixels, but only while a FENBETO is
    ''' selected.
    ''' </summary>
    Public Sub subscHMM_MeMM_Enter()
        If cbFENBETO.SelectedValue > 0 Then
            scHMM_MeMM.Panel2MinSize = 10
        End If
    End Sub

    ''' <summary>
    ''' Fills every value control in Panel1 and every unit control in Panel2 with the default from
    ''' FENBETOMeta, then saves and rebuilds the article's feature text. Any exception stops the loop
    ''' and leaves the values already set in place.
    ''' </summary>
    Public Sub subSetDefaultWerte()
        Try
            If cbFENBETO.SelectedValue > 0 Then
                ' Control names encode the box type before the first underscore and the feature
                ' number in the three characters after it. For example, "txb_12 x" gives type
                ' "txb" and feature "12". A name with no underscore, or one starting with it, is
                ' skipped. Fewer than three characters after the underscore throws.
                For Each ctlWert As Control In scHMM_MeMM.Panel1.Controls
                    Dim strName As String = ctlWert.Name
                    Dim intPos As Integer = strName.IndexOf("_")
                    If intPos > 0 Then
                        Dim strBoxTyp As String = strName.Substring(0, intPos)
                        Dim strMerkmal As String = strName.Substring(intPos + 1, 3).Trim
                        Dim strDefaultWert As String = ""
                        Dim strDefaultWertMe As String = ""
                        Dim intAntwortPos As Integer = 0
                        Dim intPosMes As Integer = 0
                        ' A fresh sorted view is built for each control. Find matches
                        ' FENBETOMerkmalNummer and returns -1 when no metadata row exists, which
                        ' leaves the default empty.
                        Dim dvFENBETOMeta As New DataView(dsFENBETOMeta.Tables("FENBETOMeta"))
                        dvFENBETOMeta.Sort = "FENBETOMerkmalNummer"
                        Dim intPosMeta As Integer = dvFENBETOMeta.Find(strMerkmal)
                        If intPosMeta <> -1 Then
                            strDefaultWert = If(IsDBNull(dvFENBETOMeta.Item(intPosMeta)("BoxTypDefaultWert")), "", dvFENBETOMeta.Item(intPosMeta)("BoxTypDefaultWert"))
                        End If

                        ' Defaults made only of trailing whitespace are ignored. Text boxes and
                        ' numeric boxes still receive the value untrimmed.
                        If strDefaultWert.TrimEnd.Length > 0 Then

                            ' Trimming removes carriage returns, tabs and line feeds from both
                            ' ends. Spaces stay.
                            Dim chrTrim As Char() = New Char() {Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Tab, Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Lf}

                            Select Case strBoxTyp
                                Case "txb"
                                    Dim txbWert As TextBox = CType(ctlWert, TextBox)
                                    txbWert.Text = strDefaultWert
                                Case "nup"
                                    Dim nupWert As NumericBox.NumericBox = CType(ctlWert, NumericBox.NumericBox)
                                    nupWert.Text = strDefaultWert
                                Case "cb"
                                    Dim cbWert As ComboBox = CType(ctlWert, ComboBox)
                                    cbWert.Focus()
                                    ' FindString does a prefix match and returns -1 when nothing
                                    ' matches. Setting SelectedIndex to -1 clears any current
                                    ' selection.
                                    Dim intPosCb As Integer = cbWert.FindString(strDefaultWert.Trim(chrTrim))
                                    cbWert.SelectedIndex = intPosCb
                                    ' Posts CB_SETEDITSEL with start and end 0, so the edit
                                    ' portion is not left with its text highlighted once the
                                    ' queued message runs.
                                    PostMessage(cbWert.Handle, CB_SETEDITSEL, 0, 0)
                            End Select
                        End If
                    End If
                Next
                ' Same name parsing as above. Here the type part carries a leading colon, and the
                ' unit default comes from BoxTypMeDefaultWert.
                For Each ctlWert As Control In scHMM_MeMM.Panel2.Controls
                    Dim strName As String = ctlWert.Name
                    Dim intPos As Integer = strName.IndexOf("_")
                    If intPos > 0 Then
                        Dim strBoxTyp As String = strName.Substring(0, intPos)
                        Dim strMerkmal As String = strName.Substring(intPos + 1, 3).Trim
                        Dim strDefaultWert As String = ""
                        Dim strDefaultWertMe As String = ""
                        Dim intAntwortPos As Integer = 0
                        Dim intPosMes As Integer = 0
                        Dim dvFENBETOMeta As New DataView(dsFENBETOMeta.Tables("FENBETOMeta"))
                        dvFENBETOMeta.Sort = "FENBETOMerkmalNummer"
                        Dim intPosMeta As Integer = dvFENBETOMeta.Find(strMerkmal)
                        If intPosMeta <> -1 Then
                            strDefaultWertMe = If(IsDBNull(dvFENBETOMeta.Item(intPosMeta)("BoxTypMeDefaultWert")), "", dvFENBETOMeta.Item(intPosMeta)("BoxTypMeDefaultWert"))
                        End If

                        If strDefaultWertMe.TrimEnd.Length > 0 Then

                            Dim chrTrim As Char() = New Char() {Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Tab, Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Lf}

                            Select Case strBoxTyp
                                Case ":txbMe"
                                    Dim txbWert As TextBox = CType(ctlWert, TextBox)
                                    txbWert.Text = strDefaultWertMe
                                Case ":cbMe"
                                    Dim cbWert As ComboBox = CType(ctlWert, ComboBox)
                                    Dim intPosCb As Integer = cbWert.FindString(strDefaultWertMe.Trim(chrTrim))
                                    cbWert.SelectedIndex = intPosCb
                            End Select
                        End If
                    End If
                Next

                'Datensatz speichern
                bsFENBETOData.EndEdit()

                If dsFENBETOData.HasChanges Then
                    daFENBETOData.Update(dsFENBETOData, "FENBETOData")
                End If
                ' The article row is looked up in dsDatenPool by the current ArtikelIdent.
                ' MerkmalText is changed only in memory; nothing in this method writes Artikel
                ' back.
                Dim dvArt As New DataView(dsDatenPool.Tables("Artikel"))
                dvArt.Sort = "ArtikelIdent"
                Dim intPosArt As Integer = dvArt.Find(bsArtikel.Current("ArtikelIdent"))

                If intPosArt <> -1 Then
                    'Datensatz Merkmaltext
                    dvArt(intPosArt).BeginEdit()
                    dvArt(intPosArt)("MerkmalText") = fctDBFormatSMLDC(CInt(bsArtikel.Current("ArtikelIdent")), CInt(bsArtikel.Current("FENBETOIdent")))
                    dvArt(intPosArt).EndEdit()
                End If
            End If
        Catch ex As Exception
            Dim strMessage As String = "FENBETO"
            ' The error array holds form name, method name, error number, description and a fixed
            ' text, in that order, for fctShowMessageError.
            Dim strmsg As String() = {Me.Name, "subSetDefaultWerte", CStr(Err.Number), Err.Description, "Fehler beim Setzen der Defaultwerte"}
            fctShowMessageError(strmsg, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Change handler shared by all value and unit controls. Each control's Tag must hold its
    ''' FENBETOMerkmalIdent as an integer.
    ''' </summary>
    Public Sub subMerkmaleAktualisieren(sender As Object, e As EventArgs)
        Try
            If cbFENBETO.SelectedValue > 0 Then
                'Trim alle Werte
                Dim intTyp As Integer = 0
                Dim txb As TextBox = Nothing
                Dim cb As ComboBox = Nothing
                Dim nup As NumericBox.NumericBox = Nothing
                Dim strWert As String = Nothing
                Dim strWertMe As String = Nothing
                Dim strBoxTyp As String = Nothing
                Dim intPos As Integer = 0
                ' The first two characters of the sender's name decide the target column: ":t" and
                ' ":c" mark unit controls, anything else is a value control. A name shorter than
                ' two characters throws and ends in the error message.
                strBoxTyp = sender.name.ToString.Substring(0, 2)
                If TypeOf sender Is TextBox Then
                    intTyp = 1
                    txb = CType(sender, TextBox)
                    If strBoxTyp = ":t" Then
                        strWertMe = txb.Text
                    Else
                        strWert = txb.Text
                    End If
                ElseIf TypeOf sender Is ComboBox Then
                    intTyp = 2
                    cb = CType(sender, ComboBox)
                    If strBoxTyp = ":c" Then
                        strWertMe = cb.Text
                    Else
                        strWert = cb.Text
                    End If
                Else
                    intTyp = 3
                    nup = CType(sender, NumericBox.NumericBox)
                    strWert = nup.Text

                End If
                If intTyp = 1 Then
                    ' The Tag must convert to Integer or the cast throws. Find returns -1 when the
                    ' article has no row yet for this feature.
                    intPos = bsFENBETOData.Find("FENBETOMerkmalIdent", CType(txb.Tag, Integer))
                ElseIf intTyp = 2 Then
                    intPos = bsFENBETOData.Find("FENBETOMerkmalIdent", CType(cb.Tag, Integer))
                Else
                    intPos = bsFENBETOData.Find("FENBETOMerkmalIdent", CType(nup.Tag, Integer))
                End If

                ' The binding source index is used directly as a row index into Tables(0). This
                ' relies on that table being FENBETOData, with the binding source list in the
                ' table's row order, unsorted and unfiltered.
                If intPos >= 0 Then
                    If strBoxTyp = ":t" Or strBoxTyp = ":c" Then
                        ' Columns are addressed by position, so reordering the columns of FENBETOData
                        ' changes which field gets written. Existing rows get the text untrimmed.
                        dsFENBETOData.Tables(0).Rows(intPos)(5) = strWertMe
                    Else
                        dsFENBETOData.Tables(0).Rows(intPos)(4) = strWert
                    End If
                Else
                    ' No row exists yet, so a new one is built. Its feature ident is read from the
                    ' Tag again.
                    Dim intMerkmal As Integer = 0
                    If intTyp = 1 Then
                        intMerkmal = CType(txb.Tag, Integer)
                    ElseIf intTyp = 2 Then
                        intMerkmal = CType(cb.Tag, Integer)
                    Else
                        intMerkmal = CType(nup.Tag, Integer)
                    End If
                    Dim chrTrim As Char() = New Char() {Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Tab, Microsoft.VisualBasic.ControlChars.Cr, Microsoft.VisualBasic.ControlChars.Lf}
                    Dim dtbFENBETOData As DataTable
                    dtbFENBETOData = dsFENBETOData.Tables("FENBETOData")

                    Dim drwFENBETOData As DataRow = dtbFENBETOData.NewRow
                    With drwFENBETOData
                        ' FENBETODataIdent holds the article ident from intArtikelIdent.
                        ' DatenQuelle is always 2 for rows created here.
                        .Item("FENBETODataIdent") = intArtikelIdent
                        .Item("FENBETOMerkmalIdent") = intMerkmal
                        .Item("DatenQuelle") = 2
                        .Item("FENBETOIdent") = cbFENBETO.SelectedValue
                        ' Only one of Wert and WertMe is filled per call; the other column stays
                        ' DBNull in the new row. For example, unit text "mm" & vbCrLf stores
                        ' WertMe "mm" and Wert DBNull.
                        .Item("Wert") = If(Not String.IsNullOrEmpty(strWert), strWert.Trim(chrTrim), DBNull.Value)
                        .Item("WertMe") = If(Not String.IsNullOrEmpty(strWertMe), strWertMe.Trim(chrTrim), DBNull.Value)
                    End With

                    ' The row is only added to the in-memory table. It reaches the database when
                    ' subFENBETOUpdate or subSetDefaultWerte calls daFENBETOData.Update.
                    dtbFENBETOData.Rows.Add(drwFENBETOData)
                    drwFENBETOData.EndEdit()
                End If
            End If
        Catch ex As Exception
            Dim strMessage As String = "Trimmen des Wertes und der Me"
            Dim strmsg As String() = {Me.Name, "subMerkmaleAktualisieren", CStr(Err.Number), Err.Description, "Fehler bei der Datenzuweisung"}
            fctShowMessageError(strmsg, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending FENBETOData changes, then rebuilds the article's feature text. A concurrency
    ''' conflict reloads only the sender's feature and shows the stored value instead of the user's
    ''' input.
    ''' </summary>
    Public Sub subFENBETOUpdate(sender As Object, e As EventArgs)
        If cbFENBETO.SelectedValue > 0 Then
            ' Commits the binding source's current edit so values typed into bound controls count
            ' as changes before the check.
            bsFENBETOData.EndEdit()

            If dsFENBETOData.HasChanges = True Then
                Try
                    ' Update sends inserts and updates through the adapter's commands. It throws
                    ' DBConcurrencyException when a row update affects no database row.
                    daFENBETOData.Update(dsFENBETOData, "FENBETOData")
                    ' MerkmalText is rebuilt only after a successful save, since fctDBFormatSMLDC
                    ' takes the article and FENBETO idents of the current article.
                    Dim dvArt As New DataView(dsDatenPool.Tables("Artikel"))
                    dvArt.Sort = "ArtikelIdent"
                    Dim intPos As Integer = dvArt.Find(bsArtikel.Current("ArtikelIdent"))

                    If intPos <> -1 Then
                        'Datensatz Merkmaltext
                        dvArt(intPos).BeginEdit()
                        dvArt(intPos)("MerkmalText") = fctDBFormatSMLDC(CInt(bsArtikel.Current("ArtikelIdent")), CInt(bsArtikel.Current("FENBETOIdent")))
                        dvArt(intPos).EndEdit()
                    End If
                Catch ex As System.Data.DBConcurrencyException
                    MessageBox.Show("Die FENBETO-Daten wurden bereits von einem " & ControlChars.CrLf & _
                                    "anderen Anwender verändert!" & ControlChars.CrLf & ControlChars.CrLf & _
                                    "Daten werden jetzt angepasst", "Zugriffs-Konflikt", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Dim txb As TextBox = Nothing
                    Dim cb As ComboBox = Nothing
                    Dim nup As NumericBox.NumericBox = Nothing
                    Dim intTyp As Integer
                    Dim intMerkmal As Integer = -1
                    ' The sender is parsed again to find which feature and column to restore. The
                    ' same naming and Tag rules apply as in subMerkmaleAktualisieren.
                    Dim strBoxTyp As String = sender.name.ToString.Substring(0, 2)

                    If TypeOf sender Is TextBox Then
                        intTyp = 1
                        txb = CType(sender, TextBox)
                        intMerkmal = CType(txb.Tag, Integer)
                    ElseIf TypeOf sender Is ComboBox Then
                        intTyp = 2
                        cb = CType(sender, ComboBox)
                        intMerkmal = CType(cb.Tag, Integer)
                    Else
                        intTyp = 3
                        nup = CType(sender, NumericBox.NumericBox)
                        intMerkmal = CType(nup.Tag, Integer)
                    End If

                    ' Reuses the shared cmd and con fields. The stored procedure selects the
                    ' single FENBETOData row for this article, FENBETO and feature.
                    cmd = New SqlClient.SqlCommand
                    cmd.Connection = con
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = "usp_SelectFENBETODataSng"

                    With cmd.Parameters
                        .Add("@FENBETODataIdent", SqlDbType.Int).Value = intArtikelIdent
                        .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = cbFENBETO.SelectedValue
                        .Add("@FENBETOMerkmalIdent", SqlDbType.SmallInt).Value = intMerkmal

                    End With
                    Dim daFENBETODataReload As New SqlClient.SqlDataAdapter(cmd)
                    ' AddWithKey brings in the primary key, so Fill can match the returned row to
                    ' the existing row by key rather than only append it.
                    daFENBETODataReload.MissingSchemaAction = MissingSchemaAction.AddWithKey

                    ' Constraints are suspended during the merge. Re-enabling them checks the
                    ' whole set, and a violation is not handled inside this Catch block.
                    dsFENBETOData.EnforceConstraints = False
                    Dim intRowsAffected As Integer = daFENBETODataReload.Fill(dsFENBETOData, "FENBETOData")
                    dsFENBETOData.EnforceConstraints = True

                    Dim dtbFENBETOData As DataTable
                    dtbFENBETOData = dsFENBETOData.Tables("FENBETOData")

                    ' Looks the feature up again after the reload. The same row-order rule as in
                    ' subMerkmaleAktualisieren applies to Tables(0).
                    Dim intPos As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", intMerkmal)
                    If intPos >= 0 Then
                        If intTyp = 1 Then
                            ' Column 5 holds the unit value and column 4 the value itself. Numeric
                            ' boxes always read column 4.
                            If strBoxTyp = ":t" Then
                                txb.Text = dsFENBETOData.Tables(0).Rows(intPos)(5).ToString
                            Else
                                txb.Text = dsFENBETOData.Tables(0).Rows(intPos)(4).ToString
                            End If
                        ElseIf intTyp = 2 Then
                            If strBoxTyp = ":c" Then
                                cb.Text = dsFENBETOData.Tables(0).Rows(intPos)(5).ToString
                            Else
                                cb.Text = dsFENBETOData.Tables(0).Rows(intPos)(4).ToString
                            End If
                        Else
                            nup.Text = dsFENBETOData.Tables(0).Rows(intPos)(4).ToString
                        End If
                    End If
                Catch ex As Exception
                    ' Other failures, including errors from Update or from rebuilding MerkmalText,
                    ' show a message and leave the dataset changes pending.
                    Dim strMessage As String = "FENBETO"
                    Dim strmsg As String() = {Me.Name, "subFENBETOUpdate", CStr(Err.Number), Err.Description, "Fehler beim Speichern der FENBETO-Daten"}
                    fctShowMessageError(strmsg, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. A control with children is only descended into and gets
    ''' no handlers itself. TypeName compares the exact runtime class name, so subclasses of these
    ''' three types are not matched. Calling this twice on the same tree adds each handler twice.
    ''' </summary>
    Public Sub subHintergrund(ByVal ctlWert As Control)
        For Each ctrl As Control In ctlWert.Controls
            If (ctrl.Controls.Count > 0) Then
                subHintergrund(ctrl)
            Else
                Select Case TypeName(ctrl)
                    Case "TextBox", "ComboBox", "RichTextBox"
                        AddHandler ctrl.GotFocus, AddressOf subFarbeAn
                        AddHandler ctrl.Leave, AddressOf subFarbeAus
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Highlights the focused field. The pair is wired to GotFocus and Leave by subHintergrund.
    ''' </summary>
    Public Sub subFarbeAn(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is TextBox Then
            Dim txb As TextBox = CType(sender, TextBox)
            txb.BackColor = Color.LightSkyBlue
        ElseIf TypeOf sender Is ComboBox Then
            Dim cb As ComboBox = CType(sender, ComboBox)
            cb.BackColor = Color.LightSkyBlue
        ElseIf TypeOf sender Is RichTextBox Then
            Dim rtb As RichTextBox = CType(sender, RichTextBox)
            rtb.BackColor = Color.LightSkyBlue
        End If
    End Sub

    ''' <summary>
    ''' Always restores WhiteSmoke, not the colour the control had before it got focus.
    ''' </summary>
    Public Sub subFarbeAus(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is TextBox Then
            Dim txb As TextBox = CType(sender, TextBox)
            txb.BackColor = Color.WhiteSmoke
        ElseIf TypeOf sender Is ComboBox Then
            Dim cb As ComboBox = CType(sender, ComboBox)
            cb.BackColor = Color.WhiteSmoke
        ElseIf TypeOf sender Is RichTextBox Then
            Dim rtb As RichTextBox = CType(sender, RichTextBox)
            rtb.BackColor = Color.WhiteSmoke
        End If
    End Sub

End Class
