' Keeps a quick-entry form for one alternative address in step with the database and with the
' shared data pool. fctIncludeRecord sends the current record of bsAlternativAdressenSng to a
' stored procedure and writes the returned identity back into the record and two variables. It
' then calls subUpdateMulti, which mirrors the record into the AlternativAdressen table of
' dsDatenPool, taking Adressart, Postleitzahl and Ort from lookup tables in dsCrossRefAdressen.
' intBuchungsArt decides whether cbStammadresse holds a customer or a supplier ident. The settings
' routines restore and save the layout and share the flag bolSizeReset; the cbOrt handlers switch
' the place display and keep the postcode and country combos aligned.
Option Compare Text

Imports ElroNix.modDialoge
Imports ElroNix.modSettings

Partial Public Class frmAlternativAdressenQuickSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current record into dsDatenPool's AlternativAdressen table. A non-empty strWert
    ''' overrides the form's strAktion, so subUpdateMulti("EDIT") forces the edit branch, while a
    ''' call with no argument, as from fctIncludeRecord, follows strAktion.
    ''' </summary>
    Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Try
            Dim strModus As String = IIf(strWert.Length > 0, strWert, strAktion)

            ' Option Compare Text makes this match ignore case, so a mode of "new" also takes the
            ' first branch.
            Select Case strModus
                Case Is = "NEW", "COPY"
                    Dim dv As DataView = New DataView(dsDatenPool.Tables("AlternativAdressen"))
                    ' AddNew only prepares a detached row; it becomes part of the table when
                    ' EndEdit runs below.
                    Dim drv As DataRowView = dv.AddNew
                    ' After fctIncludeRecord this is the identity that the stored procedure just
                    ' returned, so pool and database share the key.
                    drv.Item("AlternativAdressenIdent") = bsAlternativAdressenSng.Current("AlternativAdressenIdent")
                    ' Setzen der AdressenIdent
                    If intBuchungsArt <> eSysBuchart.Bestellung Then
                        ' For any booking type other than Bestellung the selected master address
                        ' is a customer; exactly one of AdressenIdent and LieferantenIdent is
                        ' non-zero, as in the stored-procedure parameters.
                        drv.Item("AdressenIdent") = cbStammadresse.SelectedValue
                        drv.Item("LieferantenIdent") = 0
                        drv.Item("Nummer") = fctSearchAdressenIdent(cbStammadresse.SelectedValue)
                        drv.Item("Gruppe") = "Kunde"
                    Else
                        drv.Item("AdressenIdent") = 0
                        drv.Item("LieferantenIdent") = cbStammadresse.SelectedValue
                        drv.Item("Nummer") = fctSearchLieferantenIdent(cbStammadresse.SelectedValue)
                        drv.Item("Gruppe") = "Lieferant"
                    End If
                    ' Setzen der laufenden Nummer
                    drv.Item("LfdNummer") = bsAlternativAdressenSng.Current("LfdNummer")
                    ' Setzen der Adressart
                    Dim dvAdressarten As DataView = New DataView(dsCrossRefAdressen.Tables("Adressarten"))
                    ' DataView.Find needs Sort on the searched column and returns -1 when no row
                    ' matches, in which case Adressart stays unset.
                    dvAdressarten.Sort = "AdressartIdent"
                    Dim intPos As Integer = dvAdressarten.Find(bsAlternativAdressenSng.Current("AdressartIdent"))
                    If intPos > -1 Then
                        drv.Item("Adressart") = dvAdressarten(intPos).Item("Adressart")
                    End If
                    ' The Adressart text above comes from the record's AdressartIdent, while the
                    ' stored ident comes from the combo box.
                    drv.Item("AdressartIdent") = cbAdressArt.SelectedValue

                    ' Zuweisung der Adresse
                    drv.Item("Adresse") = bsAlternativAdressenSng.Current("Adresse")
                    drv.Item("Adresse2") = bsAlternativAdressenSng.Current("Adresse2")
                    drv.Item("Strasse") = bsAlternativAdressenSng.Current("Strasse")

                    Dim dvOrte As DataView = New DataView(dsCrossRefAdressen.Tables("Orte"))
                    dvOrte.Sort = "OrtIdent"
                    ' Postleitzahl and Ort are resolved from OrtIdent. Without a match they remain
                    ' empty in a new row or keep their old values in an edited one.
                    Dim intPosOrte As Integer = dvOrte.Find(bsAlternativAdressenSng.Current("OrtIdent"))
                    If intPosOrte > -1 Then
                        drv.Item("Postleitzahl") = dvOrte(intPosOrte).Item("Postleitzahl")
                        drv.Item("Ort") = dvOrte(intPosOrte).Item("Ort")
                    End If

                    drv.EndEdit()
                    ' AcceptChanges marks every row of the pool table as unchanged, not only the
                    ' new one, so the pool does not hold it as a pending insert; the database row
                    ' was already written by the stored procedure.
                    dsDatenPool.Tables("AlternativAdressen").AcceptChanges()

                Case Is = "EDIT"
                    Dim dv As DataView = New DataView(dsDatenPool.Tables("AlternativAdressen"))
                    dv.Sort = "AlternativAdressenIdent"
                    ' Locates the existing pool row by its ident. If it is missing, Find returns
                    ' -1 and the whole edit is skipped without a message; no AcceptChanges
                    ' follows, so edited rows stay marked as modified.
                    Dim intPos As Integer = dv.Find(bsAlternativAdressenSng.Current("AlternativAdressenIdent"))
                    If intPos > -1 Then
                        ' Bestehenden Datenätze editieren
                        dv.Item(intPos).Item("AdressenIdent") = bsAlternativAdressenSng.Current("AdressenIdent")

                        ' Setzen der Adressart
                        Dim dvAdressarten As DataView = New DataView(dsCrossRefAdressen.Tables("Adressarten"))
                        dvAdressarten.Sort = "AdressartIdent"
                        Dim intPosAdre As Integer = dvAdressarten.Find(bsAlternativAdressenSng.Current("AdressartIdent"))
                        If intPosAdre > -1 Then
                            dv.Item(intPos).Item("Adressart") = dvAdressarten(intPosAdre).Item("Adressart")
                        End If
                        dv.Item(intPos).Item("AdressartIdent") = cbAdressArt.SelectedValue

                        ' Zuweisung der Adresse
                        dv.Item(intPos).Item("Adresse") = bsAlternativAdressenSng.Current("Adresse")
                        dv.Item(intPos).Item("Adresse2") = bsAlternativAdressenSng.Current("Adresse2")
                        dv.Item(intPos).Item("Strasse") = bsAlternativAdressenSng.Current("Strasse")

                        Dim dvOrte As DataView = New DataView(dsCrossRefAdressen.Tables("Orte"))
                        dvOrte.Sort = "OrtIdent"
                        Dim intPosOrte As Integer = dvOrte.Find(bsAlternativAdressenSng.Current("OrtIdent"))
                        If intPosOrte > -1 Then
                            dv.Item(intPos).Item("Postleitzahl") = dvOrte(intPosOrte).Item("Postleitzahl")
                            dv.Item(intPos).Item("Ort") = dvOrte(intPosOrte).Item("Ort")
                        End If
                    End If

                ' A DEL mode, like any mode not listed, leaves the pool unchanged.
                Case Is = "DEL"

            End Select

        Catch ex As Exception
            ' The error message carries the form name, a routine label, the VB error number and
            ' text, and a user-facing description.
            Dim strMessage As String() = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strMessage, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the insert and the pool update have run, and False after showing an error.
    ''' subUpdateMulti reports its own failures, so a pool error still ends in True.
    ''' </summary>
    Function fctIncludeRecord() As Boolean
        Try
            '####################################################################################
            ' 1. Teil: Datensatz in die Tabelle AlternativAdressen einfügen
            '####################################################################################
            con.ConnectionString = strConnectionString
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewAlternativAdressen"

            With cmd.Parameters
                ' Same customer/supplier split as in subUpdateMulti: the idents not selected are
                ' sent as 0.
                If intBuchungsArt <> eSysBuchart.Bestellung Then
                    .Add("@AdressenIdent", SqlDbType.Int).Value = cbStammadresse.SelectedValue
                    .Add("@LieferantenIdent", SqlDbType.Int).Value = 0
                Else
                    .Add("@AdressenIdent", SqlDbType.Int).Value = 0
                    .Add("@LieferantenIdent", SqlDbType.Int).Value = cbStammadresse.SelectedValue
                End If

                ' TinyInt parameters accept 0 to 255 and SmallInt ones −32768 to 32767; a value
                ' outside these ranges fails during execution and ends in the Catch.
                .Add("@AdressartIdent", SqlDbType.TinyInt).Value = bsAlternativAdressenSng.Current("AdressartIdent")
                ' subLfdNummer runs before LfdNummer is read, so the parameter takes whatever the
                ' binding source holds after that call.
                subLfdNummer()
                .Add("@LfdNummer", SqlDbType.SmallInt).Value = bsAlternativAdressenSng.Current("LfdNummer")
                .Add("@AdressTyp", SqlDbType.Bit).Value = bsAlternativAdressenSng.Current("AdressTyp")
                .Add("@AnredeIdent", SqlDbType.TinyInt).Value = bsAlternativAdressenSng.Current("AnredeIdent")
                .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = bsAlternativAdressenSng.Current("BerufsbezeichnungsIdent")
                .Add("@TitelIdent", SqlDbType.TinyInt).Value = bsAlternativAdressenSng.Current("TitelIdent")
                .Add("@Adresse", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adresse")
                .Add("@Adresse2", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adresse2")
                .Add("@Adressenzusatz", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adressenzusatz")
                .Add("@Strasse", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Strasse")
                .Add("@OrtIdent", SqlDbType.Int).Value = bsAlternativAdressenSng.Current("OrtIdent")
                .Add("@PFOrtIdent", SqlDbType.Int).Value = bsAlternativAdressenSng.Current("PFOrtIdent")
                .Add("@Postfach", SqlDbType.VarChar, 10).Value = bsAlternativAdressenSng.Current("Postfach")
                .Add("@PFPrivileg", SqlDbType.Bit).Value = bsAlternativAdressenSng.Current("PFPrivileg")
                .Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = bsAlternativAdressenSng.Current("BriefanredeIdent")
                .Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = bsAlternativAdressenSng.Current("BriefgrussIdent")
                .Add("@ProjektleiterIdent", SqlDbType.Int).Value = bsAlternativAdressenSng.Current("ProjektleiterIdent")
                .Add("@ProjektNr", SqlDbType.VarChar, 20).Value = bsAlternativAdressenSng.Current("ProjektNr")
                .Add("@ProjektBeschreibung", SqlDbType.Text).Value = bsAlternativAdressenSng.Current("ProjektBeschreibung")
                .Add("@Bemerkung", SqlDbType.Text).Value = bsAlternativAdressenSng.Current("Bemerkung")
                ' The stored procedure fills this output parameter with the new row's identity; it
                ' is read back once ExecuteNonQuery returns.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            ' The shared connection is opened only when closed and is left open afterwards.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()

            '####################################################################################
            ' 2. Teil: Übernahme der Stammdaten
            '####################################################################################
            ' ID des soeben eingefügten Datensatzes auslesen
            Dim dt As DataTable = dsAlternativAdressenSng.Tables("AlternativAdressen")
            ' The ident column is read-only in the form's dataset, so it is unlocked just long
            ' enough to store the new identity and then locked again.
            dt.Columns("AlternativAdressenIdent").ReadOnly = False
            ' The identity is kept in three places: the bound record, intAlternativAdressenIdent
            ' and AAQuickSng_AlternativAdressenIdent.
            bsAlternativAdressenSng.Current("AlternativAdressenIdent") = cmd.Parameters("@identity").Value
            intAlternativAdressenIdent = cmd.Parameters("@identity").Value
            AAQuickSng_AlternativAdressenIdent = cmd.Parameters("@identity").Value
            dt.Columns("AlternativAdressenIdent").ReadOnly = True

            ' Runs with strAktion, so for NEW or COPY the pool receives a row under the fresh
            ' identity.
            subUpdateMulti()
            Return True

        Catch ex As Exception
            Dim strMessage As String() = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strMessage, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try
    End Function

    Sub subLesenSettings()
        Try
            Dim sizeFormat As New System.Drawing.Size
            ' An empty size, such as the 0x0 written after a failed read, means the designer
            ' layout is kept and no stored setting is applied.
            sizeFormat = fctReadSize("frmAlternativAdressenQuickSng_Size", "A"c, Nothing)
            If Not sizeFormat.IsEmpty Then
                Me.Size = fctReadSize("frmAlternativAdressenQuickSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAlternativAdressenQuickSng_Location", "A"c, Nothing)
                ' A stored splitter distance of 0 keeps the current distance; for example 0 leaves
                ' it unchanged, while 180 sets it to 180.
                Me.scAnrede__BB.SplitterDistance = If(fctReadInt32("frmAlternativAdressenQuickSng_scAnrede__BB_SD", "A"c, Nothing) = 0, Me.scAnrede__BB.SplitterDistance, fctReadInt32("frmAlternativAdressenQuickSng_scAnrede__BB_SD", "A"c, Nothing))
                Me.scBB__Titel.SplitterDistance = If(fctReadInt32("frmAlternativAdressenQuickSng_scBB__Titel_SD", "A"c, Nothing) = 0, Me.scBB__Titel.SplitterDistance, fctReadInt32("frmAlternativAdressenQuickSng_scBB__Titel_SD", "A"c, Nothing))
                Me.scPlzOrt.SplitterDistance = If(fctReadInt32("frmAlternativAdressenQuickSng_scPlzOrt_SD", "A"c, Nothing) = 0, Me.scPlzOrt.SplitterDistance, fctReadInt32("frmAlternativAdressenQuickSng_scPlzOrt_SD", "A"c, Nothing))
            End If

        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strMessage As String() = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Writing a 0x0 size makes the next start skip the restore. bolSizeReset stops
            ' subSchreibenSettings from overwriting that reset in this session.
            subWriteSize("frmAlternativAdressenQuickSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Sub subSchreibenSettings()
        Try
            ' After a failed read nothing is saved, so the reset size written by subLesenSettings
            ' survives.
            If bolSizeReset = True Then Exit Sub
            subWriteSize("frmAlternativAdressenQuickSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAlternativAdressenQuickSng_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmAlternativAdressenQuickSng_scAnrede__BB_SD", Me.scAnrede__BB.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAlternativAdressenQuickSng_scBB__Titel_SD", Me.scBB__Titel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAlternativAdressenQuickSng_scPlzOrt_SD", Me.scPlzOrt.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            Dim strTitle As String = "Einstellungen"
            Dim strMessage As String() = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbOrt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown
        Try
            ' A right click switches the list between the short Ort text and the LongOrt text.
            ' Focus is set first so that the LostFocus handler can switch it back later.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.cbOrt.Focus()
                If Me.cbOrt.DisplayMember = "Ort" Then
                    Me.cbOrt.DisplayMember = "LongOrt"
                Else
                    Me.cbOrt.DisplayMember = "Ort"
                End If
            End If

        Catch ex As Exception
            Dim strMessage As String() = {Me.Name, "cbOrt_MouseDown", Err.Number, Err.Description, "Mausbetätigung beim Feld Ort"}
            fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.SelectedValueChanged
        Try
            ' Non-numeric values, such as Nothing, are ignored; only a real OrtIdent is passed on.
            If IsNumeric(Me.cbOrt.SelectedValue) Then
                Dim intOrtIdent As Integer = CInt(Me.cbOrt.SelectedValue)
                Me.cbOrt.DisplayMember = "Ort"
                ' The postcode and country combos are set to the same OrtIdent, so all three
                ' select the row of the same place. Any error here is swallowed without a message.
                Me.cbPostleitzahl.SelectedValue = intOrtIdent
                Me._05cbLand.SelectedValue = intOrtIdent
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbOrt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.LostFocus
        Try
            ' Leaving the combo always restores the short Ort display, undoing a right-click
            ' switch to LongOrt.
            Me.cbOrt.DisplayMember = "Ort"
        Catch ex As Exception

        End Try
    End Sub
End Class
