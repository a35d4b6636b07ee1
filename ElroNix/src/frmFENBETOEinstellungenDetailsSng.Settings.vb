' Stores one metadata record for this form and saves and restores the form's window layout.
' fctIncludeRecord reads the binding source's current row and passes it to a stored procedure. It
' then writes the returned identity back into the row and into intFENBETOMerkmalIdent before
' calling subUpdateMulti. subLesenSettings restores size, location and seven splitter distances
' from keyed settings, and subSchreibenSettings writes the same keys back. The two settings
' routines share bolSizeReset: a failed read sets it, and that stops the next write so the zeroed
' size stays stored.
Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts the current binding-source row as a new record through usp_IdentityNewFENBETOMeta and
    ''' stores the returned id. Returns True only if every step succeeds; any exception shows a
    ''' message and leaves the function result at its default of False.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean
        Try
            ' con is a shared connection. The Finally block closes it after every call, so it is
            ' normally closed here, and its connection string is set again before each use.
            con.ConnectionString = strConnectionString
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewFENBETOMeta"

            With cmd.Parameters
                ' Each value is read by column name from the current row of the binding source. A
                ' column that is not in the row raises an error, which goes to the Catch block and
                ' leaves the result False.
                .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = bsFENBETOEinstellungenDetailsSng.Current("FENBETOIdent")
                .Add("@FENBETOMerkmalNummer", SqlDbType.Char, 3).Value = bsFENBETOEinstellungenDetailsSng.Current("FENBETOMerkmalNummer")
                .Add("@LabelText", SqlDbType.VarChar, 40).Value = bsFENBETOEinstellungenDetailsSng.Current("LabelText")
                .Add("@LabelAusrichtung", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenDetailsSng.Current("LabelAusrichtung")
                .Add("@RepLabelText", SqlDbType.VarChar, 40).Value = bsFENBETOEinstellungenDetailsSng.Current("RepLabelText")
                ' For the columns wrapped in IIf, DBNull becomes 0 before sending. Columns passed
                ' without IIf send DBNull as SQL NULL. IIf evaluates both branches, which only
                ' costs a second read of the same cell here.
                .Add("@RepLabelAusrichtung", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("RepLabelAusrichtung")), 0, bsFENBETOEinstellungenDetailsSng.Current("RepLabelAusrichtung"))
                .Add("@GridLabelText", SqlDbType.VarChar, 40).Value = bsFENBETOEinstellungenDetailsSng.Current("GridLabelText")
                .Add("@GridLabelAusrichtung", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("GridLabelAusrichtung")), 0, bsFENBETOEinstellungenDetailsSng.Current("GridLabelAusrichtung"))
                .Add("@BoxTyp", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTyp")
                .Add("@BoxTypHeight", SqlDbType.SmallInt).Value = 0
                .Add("@BoxTypDefaultWert", SqlDbType.VarChar, 50).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTypDefaultWert")
                ' Text takes no length, so the item-value lists are not cut to a fixed size the
                ' way the VarChar parameters are.
                .Add("@BoxTypItemWerte", SqlDbType.Text).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTypItemWerte")
                .Add("@BoxTypNurItemWerte", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("BoxTypNurItemWerte")), 0, bsFENBETOEinstellungenDetailsSng.Current("BoxTypNurItemWerte"))
                .Add("@AnzahlStellen", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("AnzahlStellen")), 0, bsFENBETOEinstellungenDetailsSng.Current("AnzahlStellen"))
                .Add("@AnzahlDezimalstellen", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("AnzahlDezimalstellen")), 0, bsFENBETOEinstellungenDetailsSng.Current("AnzahlDezimalstellen"))
                .Add("@NegativWert", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("NegativWert")), 0, bsFENBETOEinstellungenDetailsSng.Current("NegativWert"))
                ' Variant lets the minimum and maximum pass in whatever type the row cell holds,
                ' without converting them first.
                .Add("@MinWert", SqlDbType.Variant).Value = bsFENBETOEinstellungenDetailsSng.Current("MinWert")
                .Add("@MaxWert", SqlDbType.Variant).Value = bsFENBETOEinstellungenDetailsSng.Current("MaxWert")
                .Add("@Lesend", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("Lesend")), 0, bsFENBETOEinstellungenDetailsSng.Current("Lesend"))
                .Add("@WertAusrichtung", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenDetailsSng.Current("WertAusrichtung")
                .Add("@Hilfe", SqlDbType.VarChar, 2000).Value = bsFENBETOEinstellungenDetailsSng.Current("Hilfe")
                .Add("@BoxTypMe", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTypMe")
                .Add("@BoxTypMeHeight", SqlDbType.SmallInt).Value = 0
                .Add("@BoxTypMeDefaultWert", SqlDbType.VarChar, 50).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTypMeDefaultWert")
                .Add("@BoxTypMeItemWerte", SqlDbType.Text).Value = bsFENBETOEinstellungenDetailsSng.Current("BoxTypMeItemWerte")
                .Add("@BoxTypMeNurItemWerte", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("BoxTypMeNurItemWerte")), 0, bsFENBETOEinstellungenDetailsSng.Current("BoxTypMeNurItemWerte"))
                .Add("@LesendMe", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("LesendMe")), 0, bsFENBETOEinstellungenDetailsSng.Current("LesendMe"))
                .Add("@WertAusrichtungMe", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenDetailsSng.Current("WertAusrichtungMe")
                .Add("@HilfeMe", SqlDbType.VarChar, 2000).Value = bsFENBETOEinstellungenDetailsSng.Current("HilfeMe")
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("SRF")), 0, bsFENBETOEinstellungenDetailsSng.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("Sperre")), 0, bsFENBETOEinstellungenDetailsSng.Current("Sperre"))
                .Add("@AnzeigeDC", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("AnzeigeDC")), 0, bsFENBETOEinstellungenDetailsSng.Current("AnzeigeDC"))
                .Add("@AnzeigeDCSML", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("AnzeigeDCSML")), 0, bsFENBETOEinstellungenDetailsSng.Current("AnzeigeDCSML"))
                .Add("@Bemerkung", SqlDbType.Text).Value = bsFENBETOEinstellungenDetailsSng.Current("Bemerkung")
                ' This parameter gets no input value; the stored procedure fills it with the new
                ' record's key.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            ' The connection is opened only when it is closed, so a connection that is already
            ' open is reused rather than opened twice.
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()
            ' Writing the key into the current row lets the bound controls show the new record's
            ' id straight away.
            bsFENBETOEinstellungenDetailsSng.Current("FENBETOMerkmalIdent") = cmd.Parameters("@identity").Value
            ' If the procedure returns NULL, CInt throws and the Catch block runs, although the
            ' row cell on the line above has already been set.
            intFENBETOMerkmalIdent = CInt(cmd.Parameters("@identity").Value)

            ' This runs only after the new key is known. An exception here also makes the function
            ' return False, even though the insert has already been committed.
            Call subUpdateMulti("")

            fctIncludeRecord = True

        Catch ex As Exception
            ' The array is passed in this order: form name, method name, error number, error
            ' description, then the user-facing text.
            Call fctShowMessageError({Me.Name, "fctIncludeRecord", CStr(Err.Number), Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            ' The connection closes on both the success path and the error path, which keeps it
            ' closed for the next call.
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Restores the form layout saved by subSchreibenSettings, using the same keys and the same
    ''' "A"c argument.
    ''' </summary>
    Sub subLesenSettings()

        Try
            ' An empty size means either nothing was ever stored or a failed read earlier wrote
            ' 0,0. In both cases the designer layout is kept untouched.
            Dim sizeForm As Drawing.Size = fctReadSize("frmFENBETOEinstellungenDetailsSng_Size", "A"c, Nothing)

            If sizeForm.IsEmpty = False Then

                ' The size is read a second time instead of reusing sizeForm; both reads use the
                ' same key.
                Me.Size = fctReadSize("frmFENBETOEinstellungenDetailsSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmFENBETOEinstellungenDetailsSng_Location", "A"c, Nothing)

                With Me
                    ' A stored 0 keeps the current designer distance. For example, a stored 0 with
                    ' a current distance of 150 stays 150, while a stored 220 sets 220. The
                    ' setting is read twice per splitter.
                    .scTyp__Anzahl.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scTyp__Anzahl_SD", "A"c, Nothing) = 0, .scTyp__Anzahl.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scTyp__Anzahl_SD", "A"c, Nothing))
                    .scAnzahl__Werte.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scAnzahl__Werte_SD", "A"c, Nothing) = 0, .scAnzahl__Werte.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scAnzahl__Werte_SD", "A"c, Nothing))
                    .scWerte__Kenner.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scWerte__Kenner_SD", "A"c, Nothing) = 0, .scWerte__Kenner.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scWerte__Kenner_SD", "A"c, Nothing))
                    .scDefault__Vorgabe.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scDefault__Vorgabe_SD", "A"c, Nothing) = 0, .scDefault__Vorgabe.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scDefault__Vorgabe_SD", "A"c, Nothing))
                    .scVorgabe__Hilfe.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scVorgabe__Hilfe_SD", "A"c, Nothing) = 0, .scVorgabe__Hilfe.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scVorgabe__Hilfe_SD", "A"c, Nothing))
                    ' The key is spelled "BoxTypMe" while the control is scBoxtypMe. The key must
                    ' match the one written in subSchreibenSettings, and it does.
                    .scBoxtypMe__Kenner.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scBoxTypMe__Kenner_SD", "A"c, Nothing) = 0, .scBoxtypMe__Kenner.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scBoxTypMe__Kenner_SD", "A"c, Nothing))
                    .scKenner__Vorgabe.SplitterDistance = If(fctReadInt32("frmFENBETOEinstellungenDetailsSng_scKenner__Vorgabe_SD", "A"c, Nothing) = 0, .scKenner__Vorgabe.SplitterDistance, fctReadInt32("frmFENBETOEinstellungenDetailsSng_scKenner__Vorgabe_SD", "A"c, Nothing))
                End With
            End If

        Catch ex As Exception
            Call fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' After a failed read, a 0,0 size is written, so the next subLesenSettings skips
            ' restoring and keeps the designer layout.
            Call subWriteSize("frmFENBETOEinstellungenDetailsSng_Size", New Drawing.Size(0, 0), "A"c, Nothing)
            ' This flag makes subSchreibenSettings exit early, so the current size does not
            ' overwrite the 0,0 reset.
            bolSizeReset = True
        End Try


    End Sub

    ''' <summary>
    ''' Saves size, location and splitter distances under the keys that subLesenSettings reads.
    ''' Renaming a key means changing it in both routines.
    ''' </summary>
    Sub subSchreibenSettings()

        Try

            ' Once a read has failed in this form instance, nothing is saved, so the reset stays
            ' in effect until the next time the form opens.
            If bolSizeReset Then Exit Sub

            Call subWriteSize("frmFENBETOEinstellungenDetailsSng_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmFENBETOEinstellungenDetailsSng_Location", Me.Location, "A"c, Nothing)

            ' The splitters are written in the reverse order of reading. The order does not matter
            ' because each key is independent.
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scKenner__Vorgabe_SD", Me.scKenner__Vorgabe.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scBoxTypMe__Kenner_SD", Me.scBoxtypMe__Kenner.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scVorgabe__Hilfe_SD", Me.scVorgabe__Hilfe.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scDefault__Vorgabe_SD", Me.scDefault__Vorgabe.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scWerte__Kenner_SD", Me.scWerte__Kenner.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scAnzahl__Werte_SD", Me.scAnzahl__Werte.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmFENBETOEinstellungenDetailsSng_scTyp__Anzahl_SD", Me.scTyp__Anzahl.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            ' A write failure only shows a message. Settings already written before the failure
            ' stay stored, so the saved layout can be partly updated.
            Call fctShowMessageError({Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
