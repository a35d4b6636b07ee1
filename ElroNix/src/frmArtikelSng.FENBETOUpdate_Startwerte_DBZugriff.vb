' Handles the product form's start values, its initial load and the saving of its feature values.
' subLesenStartwerte copies the start parameters into the working fields strAktion and
' intArtikelIdent, which subDBZugriff and subDoAction both read. subDBZugriff reserves a new ident
' when the action is "NEW", loads the product through a stored procedure and closes the form when
' nothing is found. Feature edits pass through subSetFENBETOChange, which arms a flag, and
' subFENBETOUpdate, which writes the feature dataset back, refreshes the product's cached
' MerkmalText and, on a concurrency conflict, reloads one feature into its control. Option Compare
' Text makes the = and Select Case string comparisons in this file ignore case, so "new" matches
' "NEW".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the pending feature edits of the current product, but only when a feature set is
    ''' chosen (SelectedValue &gt; 0) and subSetFENBETOChange has flagged an edit. On a concurrency
    ''' conflict it reloads the single feature named by the sender's Tag and shows the stored value
    ''' in that control.
    ''' </summary>
    Public Sub subFENBETOUpdate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The set check comes before the flag check, so while no feature set is chosen an armed
        ' FENBETOChange stays set and the Finally that clears it is never reached.
        If cbFENBETO.SelectedValue > 0 Then

            If FENBETOChange = False Then Exit Sub

            ' EndEdit pushes the value still pending in the bound control into its row; without it
            ' HasChanges could be False and the last edit would not be saved.
            bsFENBETOData.EndEdit()

            If dsFENBETOData.HasChanges() = True Then

                Try
                    ' Sends every added, changed or deleted row of FENBETOData through the
                    ' adapter's commands; a row the database reports as not affected raises
                    ' DBConcurrencyException and moves control to the reload branch.
                    daFENBETOData.Update(dsFENBETOData, "FENBETOData")

                    ' After a successful save the product's row in the shared dsDatenPool table is
                    ' located through a DataView sorted on ArtikelIdent, because Find searches the
                    ' sort key; a return of -1 leaves the pool untouched.
                    Dim ArtikelView As New DataView(dsDatenPool.Tables("Artikel"))
                    Dim iRow As Integer
                    ArtikelView.Sort = "ArtikelIdent"
                    iRow = ArtikelView.Find(bsArtikel.Current("ArtikelIdent"))
                    If iRow <> (-1) Then
                        ArtikelView(iRow).BeginEdit()
                        ArtikelView(iRow).Item("MerkmalText") = fctDBFormatSMLDC(bsArtikel.Current("ArtikelIdent"), bsArtikel.Current("FENBETOIdent"))
                        ArtikelView(iRow).EndEdit()
                    End If
                Catch x As DBConcurrencyException
                    ' Tells the user that another user already changed the feature data and that
                    ' it will be reloaded.
                    MessageBox.Show("Die FENBETO-Daten wurden bereits von einem " & vbNewLine & _
                                    "anderen Anwender verändert!" & vbNewLine & vbNewLine & _
                                    "Die Merkmals-Daten werden aktualisiert", _
                                    "Zugriffs-Konflikt", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Dim txtbox As TextBox = Nothing
                    Dim cmb As ComboBox = Nothing
                    Dim numbox As NumericBox.NumericBox = Nothing
                    Dim richtext As RichTextBox = Nothing
                    Dim chekbox As CheckBox = Nothing
                    Dim datBox As DateTextbox = Nothing

                    Dim intMerkmalIdent As Integer = (-1)
                    Dim strName As String
                    Dim strType() As String
                    Dim i As Integer
                    ' The last segment of the sender's type name decides Art, and the first two
                    ' characters of its name decide the column. Tag carries the FENBETOMerkmalIdent;
                    ' for a sender of any other type intMerkmalIdent stays -1.
                    strName = sender.name.ToString.Substring(0, 2)
                    ' Example: a sender of type System.Windows.Forms.TextBox splits into four
                    ' segments, and the last one, "TextBox", selects the case below.
                    strType = sender.GetType.ToString.Split(".")
                    Dim Art As Integer
                    strName = sender.name.ToString.Substring(0, 2)
                    Select Case strType(strType.Length - 1)
                        Case "TextBox"
                            Art = 1
                            txtbox = CType(sender, System.Windows.Forms.TextBox)
                            ' Tag is converted implicitly to Integer, so a Tag that holds no
                            ' number throws here. That exception, like one from Substring on a
                            ' name shorter than two characters, is not caught by the later Catch
                            ' of the same Try; only the Finally runs.
                            intMerkmalIdent = txtbox.Tag
                            ' A TextBox named with "_10" is switched to Art 7 and filled from
                            ' column 6 rather than column 4 or 5.
                            If sender.name.ToString.StartsWith("_10") Then
                                Art = 7
                            End If
                        Case "ComboBox"
                            Art = 2
                            cmb = CType(sender, System.Windows.Forms.ComboBox)
                            intMerkmalIdent = cmb.Tag
                        Case "NumericBox"
                            Art = 3
                            numbox = CType(sender, NumericBox.NumericBox)
                            intMerkmalIdent = numbox.Tag
                        Case "RichTextBox"
                            Art = 5
                            richtext = CType(sender, System.Windows.Forms.RichTextBox)
                            intMerkmalIdent = richtext.Tag
                        Case "DateTextbox"
                            Art = 8
                            datBox = CType(sender, DateTextbox)
                            intMerkmalIdent = datBox.Tag
                        Case "CheckBox"
                            Art = 9
                            chekbox = CType(sender, System.Windows.Forms.CheckBox)
                            intMerkmalIdent = chekbox.Tag
                    End Select

                    cmd = New SqlCommand()
                    cmd.Connection = con
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = "usp_SelectFENBETODataSng"
                    With cmd.Parameters
                        ' The product ident goes into @FENBETODataIdent. The two SmallInt
                        ' parameters hold only -32768 to 32767, so a larger feature set or feature
                        ' ident overflows.
                        .Add("@FENBETODataIdent", SqlDbType.Int).Value = intArtikelIdent
                        .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = cbFENBETO.SelectedValue
                        .Add("@FENBETOMerkmalIdent", SqlDbType.SmallInt).Value = intMerkmalIdent
                    End With

                    ' The new adapter reads only the conflicting feature (product, feature set,
                    ' feature). It replaces daFENBETOData, so later saves go through this adapter and
                    ' the builder created below.
                    daFENBETOData = New SqlDataAdapter(cmd)
                    daFENBETOData.MissingSchemaAction = MissingSchemaAction.AddWithKey

                    ' Constraints are off during Fill so the reloaded row can merge by key
                    ' (AddWithKey) over rows already in dsFENBETOData. Setting them back to True
                    ' checks them again and throws if the merged data breaks them.
                    dsFENBETOData.EnforceConstraints = False
                    Dim intret As Integer
                    intret = daFENBETOData.Fill(dsFENBETOData, "FENBETOData")
                    dsFENBETOData.EnforceConstraints = True

                    ' A SqlDataAdapter built from a command has only a SelectCommand. The builder
                    ' derives the insert, update and delete commands from that select, so that
                    ' later calls to Update on the replaced adapter can write rows.
                    cmbFENBETOData = New SqlCommandBuilder(daFENBETOData)
                    Dim tbFENBETOData As DataTable = dsFENBETOData.Tables("FENBETOData")

                    ' Columns are read by position (4, 5 or 6), depending on control kind and name
                    ' prefix, so the column order returned by usp_SelectFENBETODataSng must stay as it
                    ' is.
                    Dim iRowFENBETO As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", intMerkmalIdent)
                    If iRowFENBETO >= 0 Then
                        Select Case Art
                            Case 1
                                ' Example: a TextBox named "_tWert" gives "_t" and shows column 5;
                                ' any other TextBox name shows column 4.
                                If strName = "_t" Then
                                    txtbox.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(5).ToString
                                    ' Placing the caret after the last character before Focus lets
                                    ' the user keep typing at the end of the reloaded value.
                                    txtbox.SelectionStart = Len(txtbox.Text)
                                    txtbox.Focus()
                                Else
                                    txtbox.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString
                                    txtbox.SelectionStart = Len(txtbox.Text)
                                    txtbox.Focus()
                                End If
                            Case 2
                                ' The ComboBox follows the same rule as the TextBox: the prefix
                                ' "_c" reads column 5, any other prefix reads column 4.
                                If strName = "_c" Then
                                    cmb.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(5).ToString
                                    cmb.SelectionStart = Len(cmb.Text)
                                    cmb.Focus()
                                Else
                                    cmb.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString
                                    cmb.SelectionStart = Len(cmb.Text)
                                    cmb.Focus()
                                End If
                            Case 3
                                numbox.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString
                                numbox.SelectionStart = Len(numbox.Text)
                                numbox.Focus()
                            Case 5
                                ' Column 6 is treated as RTF only when it begins with the RTF
                                ' header "{\rtf1"; any other content is shown as plain text.
                                If dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(6).startswith("{\rtf1") Then
                                    richtext.Rtf = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(6)
                                    richtext.SelectionStart = Len(richtext.Text)
                                    richtext.Focus()
                                Else
                                    richtext.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(6)
                                    richtext.SelectionStart = Len(richtext.Text)
                                    richtext.Focus()
                                End If
                            Case 7 'Textbox in einer ComboBox
                                ' Unlike the other branches, the column-6 value is assigned
                                ' without ToString and relies on implicit conversion to String.
                                txtbox.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(6)
                                txtbox.SelectionStart = Len(txtbox.Text)
                                txtbox.Focus()
                            Case 8 'Datumsfeld für Daten-Eingabe
                                datBox.Text = dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString
                                datBox.SelectionStart = Len(datBox.Text)
                                datBox.Focus()
                            Case 9
                                ' The box is checked when column 4 reads as text starting with
                                ' "True" or "Ja". Any other text, including an empty value,
                                ' unchecks it; for example, "Nein" gives False.
                                If dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString.startswith("True") _
                                    Or dsFENBETOData.Tables(0).Rows(iRowFENBETO).Item(4).ToString.startswith("Ja") Then
                                    chekbox.Checked = True
                                    chekbox.Focus()
                                Else
                                    chekbox.Checked = False
                                    chekbox.Focus()
                                End If

                        End Select

                        ' After the reload the product's MerkmalText in dsDatenPool is rebuilt in
                        ' the same way as after a successful save, so it reflects the stored
                        ' value. This runs only when the feature row was found.
                        Dim ArtikelView As New DataView(dsDatenPool.Tables("Artikel"))
                        Dim iRow As Integer
                        ArtikelView.Sort = "ArtikelIdent"
                        iRow = ArtikelView.Find(bsArtikel.Current("ArtikelIdent"))
                        If iRow <> (-1) Then
                            ArtikelView(iRow).BeginEdit()
                            ArtikelView(iRow).Item("MerkmalText") = fctDBFormatSMLDC(bsArtikel.Current("ArtikelIdent"), bsArtikel.Current("FENBETOIdent"))
                            ArtikelView(iRow).EndEdit()
                        End If
                    End If
                    ' AcceptChanges marks every row of dsFENBETOData as unchanged. The merged row
                    ' is not sent back, and any other row still holding an edit is not written by
                    ' a later Update either.
                    dsFENBETOData.AcceptChanges()
                Catch x As Exception
                    ' Any other failure, whether in Update or in the pool refresh, shows the full
                    ' exception text. The flag is still cleared afterwards.
                    MessageBox.Show(x.ToString)
                Finally
                    ' FENBETOChange is cleared even after an error, so nothing is saved again until
                    ' the next edit calls subSetFENBETOChange.
                    Me.FENBETOChange = False
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms subFENBETOUpdate for one save; subFENBETOUpdate clears the flag again.
    ''' </summary>
    Public Sub subSetFENBETOChange()
        FENBETOChange = True
    End Sub

    ''' <summary>
    ''' Applies the start action to the current product row. For "NEW" it writes configured defaults
    ''' into both the controls and the row; for "DEL" it sets DelFlag and commits the edit. "EDIT"
    ''' and "COPY" do nothing here.
    ''' </summary>
    Public Sub subDoAction()

        Const C_Err As String = "Aktionen ausführen"

        Try
            Select Case strAktion
                Case "EDIT"
                Case "NEW"
                    bsArtikel.Current("DelFlag") = False
                    ' Each default is read twice by its setting name, once for the control and
                    ' once for the row field, so the display and the current row start with the
                    ' same value.
                    rbOriginal.Checked = subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)
                    bsArtikel.Current("InfoBasis") = subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)

                    cbArtikelStatus.SelectedValue = fctReadInt32("DefArtikelArtikelstatusIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelstatusIdent") = fctReadInt32("DefArtikelArtikelstatusIdent", "A"c, Nothing)
                    cbFENBETO.SelectedValue = fctReadInt32("DefArtikelFENBETOIdent", "A"c, Nothing)
                    bsArtikel.Current("FENBETOIdent") = fctReadInt32("DefArtikelFENBETOIdent", "A"c, Nothing)
                    cbWarenGruppe.SelectedValue = fctReadInt32("DefArtikelWarengruppenIdent", "A"c, Nothing)
                    bsArtikel.Current("WarengruppenIdent") = fctReadInt32("DefArtikelWarengruppenIdent", "A"c, Nothing)
                    cbVKMe.SelectedValue = fctReadInt32("DefArtikelVKMEIdent", "A"c, Nothing)
                    bsArtikel.Current("VKMeIdent") = fctReadInt32("DefArtikelVKMEIdent", "A"c, Nothing)
                    cbEKMe.SelectedValue = fctReadInt32("DefArtikelEKMEIdent", "A"c, Nothing)
                    bsArtikel.Current("EKMeIdent") = fctReadInt32("DefArtikelEKMEIdent", "A"c, Nothing)
                    cbLagerMe.SelectedValue = fctReadInt32("DefArtikelLagerMEIdent", "A"c, Nothing)
                    bsArtikel.Current("LagerMeIdent") = fctReadInt32("DefArtikelLagerMEIdent", "A"c, Nothing)
                    cbRabattBasis.SelectedValue = fctReadInt32("DefArtikelRabattbasisIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattBasis") = fctReadInt32("DefArtikelRabattbasisIdent", "A"c, Nothing)
                    cbRabattArt.SelectedValue = fctReadInt32("DefArtikelRabattartIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattArt") = fctReadInt32("DefArtikelRabattartIdent", "A"c, Nothing)
                    cbRabattVerfahren.SelectedValue = fctReadInt32("DefArtikelRabattverfahrenIdent", "A"c, Nothing)
                    bsArtikel.Current("ArtikelrabattVerfahren") = fctReadInt32("DefArtikelRabattverfahrenIdent", "A"c, Nothing)

                    chbRabatt.Checked = subReadBoolean("DefArtikelRabatttierbar", "A"c, Nothing)
                    bsArtikel.Current("Artikelrabatt") = subReadBoolean("DefArtikelRabatttierbar", "A"c, Nothing)
                    chbSkonto.Checked = subReadBoolean("DefArtikelSkontierbar", "A"c, Nothing)
                    bsArtikel.Current("Skonto") = subReadBoolean("DefArtikelSkontierbar", "A"c, Nothing)
                    chbProvision.Checked = subReadBoolean("DefArtikelProvisionierbar", "A"c, Nothing)
                    bsArtikel.Current("Provision") = subReadBoolean("DefArtikelProvisionierbar", "A"c, Nothing)
                    chbLagerhaltig.Checked = subReadBoolean("DefArtikelLagerhaltig", "A"c, Nothing)
                    bsArtikel.Current("Lagerhaltig") = subReadBoolean("DefArtikelLagerhaltig", "A"c, Nothing)
                    chbAutoBestellung.Checked = subReadBoolean("DefArtikelAutoBestellung", "A"c, Nothing)
                    bsArtikel.Current("AutoBestellung") = subReadBoolean("DefArtikelAutoBestellung", "A"c, Nothing)
                    chbAutoBestandsanpassung.Checked = subReadBoolean("DefArtikelAutoBestandsanpassung", "A"c, Nothing)
                    bsArtikel.Current("AutoBestandsanpassung") = subReadBoolean("DefArtikelAutoBestandsanpassung", "A"c, Nothing)
                    chbBuchungUnterbestand.Checked = subReadBoolean("DefArtikelBuchungUnterbestand", "A"c, Nothing)
                    bsArtikel.Current("BuchungUnterbestand") = subReadBoolean("DefArtikelBuchungUnterbestand", "A"c, Nothing)
                    rbMeStaffelAktiv_Standard.Checked = subReadBoolean("DefArtikelEinheiten", "A"c, Nothing)
                    ' Both radio buttons come from the one setting DefArtikelEinheiten with
                    ' opposite values, so exactly one is checked. subMeStaffelAktiv is called only
                    ' after both hold their final state.
                    rbMeStaffelAktiv_Staffel.Checked = Not subReadBoolean("DefArtikelEinheiten", "A"c, Nothing)
                    subMeStaffelAktiv()
                    ' Mono selects a list entry only for a value of the list's own type: the row's typed values go to the lists
                    bsArtikel.ResetCurrentItem()
                Case "DEL"
                    ' EndEdit commits DelFlag = True to the current row only; this method writes
                    ' nothing to the database.
                    bsArtikel.Current("DelFlag") = True
                    bsArtikel.EndEdit()
                Case "COPY"
            End Select

        Catch ex As Exception
            ' The error details go to fctShowMessageError as strings: form name, method name, the
            ' Err number and description of the caught exception, and a context text.
            Dim E() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(E, C_Err, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the start parameters Aktion, ArtikelIdent and ArtikelNummer into the working fields,
    ''' resets bolDelFlag and sets the window title from the action.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim Text As String
        Const C_Err As String = "Start-Parameter"

        Try
            bolDelFlag = False
            'Startwerte einlesen
            strAktion = Aktion
            intArtikelIdent = ArtikelIdent
            strArtikelNummer = ArtikelNummer
            ' The local variable Text hides the form's Text property inside this method, so the
            ' title has to be set through Me.Text.
            Text = "Artikel"
            Select Case strAktion
                Case "NEW"
                    Me.Text = Text & " neu anlegen"
                Case "DEL"
                    Me.Text = Text & " - löschen"
                Case "COPY"
                    Me.Text = Text & " - kopieren"
                Case "EDIT"
                    Me.Text = Text & " - anzeigen / bearbeiten"
                ' An unknown or empty action gets the same title as "EDIT".
                Case Else
                    Me.Text = Text & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim E() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(E, C_Err, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current product into dsArtikelSng and then its supporting lists. This must run
    ''' after subLesenStartwerte, because the action and ident decide both the new-ident step and
    ''' the query.
    ''' </summary>
    Public Sub subDBZugriff()
        Dim intret As Integer
        Dim strConnection As String

        Const C_Err As String = "Datenbankzugriff"

        ' subAktuelleDatenbank is called outside the Try, so an error there is not reported by
        ' this method's handler.
        Call subAktuelleDatenbank()

        Try
            If strAktion = "NEW" Then
                ' For "NEW" a new ident is fetched before the select, and @DelFlag is then sent as
                ' 1 instead of the False set by subLesenStartwerte.
                intArtikelIdent = fctIdentityNewArtikel()
                bolDelFlag = True
            End If

            strConnection = strConnectionString
            '==== BEGIN DB-Zugriff ==================================================================
            con = New SqlConnection()
            con.ConnectionString = strConnection
            dsArtikelSng = New DataSet()

            cmd = New SqlCommand()
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikelSng"
            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
            End With

            daArtikelSng = New SqlDataAdapter(cmd)
            daArtikelSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' This cmb is the command builder for daArtikelSng, so a later Update on that adapter
            ' gets generated insert, update and delete commands.
            cmb = New SqlCommandBuilder(daArtikelSng)

            ' Constraints are suspended while Fill adds the product rows with their key schema.
            ' Turning them back on checks the loaded rows and throws if they break a constraint.
            dsArtikelSng.EnforceConstraints = False
            intret = daArtikelSng.Fill(dsArtikelSng, "Artikel")

            dsArtikelSng.EnforceConstraints = True

            'Combo-Listen-Verbindung herstellen
            subZusatzdatenLaden(intArtikelIdent)
            subListBoxen(intArtikelIdent)

            ' And does not short-circuit, so fctdsArtikelSngFill is called for every action,
            ' including "NEW". The form closes only when the call returns 0 and the action is not
            ' "NEW".
            If fctdsArtikelSngFill() = 0 And strAktion <> "NEW" Then
                fctNoRecordMonitoring(0)
                Me.Close()
            End If

            '==== END DB-Zugriff ====================================================================
        Catch ex As Exception
            Dim E() As String = {"frmArtikelSng", "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(E, C_Err, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
