' Propagates edits from this single-record alternative-address form into two other tables: the
' per-owner list held by either the customer-address form or the supplier form, and the shared
' AlternativAdressen table in dsDatenPool. subUpdateMulti dispatches on an action: NEW and COPY
' add a row to both tables, EDIT rewrites the matching rows, and DEL removes them.
' fctIncludeRecord inserts the current record through a stored procedure, stores the
' server-assigned key, and then calls subUpdateMulti, so both tables receive the real key.
' AAGruppe decides which owner form's list is touched. Option Compare Text makes every string
' comparison here case-insensitive, including the Select Case and the AAGruppe tests.
Option Compare Text

Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A non-empty strWert overrides the form's strAktion, so subUpdateMulti("DEL") deletes
    ''' whatever strAktion holds. Exceptions are caught and shown here and never rethrown, so a
    ''' caller cannot detect a failure.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Dim strAktuelleAktion As String

        Try
            ' Both branches of IIf are evaluated, which does no harm here because both are plain
            ' variables.
            strAktuelleAktion = IIf(strWert.Length > 0, strWert, strAktion)

            ' Because of Option Compare Text, "new" or "Edit" also match these cases.
            Select Case strAktuelleAktion
                Case "NEW", "COPY"
                    Dim dtAlternativAdressenMulti As DataTable = Nothing

                    ' Only "Adressen" selects the customer-address form; any other AAGruppe value
                    ' falls through to the supplier form.
                    If AAGruppe = "Adressen" Then
                        dtAlternativAdressenMulti = frmAdressenSng.dsAlternativAdressenMulti.Tables("AlternativAdressen")
                    Else
                        dtAlternativAdressenMulti = frmLieferantenSng.dsAlternativAdressenMulti.Tables("AlternativAdressen")
                    End If

                    Dim drNew As DataRow = dtAlternativAdressenMulti.NewRow
                    With drNew
                        ' intAlternativAdressenIdent must already hold the key returned by the
                        ' server, which fctIncludeRecord sets before calling this.
                        .Item("AlternativAdressenIdent") = intAlternativAdressenIdent

                        ' The owner key is always read from intAdressenIdent. It lands in
                        ' AdressenIdent or LieferantenIdent, and the other column is set to 0.
                        If AAGruppe = "Adressen" Then
                            .Item("AdressenIdent") = intAdressenIdent
                            .Item("LieferantenIdent") = 0
                        Else
                            .Item("AdressenIdent") = 0
                            .Item("LieferantenIdent") = intAdressenIdent
                        End If

                        .Item("LfdNummer") = txbLfdNummer.Text
                        .Item("AdressArt") = cbAdressArt.Text
                        ' The list shows one combined name. For example, Name "Alpha", Name2
                        ' "Beta" and title "Dr." with SelectedValue 3 give "Alpha Beta, Dr.". A
                        ' title whose SelectedValue is 0 or 255 is left out, and VB's
                        ' non-short-circuit And compares SelectedValue even when the text is
                        ' empty.
                        .Item("Name") = _
                               IIf(txbName.Text.Length > 0, txbName.Text, "") & _
                               IIf(txbName2.Text.Length > 0, " " & txbName2.Text, "") & _
                               IIf(cbTitel.Text.Length > 0 And Not (cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255), ", " & cbTitel.Text, "")
                        .Item("Strasse") = txbStrasse.Text
                        .Item("Postleitzahl") = cbPostleitzahl.Text
                        .Item("Ort") = cbOrt.Text
                        .Item("ProjektNr") = txbProjektNr.Text

                        ' The row is appended to the owner form's list table, so it shows up in
                        ' that form's bound list.
                        dtAlternativAdressenMulti.Rows.Add(drNew)
                        .EndEdit()
                    End With

                    'Daten in Gesamttabelle einfügen
                    Dim dvAlternativAdressen As New DataView(dsDatenPool.Tables("AlternativAdressen"))
                    ' The overall table uses its own layout: Adresse and Adresse2 are separate,
                    ' and it adds Nummer, Gruppe, AdressartIdent and SoundexID. The row from
                    ' AddNew stays pending until EndEdit commits it to the table.
                    Dim drAddNew As DataRowView = dvAlternativAdressen.AddNew
                    With drAddNew
                        .Item("AlternativAdressenIdent") = intAlternativAdressenIdent

                        If AAGruppe = "Adressen" Then
                            .Item("AdressenIdent") = intAdressenIdent
                            .Item("LieferantenIdent") = 0
                            ' Nummer is looked up from the owner key, and Gruppe labels the row as
                            ' belonging to a customer or a supplier.
                            .Item("Nummer") = fctSearchAdressenIdent(intAdressenIdent)
                            .Item("Gruppe") = "Kunde"
                        Else
                            .Item("AdressenIdent") = 0
                            .Item("LieferantenIdent") = intAdressenIdent
                            .Item("Nummer") = fctSearchLieferantenIdent(intAdressenIdent)
                            .Item("Gruppe") = "Lieferant"
                        End If


                        .Item("LfdNummer") = txbLfdNummer.Text
                        ' Every empty field is written as "", so no text column of the new row is
                        ' left DBNull.
                        If txbName.Text.Length > 0 Then
                            .Item("Adresse") = txbName.Text
                        Else
                            .Item("Adresse") = ""
                        End If

                        If txbName2.Text.Length > 0 Then
                            .Item("Adresse2") = txbName2.Text
                        Else
                            .Item("Adresse2") = ""
                        End If

                        If txbStrasse.Text.Length > 0 Then
                            .Item("Strasse") = txbStrasse.Text
                        Else
                            .Item("Strasse") = ""
                        End If

                        If cbPostleitzahl.Text.Length > 0 Then
                            .Item("Postleitzahl") = cbPostleitzahl.Text
                        Else
                            .Item("Postleitzahl") = ""
                        End If

                        If cbOrt.Text.Length > 0 Then
                            .Item("Ort") = cbOrt.Text
                        Else
                            .Item("Ort") = ""
                        End If

                        If cbAdressArt.Text.Length > 0 Then
                            .Item("Adressart") = cbAdressArt.Text
                        Else
                            .Item("Adressart") = ""
                        End If

                        ' AdressartIdent takes the combo's SelectedValue only when text is shown;
                        ' an empty combo gives 0.
                        If cbAdressArt.Text.Length > 0 Then
                            .Item("AdressartIdent") = cbAdressArt.SelectedValue
                        Else
                            .Item("AdressartIdent") = 0
                        End If

                        If txbProjektNr.Text.Length > 0 Then
                            .Item("ProjektNr") = txbProjektNr.Text
                        Else
                            .Item("ProjektNr") = ""
                        End If

                        If txbName.Text.Length > 0 Then
                            ' SoundexID is computed by fctSoundexServer from the first name line
                            ' only. An empty name stores "".
                            .Item("SoundexID") = fctSoundexServer(txbName.Text)
                        Else
                            .Item("SoundexID") = ""
                        End If
                        .EndEdit()
                    End With
                    ' AcceptChanges marks the new overview row as Unchanged, so the shared table
                    ' does not carry it as a pending insert. The owner list table is not accepted
                    ' here.
                    dsDatenPool.Tables("AlternativAdressen").AcceptChanges()

                Case "EDIT"
                    'Update nur wenn nicht Direkt-Anzeige
                    If Not DirektAnzeige Then
                        Dim drUpdateMulti As DataRowView = Nothing

                        If AAGruppe = "Adressen" Then
                            ' The row edited is whatever row the owner form's binding source
                            ' currently points to, so that position must match the record open in
                            ' this form.
                            drUpdateMulti = frmAdressenSng.bsAlternativAdressenMulti.Current
                        Else
                            drUpdateMulti = frmLieferantenSng.bsAlternativAdressenMulti.Current
                        End If

                        With drUpdateMulti
                            .Item("AdressArt") = cbAdressArt.Text
                            ' The name is combined exactly as in the NEW branch.
                            .Item("Name") = _
                                IIf(txbName.Text.Length > 0, txbName.Text, "") & _
                                IIf(txbName2.Text.Length > 0, " " & txbName2.Text, "") & _
                                IIf(cbTitel.Text.Length > 0 And Not (cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255), ", " & cbTitel.Text, "")
                            .Item("Strasse") = txbStrasse.Text
                            .Item("Postleitzahl") = cbPostleitzahl.Text
                            .Item("Ort") = cbOrt.Text
                            .Item("ProjektNr") = txbProjektNr.Text
                            .EndEdit()
                        End With
                    End If
                    'Update Gesamt-Table
                    Dim dvAlternativAdressen As New DataView(dsDatenPool.Tables("AlternativAdressen"))
                    ' Find searches only on the view's sort key, so the sort must be set first. It
                    ' returns -1 when no row has this key, and then nothing is changed.
                    dvAlternativAdressen.Sort = "AlternativAdressenIdent"
                    Dim found = dvAlternativAdressen.Find(intAlternativAdressenIdent)
                    If found <> -1 Then
                        With dvAlternativAdressen.Item(found)
                            ' Unlike NEW, this branch leaves AdressartIdent, Nummer and Gruppe as
                            ' they were, and it does not call AcceptChanges, so the row stays
                            ' Modified.
                            .BeginEdit()
                            .Item("LfdNummer") = txbLfdNummer.Text
                            If txbName.Text.Length > 0 Then
                                .Item("Adresse") = txbName.Text
                            Else
                                .Item("Adresse") = ""
                            End If

                            If txbName2.Text.Length > 0 Then
                                .Item("Adresse2") = txbName2.Text
                            Else
                                .Item("Adresse2") = ""
                            End If

                            If txbStrasse.Text.Length > 0 Then
                                .Item("Strasse") = txbStrasse.Text
                            Else
                                .Item("Strasse") = ""
                            End If

                            If cbPostleitzahl.Text.Length > 0 Then
                                .Item("Postleitzahl") = cbPostleitzahl.Text
                            Else
                                .Item("Postleitzahl") = ""
                            End If

                            If cbOrt.Text.Length > 0 Then
                                .Item("Ort") = cbOrt.Text
                            Else
                                .Item("Ort") = ""
                            End If

                            If cbAdressArt.Text.Length > 0 Then
                                .Item("Adressart") = cbAdressArt.Text
                            Else
                                .Item("Adressart") = ""
                            End If

                            If txbProjektNr.Text.Length > 0 Then
                                .Item("ProjektNr") = txbProjektNr.Text
                            Else
                                .Item("ProjektNr") = ""
                            End If

                            ' SoundexID is recomputed so it follows a changed name; clearing the
                            ' name stores "".
                            If txbName.Text.Length > 0 Then
                                .Item("SoundexID") = fctSoundexServer(txbName.Text)
                            Else
                                .Item("SoundexID") = ""
                            End If
                            .EndEdit()
                        End With
                    End If

                ' RemoveCurrent deletes the owner list row at the current position. MovePrevious
                ' then steps back one row, and at the first row the position stays at 0.
                Case "DEL"
                    If AAGruppe = "Adressen" Then
                        frmAdressenSng.bsAlternativAdressenMulti.RemoveCurrent()
                        frmAdressenSng.bsAlternativAdressenMulti.EndEdit()
                        frmAdressenSng.bsAlternativAdressenMulti.MovePrevious()
                    Else
                        frmLieferantenSng.bsAlternativAdressenMulti.RemoveCurrent()
                        frmLieferantenSng.bsAlternativAdressenMulti.EndEdit()
                        frmLieferantenSng.bsAlternativAdressenMulti.MovePrevious()
                    End If

                    Dim dvAlternativAdressen As New DataView(dsDatenPool.Tables("AlternativAdressen"))
                    dvAlternativAdressen.Sort = "AlternativAdressenIdent"
                    ' The overview row is found by key and marked Deleted. Without an
                    ' AcceptChanges it stays in the table in the Deleted state.
                    Dim found = dvAlternativAdressen.Find(intAlternativAdressenIdent)
                    If found <> -1 Then
                        dvAlternativAdressen(found).Delete()
                    End If

            End Select

        Catch ex As Exception
            Dim strCaption As String = "Update Übersicht"
            ' Dim strMessage(4) declares five elements, indexed 0 to 4. Err.Number and
            ' Err.Description are filled from the caught exception.
            Dim strMessage(4) As String
            strMessage(0) = Me.Name
            strMessage(1) = "subAktionUpdateMulti"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Update der Records in Datenübersicht"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                        MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True after the insert and the follow-up update. On an exception it shows a message
    ''' and falls through to the default return value, which is False.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean
        Try
            Dim cmdStatement As New SqlClient.SqlCommand
            Dim dtAlternativAdressenSng As DataTable

            ' The shared connection con is reconfigured here and always closed in the Finally
            ' block, whether or not the insert worked.
            con.ConnectionString = strConnectionString
            cmdStatement.Connection = con
            cmdStatement.CommandType = CommandType.StoredProcedure
            cmdStatement.CommandText = "usp_IdentityNewAlternativAdressen"

            With cmdStatement.Parameters
                ' Both owner keys come from the bound current row, not from intAdressenIdent.
                .Add("@AdressenIdent", SqlDbType.Int).Value = bsAlternativAdressenSng.Current("AdressenIdent")
                .Add("@LieferantenIdent", SqlDbType.Int).Value = bsAlternativAdressenSng.Current("LieferantenIdent")

                If AAGruppe = "Adressen" Then
                    ' The running number is the owner's last one plus one. For example, if the
                    ' last number is 3 the new record gets 4. "A" selects customer addresses and
                    ' "L" selects suppliers, and intAdressenIdent supplies the owner key in both
                    ' cases.
                    .Add("@LfdNummer", SqlDbType.SmallInt).Value = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "A") + 1
                Else
                    .Add("@LfdNummer", SqlDbType.SmallInt).Value = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "L") + 1
                End If

                ' Nullable lookup keys are sent as 0 when DBNull. AdressTyp is the exception and
                ' defaults to 1.
                .Add("@AdressartIdent", SqlDbType.TinyInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("AdressartIdent")), 0, bsAlternativAdressenSng.Current("AdressartIdent"))
                .Add("@AdressTyp", SqlDbType.Bit).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("AdressTyp")), 1, bsAlternativAdressenSng.Current("AdressTyp"))
                .Add("@AnredeIdent", SqlDbType.TinyInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("AnredeIdent")), 0, bsAlternativAdressenSng.Current("AnredeIdent"))
                .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("BerufsbezeichnungsIdent")), 0, bsAlternativAdressenSng.Current("BerufsbezeichnungsIdent"))
                .Add("@TitelIdent", SqlDbType.TinyInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("TitelIdent")), 0, bsAlternativAdressenSng.Current("TitelIdent"))

                ' Text fields are passed as stored, so a DBNull in the row reaches the procedure
                ' as SQL NULL.
                .Add("@Adresse", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adresse")
                .Add("@Adresse2", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adresse2")
                .Add("@Adressenzusatz", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Adressenzusatz")
                .Add("@Strasse", SqlDbType.VarChar, 50).Value = bsAlternativAdressenSng.Current("Strasse")

                .Add("@OrtIdent", SqlDbType.Int).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("OrtIdent")), 0, bsAlternativAdressenSng.Current("OrtIdent"))
                .Add("@PFOrtIdent", SqlDbType.Int).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("PFOrtIdent")), 0, bsAlternativAdressenSng.Current("PFOrtIdent"))

                .Add("@Postfach", SqlDbType.VarChar, 10).Value = bsAlternativAdressenSng.Current("Postfach")
                ' PFPrivileg is passed without a DBNull fallback, unlike the key columns above.
                .Add("@PFPrivileg", SqlDbType.Bit).Value = bsAlternativAdressenSng.Current("PFPrivileg")

                .Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("BriefanredeIdent")), 0, bsAlternativAdressenSng.Current("BriefanredeIdent"))
                .Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("BriefgrussIdent")), 0, bsAlternativAdressenSng.Current("BriefgrussIdent"))

                .Add("@ProjektleiterIdent", SqlDbType.Int).Value = _
                    IIf(IsDBNull(bsAlternativAdressenSng.Current("ProjektleiterIdent")), 0, bsAlternativAdressenSng.Current("ProjektleiterIdent"))

                .Add("@ProjektNr", SqlDbType.VarChar, 20).Value = bsAlternativAdressenSng.Current("ProjektNr")
                .Add("@ProjektBeschreibung", SqlDbType.Text).Value = bsAlternativAdressenSng.Current("ProjektBeschreibung")
                .Add("@Bemerkung", SqlDbType.Text).Value = bsAlternativAdressenSng.Current("Bemerkung")

                ' The procedure returns the new record's key through this output parameter.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            ' The connection is opened only when it is closed, so an already open connection is
            ' reused.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmdStatement.ExecuteNonQuery()

            dtAlternativAdressenSng = dsAlternativAdressenSng.Tables("AlternativAdressen")
            ' The key column is read-only in this table. It is unlocked only long enough to write
            ' the server key into the bound row, because writing while read-only throws, and then
            ' it is locked again.
            dtAlternativAdressenSng.Columns("AlternativAdressenIdent").ReadOnly = False
            bsAlternativAdressenSng.Current("AlternativAdressenIdent") = cmdStatement.Parameters("@identity").Value
            ' subUpdateMulti reads intAlternativAdressenIdent, so it must be set before the call
            ' below.
            intAlternativAdressenIdent = cmdStatement.Parameters("@identity").Value
            dtAlternativAdressenSng.Columns("AlternativAdressenIdent").ReadOnly = True

            ' With no argument, the action comes from strAktion. Errors inside it are handled
            ' there and do not change the True returned here.
            subUpdateMulti()

            Return True
        Catch ex As Exception
            Dim strCaption As String = "Neue Notiz"
            Dim strMessage(4) As String
            strMessage(0) = Me.Name
            strMessage(1) = "fctIncludeRecord"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Anlegen eines Datensatzes nicht möglich"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                                                        MessageBoxDefaultButton.Button1)
        Finally
            ' Runs after both success and failure, so con never stays open after this function.
            con.Close()
        End Try
    End Function
End Class
