' The form loads a single article variant row through a stored procedure and binds it to its
' controls. It then prepares the row for the action code in strAktion (NEW, EDIT, DEL, COPY) and
' checks it before the caller saves or deletes. subDBZugriff fills dsArtikelVariantenSng and
' intAnzahlArtikelVarianten, subDatenBindung builds bsArtikelVariantenSng on that dataset, and
' subLesenStartwerte sets strGruppe and strAktion, which subDoAction, fctValidierung and the Shown
' handler all read. strClose records which button closed the form. Option Compare Text makes every
' string comparison here case-insensitive, so "new" also matches "NEW".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

    Private Sub frmArtikelVariantenSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A count of zero means no row was found, and subDBZugriff sets -1 after a failed load;
        ' only NEW may go on without an existing row.
        If intAnzahlArtikelVarianten <= 0 And Not (strAktion = "NEW") Then
            'Fenster wieder schliessen wenn keine Artikel-Variante vorhanden ist!
            '---------------------------------------------------------------------
            Me.Close()
        End If

        ' Form-Start zum richtigen Control setzen
        '-----------------------------------------
        Me.nbEKPreisBrutto.Focus()              ' Focus auf den einen Wert setzen
        ' The controls receive the focus one after another, so only the last call in this chain
        ' decides where the cursor starts.
        Me.nbEKMwst.Focus()
        ' Both VAT fields only show the rate set in subLesenStartwerte and are locked after taking
        ' the focus once.
        Me.nbEKMwst.Enabled = False
        Me.nbEKPreisNetto.Focus()
        Me.nbVKPreisNetto.Focus()
        Me.nbVKMwst.Focus()
        Me.nbVKMwst.Enabled = False
        Me.nbVKPreisBrutto.Focus()

        Me.nbLieferzeit.Focus()
        Me.nbMinBestMenge.Focus()
        Me.nbMaxBestMenge.Focus()
        Me.nbMinBestand.Focus()
        Me.txbQualID1.Focus()
        ' Final focus target: the supplier combo when the variant is opened from an article,
        ' otherwise the article combo.
        If Me.strGruppe = "Artikel" Then
            Me.cbLieferantennummer.Focus()
        Else
            Me.cbArtikelnummer.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Copies the caller's start values into the form's state and sets the caption; strGruppe and
    ''' strAktion must be set here before subDoAction or fctValidierung read them.
    ''' </summary>
    Public Sub subLesenStartwerte()
        '-----------------------------------------------------------------------------------
        If Not modSettings.subReadBoolean("StrgMeVariabel", "A"c, Nothing) Then
            Me.ArtikelVariantenSng_EKMe = Me.ArtikelVariantenSng_VKMe
            Me.ArtikelVariantenSng_LagerMe = Me.ArtikelVariantenSng_VKMe
        End If

        ' Purchase and sales VAT fields both show the same rate.
        Me.nbEKMwst.Text = Me.ArtikelVariantenSng_MwstSatz : Me.nbVKMwst.Text = Me.ArtikelVariantenSng_MwstSatz

        Me.strGruppe = Me.ArtikelVariantenSng_Gruppe
        Me.strAktion = Me.ArtikelVariantenSng_Aktion
        Dim strObjekt As String = Nothing

        ' Both branches give the same object name, so the caption does not depend on the group.
        If strGruppe = "Adresse" Then
            strObjekt = "Produkt-Variante"
        Else
            strObjekt = "Produkt-Variante"
        End If

        ' Any unknown action code falls to Case Else and gets the same caption as EDIT.
        Select Case strAktion
            Case Is = "NEW"
                Me.Text = strObjekt & " neu anlegen"
            Case Is = "DEL"
                Me.Text = strObjekt & " - löschen"
            Case Is = "COPY"
                Me.Text = strObjekt & " - kopieren"
            Case Is = "EDIT"
                Me.Text = strObjekt & " - anzeigen / bearbeiten"
            Case Else
                Me.Text = strObjekt & " - anzeigen / bearbeiten"
        End Select

    End Sub

    ''' <summary>
    ''' Fills the unit labels, then changes the bound row according to strAktion; it needs
    ''' bsArtikelVariantenSng from subDatenBindung.
    ''' </summary>
    Public Sub subDoAction()

        Dim strMeldungen(4) As String
        Try
            '--------------------------------------------------------
            Me.txbEKMe.Text = (fctMengeneinheitText(ArtikelVariantenSng_EKMe, True))
            ' Minimum and maximum order quantities are shown in the purchase unit, while minimum
            ' stock uses the stock unit.
            Me.txbMEMinBestMenge.Text = (fctMengeneinheitText(ArtikelVariantenSng_EKMe, True))
            Me.txbMEMaxBestMenge.Text = Me.txbMEMinBestMenge.Text
            Me.txbMEMinBestand.Text = (fctMengeneinheitText(ArtikelVariantenSng_LagerMe, True))
            ' The article combo is locked before the Select, so it stays read-only for every
            ' action, EDIT included.
            Me.cbArtikelnummer.Enabled = False
            Me.cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple

            ' EDIT leaves right after the unit labels. COPY has an empty Case, so it also leaves
            ' the bound row as loaded.
            Select Case strAktion
                Case Is = "EDIT"
                    ' Änderungen erfolgen bereits durch Datenbindung
                    Exit Sub

                ' AddNew appends a row and makes it Current, so every Current(...) write below
                ' goes to the new row.
                Case Is = "NEW"
                    '--------------
                    bsArtikelVariantenSng.AddNew()

                    ' Each field is written both to the row and to its control, so the display
                    ' matches the row before the bindings refresh.
                    bsArtikelVariantenSng.Current("QualID1") = ""
                    Me.txbQualID1.Text = ""

                    bsArtikelVariantenSng.Current("ArtikelIdent") = Me.ArtikelVariantenSng_ArtikelIdent
                    ' Setting SelectedValue here shows the article before the binding is cleared
                    ' below.
                    Me.cbArtikelnummer.SelectedValue = Me.ArtikelVariantenSng_ArtikelIdent

                    ' wird im Designer vorgegeben !!!!! siehe Designer ( in blau heißt=> nur anzeigen )
                    Me.cbArtikelnummer.DataBindings.Clear()
                    Me.cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
                    ' Example: Bez1 "Schraube", Bez2 "M6", number "4711" give "Schraube M6 /4711";
                    ' with both names empty, "  /4711" trims to "/4711".
                    Me.cbArtikelnummer.Text = (Me.ArtikelVariantenSng_ArtikelBez1 & " " &
                            Me.ArtikelVariantenSng_ArtikelBez2 & " /" &
                            Me.ArtikelVariantenSng_Artikelnummer).Trim
                    ' wird im Designer vorgegeben !!!!! siehe Designer ( in blau heißt=> nur anzeigen )
                    Me.cbArtikelnummer.Enabled = False

                    ' The combo shows its first supplier while the row's supplier field is set to
                    ' 0.
                    Me.cbLieferantennummer.SelectedIndex = 0
                    bsArtikelVariantenSng.Current("LieferantenIdent") = 0

                    bsArtikelVariantenSng.Current("PreisEKNetto") = 0
                    Me.nbEKPreisNetto.Text = "0"

                    bsArtikelVariantenSng.Current("PreisVKNetto") = 0
                    ' The texts differ in decimal places but all mean zero, written with a comma
                    ' as the decimal separator.
                    Me.nbVKPreisNetto.Text = "0,000"

                    bsArtikelVariantenSng.Current("MindestBestellMenge") = 0
                    Me.nbMinBestMenge.Text = "0,000"

                    bsArtikelVariantenSng.Current("MaximalBestellMenge") = 0
                    Me.nbMaxBestMenge.Text = "0,0000"

                    bsArtikelVariantenSng.Current("MindestBestand") = 0
                    Me.nbMinBestand.Text = "0,0000"

                    bsArtikelVariantenSng.Current("Lieferzeit") = 0
                    Me.nbLieferzeit.Text = "0"

                    bsArtikelVariantenSng.Current("Sperre") = False
                    Me.chbSperre.Checked = False

                    bsArtikelVariantenSng.Current("Favorit") = False
                    Me.chbFavorit.Checked = False

                    ' Both delete flags start False, so the new row counts as not deleted from
                    ' either side.
                    bsArtikelVariantenSng.Current("DelFlagArtikelIdent") = False
                    bsArtikelVariantenSng.Current("DelFlagLieferantenIdent") = False

                    ' default-Vorgabe => wird im Designer vorgegeben !!!!! siehe Designer
                    Me.txbQualID1.Text = modSettings.fctReadString("DefLagerQualID1", "S"c, Nothing)
                    ' The default quality ID from the setting "DefLagerQualID1" replaces the empty
                    ' value set at the start of the NEW branch.
                    bsArtikelVariantenSng.Current("QualID1") = modSettings.fctReadString("DefLagerQualID1", "S"c, Nothing)

                    Exit Sub

                ' DEL does not remove the row; it sets the delete flag for the side the form was
                ' opened from. A group other than "Adresse" or "Artikel" sets neither flag.
                Case Is = "DEL"
                    '-------------
                    Select Case strGruppe
                        Case Is = "Adresse"
                            bsArtikelVariantenSng.Current("DelFlagLieferantenIdent") = True
                        Case Is = "Artikel"
                            bsArtikelVariantenSng.Current("DelFlagArtikelIdent") = True
                    End Select

                    Me.cbLieferantennummer.DropDownStyle = ComboBoxStyle.Simple
                    ' EndEdit commits the flag into the DataRow so the caller finds it in the
                    ' dataset.
                    bsArtikelVariantenSng.EndEdit()

                    Exit Sub

                Case Is = "COPY"
                    '--------------
            End Select

        Catch exp As Exception
            ' Message array layout passed to fctShowMessageError: form name, method, error number,
            ' error text and a fixed message.
            strMeldungen(0) = Me.Name
            strMeldungen(1) = "subDoAction"
            strMeldungen(2) = Err.Number
            strMeldungen(3) = Err.Description
            strMeldungen(4) = "Fehler bei der Startwert-Übergabe"

            Call modDialoge.fctShowMessageError(strMeldungen, "Aktionen ausführen",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Runs usp_SelectArtikelVariantenSng for one variant ident and fills the table
    ''' "ArtikelVarianten"; the result count decides in the Shown handler whether the form stays
    ''' open.
    ''' </summary>
    Public Sub subDBZugriff()
        Dim strConn As String
        Dim strMeldungen(4) As String
        Try
            ' Erzeugen der Connection
            '-------------------------
            strConn = strConnectionString
            ' A new connection, dataset and command are created on each call, so a second call
            ' replaces the earlier objects.
            con = New SqlConnection
            con.ConnectionString = strConn

            dsArtikelVariantenSng = New DataSet
            cmd = New SqlCommand

            ' Festlegen des Connectiontypes und des auszuführenden Kommandos
            ' (diesmal ein Stored-Procedure)
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikelVariantenSng"

            ' Parameter anlegen und mit Werten füllen
            '-----------------------------------------
            With cmd.Parameters
                ' The stored procedure gets the variant ident as its single parameter.
                .Add("@ArtikelVariantenIdent", SqlDbType.Int).Value = Me.ArtikelVariantenSng_ArtikelVariantenIdent
            End With

            ' DatenAdapter erzeugen und CommandBuilder erzeugen
            '---------------------------------------------------
            daArtikelVariantenSng = New SqlDataAdapter(cmd)
            ' AddWithKey also loads the primary key, which the command builder needs to form
            ' update and delete commands.
            daArtikelVariantenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' The command builder attaches to the adapter and produces its insert, update and
            ' delete commands when they are requested.
            cmb = New SqlCommandBuilder(daArtikelVariantenSng)

            ' Den DataAdapter mit der Connection und dem Kommando verknüpfen
            '------------------------------------------------------------------------------
            dsArtikelVariantenSng.EnforceConstraints = False
            ' Fill opens and closes the connection itself and returns the number of rows added.
            intAnzahlArtikelVarianten = daArtikelVariantenSng.Fill(dsArtikelVariantenSng, "ArtikelVarianten")
            dsArtikelVariantenSng.EnforceConstraints = True

            'Durchlauf
            '---------
            For Each dc As System.Data.DataColumn In dsArtikelVariantenSng.Tables("Artikelvarianten").Columns
                ' All columns become writable, so the bindings and the Current(...) writes in
                ' subDoAction don't fail on columns the key schema marked read-only.
                dc.ReadOnly = False
            Next

        Catch exp As Exception
            ' A failed load with no rows turns the count into -1; a positive count from a
            ' successful fill stays as it is.
            If intAnzahlArtikelVarianten = 0 Then intAnzahlArtikelVarianten = -1
            strMeldungen(0) = Me.Name
            strMeldungen(1) = "subDBZugriff"
            strMeldungen(2) = Err.Number
            strMeldungen(3) = Err.Description
            strMeldungen(4) = "Fehler beim Datenbankzugriff"

            Call modDialoge.fctShowMessageError(strMeldungen, "Datenbankzugriff",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Needs the dataset from subDBZugriff; it creates a fresh BindingSource and binds the combos
    ''' and fields to the row.
    ''' </summary>
    Public Sub subDatenBindung()
        Dim dvSort As DataView

        Dim strMeldungen(4) As String

        Try
            ' Erzeugen des Bindingsources
            '----------------------------
            Me.bsArtikelVariantenSng = New BindingSource

            ' DataSource dem BindingSource übergeben
            '----------------------------------------
            Me.bsArtikelVariantenSng.DataSource = dsArtikelVariantenSng

            Me.bsArtikelVariantenSng.DataMember = "ArtikelVarianten"

            ' Objekte mit Datenbindung füllen
            ' Combobox: Lieferantennummer
            '-----------------------------
            dvSort = New DataView(dsDatenPool.Tables("Lieferanten"))
            dvSort.RowFilter = "LieferantenIdent > 0"

            With cbLieferantennummer
                ' BeginUpdate/EndUpdate hold back redrawing while the data source and members are
                ' set.
                .BeginUpdate()
                .DataSource = dvSort
                .DisplayMember = "KurzName" ' Das, was im Feld angezeigt werden soll
                .ValueMember = "LieferantenIdent" ' Der eindeutige Wert für das Feld
                .EndUpdate()
                ' The binding is added after ValueMember is set, so SelectedValue maps to
                ' LieferantenIdent and writes that ident into the row.
                .DataBindings.Add("SelectedValue", bsArtikelVariantenSng, "LieferantenIdent") ' Sagt aus, welches Feld gespeichert werden soll
            End With

            ' If the row's supplier is not in the list, for example 0, no entry is selected; the
            ' first entry is then chosen.
            If cbLieferantennummer.SelectedIndex = -1 Then cbLieferantennummer.SelectedIndex = 0

            ' Objekte mit Datenbindung füllen
            ' Combobox: Artikelnummer
            '-----------------------------
            With cbArtikelnummer
                .BeginUpdate()
                ' The article list uses the whole "Artikel" table without a filter.
                .DataSource = dsDatenPool.Tables("Artikel")
                .DisplayMember = "KurzBezeichnung" ' Das, was im Feld angezeigt werden soll
                .ValueMember = "ArtikelIdent" ' Der eindeutige Wert für das Feld
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikelVariantenSng, "ArtikelIdent") ' Sagt aus, welches Feld gespeichert werden soll
            End With

            ' Same fallback to the first entry as for the supplier combo.
            If cbArtikelnummer.SelectedIndex = -1 Then cbArtikelnummer.SelectedIndex = 0

            ' weitere Bindings
            '-----------------
            Me.txbQualID1.DataBindings.Add("Text", bsArtikelVariantenSng, "QualID1")

            ' Numeric fields bind with formatting enabled, so values are converted with the
            ' current culture; plain text fields bind without it.
            Me.nbEKPreisNetto.DataBindings.Add("Text", bsArtikelVariantenSng, "PreisEKNetto", True)
            Me.nbVKPreisNetto.DataBindings.Add("Text", bsArtikelVariantenSng, "PreisVKNetto", True)
            Me.txbArtNrLieferer.DataBindings.Add("Text", bsArtikelVariantenSng, "ArtNrLieferant")
            Me.txbEANLieferer.DataBindings.Add("Text", bsArtikelVariantenSng, "EAN")

            Me.nbLieferzeit.DataBindings.Add("Text", bsArtikelVariantenSng, "Lieferzeit", True)
            Me.nbMinBestMenge.DataBindings.Add("Text", bsArtikelVariantenSng, "MindestBestellMenge", True)
            Me.nbMaxBestMenge.DataBindings.Add("Text", bsArtikelVariantenSng, "MaximalBestellMenge", True)
            Me.nbMinBestand.DataBindings.Add("Text", bsArtikelVariantenSng, "MindestBestand", True)
            Me.chbFavorit.DataBindings.Add("Checked", bsArtikelVariantenSng, "Favorit")
            ' Sperre binds with formatting enabled and Favorit without.
            Me.chbSperre.DataBindings.Add("Checked", bsArtikelVariantenSng, "Sperre", True)

            Me._10txbBemerkung.DataBindings.Add("Text", Me.bsArtikelVariantenSng, "Bemerkung")

        Catch exp As Exception
            strMeldungen(0) = Me.Name
            strMeldungen(1) = "subDatenbindung"
            strMeldungen(2) = Err.Number
            strMeldungen(3) = Err.Description
            strMeldungen(4) = "Datenbindung nicht möglich"

            Call modDialoge.fctShowMessageError(strMeldungen, "Datenbindung",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' strClose tells the caller which button closed the form; Close itself writes nothing to
        ' the database.
        Me.strClose = "OK"
        Me.Close()
    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when saving or deleting must be blocked, after showing a message (a failed check also moves the
    ''' focus). Returns False when the action may go ahead. For EDIT, NEW and COPY without a
    ''' duplicate, the Select ends without a Return, so the result is False.
    ''' </summary>
    Public Function fctValidierung(VonWem As Object) As Boolean
        Dim strMeldungen(4) As String
        Dim intVariantenIdent As Integer
        Dim boIdentVoranden As Boolean
        Dim dv As DataView
        Dim drwv As System.Data.DataRowView
        Dim objPruefung As Object

        Dim dvArtikelnummer As DataView
        Dim dvArtikelPreiseStdMulti As DataView
        Dim dvSonderPreise As DataView
        Dim dvArtikelRabatte As DataView
        Dim dvZusatzLager As DataView

        Try

            Select Case strAktion
                Case Is = "EDIT", "NEW", "COPY"

                    If Me.strGruppe = "Adresse" Then
                        ' From an address the article must be chosen; from an article the supplier
                        ' must be chosen.
                        If Me.cbArtikelnummer.SelectedValue = 0 Then
                            MessageBox.Show("Die Artikelbez. bzw. -Nummer darf nicht leer sein!" & vbNewLine & vbNewLine &
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Cursor auf das Feld stellen
                            Me.cbArtikelnummer.Focus()
                            Return (True)
                        End If

                    Else

                        If Me.cbLieferantennummer.SelectedValue = 0 Then
                            MessageBox.Show("Die Adressenbez. bzw. -Nummer darf nicht leer sein!" & vbNewLine & vbNewLine &
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Cursor auf das Feld stellen
                            Me.cbLieferantennummer.Focus()
                            Return (True)
                        End If
                    End If


                    ' The flag is only ever set to True inside the loop, which checks every row
                    ' without stopping early.
                    boIdentVoranden = False

                    ' aktuelle Textbox, dest DatsenSatzes ermitteln
                    '---------------------------------------------
                    intVariantenIdent = Me.bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    ' Duplicates are checked against the variant table held by frmArtikelSng, not
                    ' against this form's dataset.
                    dv = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                    For Each drwv In dv

                        If strAktion = "EDIT" Then
                            ' In EDIT the row would match itself, so it is skipped; NEW and COPY
                            ' compare against all rows.
                            If intVariantenIdent = drwv("ArtikelvariantenIdent") Then Continue For
                        End If

                        ' DBNull counts as "" for the quality ID and as 0 for the article.
                        objPruefung = IIf(IsDBNull(drwv("QualID1")), "", drwv("QualID1"))
                        ' A duplicate has the same quality ID and article. Example: a stored row
                        ' "a1" with article 17 matches an entry "A1" with article 17, because of
                        ' Option Compare Text.
                        If (objPruefung = Me.txbQualID1.Text And (If(IsDBNull(drwv("ArtikelIdent")), 0, drwv("ArtikelIdent")) = Me.cbArtikelnummer.SelectedValue)) Then
                            boIdentVoranden = True
                        End If
                    Next

                    If boIdentVoranden Then
                        MessageBox.Show("Eine identische Artikel-Variante existiert bereits!" & vbNewLine & vbNewLine &
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Artikel-Variante",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Cursor auf das Feld stellen
                        Me.txbQualID1.Focus()
                        Return (True)
                    End If

                ' Deleting is blocked while any of five related tables still holds rows for this
                ' variant.
                Case Is = "DEL"
                    ' Pruefung, ob Artikelnummer in anderen Tabellen verwendet wird um Abruch zu vermeiden
                    ' Lager
                    ' AnkArtikel
                    '------------------------------------------------------------------------------------------
                    dvArtikelnummer = New DataView(frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("KundenPreise"))
                    ' The filter is built from the ident, e.g. 42 gives "ArtikelvariantenIdent =
                    ' 42".
                    dvArtikelnummer.RowFilter = "ArtikelvariantenIdent = " & bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    dvArtikelPreiseStdMulti = New DataView(frmArtikelSng.dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
                    dvArtikelPreiseStdMulti.RowFilter = "ArtikelvariantenIdent = " & bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    dvSonderPreise = New DataView(frmArtikelSng.dsSonderPreiseMulti.Tables("SonderPreise"))
                    dvSonderPreise.RowFilter = "ArtikelvariantenIdent = " & bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    dvArtikelRabatte = New DataView(frmArtikelSng.dsArtikelRabatteMulti.Tables("ArtikelRabatte"))
                    dvArtikelRabatte.RowFilter = "ArtikelvariantenIdent = " & bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    dvZusatzLager = New DataView(frmArtikelSng.dsZusatzLager.Tables("Lager"))
                    dvZusatzLager.RowFilter = "ArtikelvariantenIdent = " & bsArtikelVariantenSng.Current("ArtikelvariantenIdent")

                    ' Or checks all five counts; any count above zero blocks the delete.
                    If dvArtikelnummer.Count > 0 Or
                        dvArtikelPreiseStdMulti.Count > 0 Or
                        dvSonderPreise.Count > 0 Or
                        dvArtikelRabatte.Count > 0 Or
                        dvZusatzLager.Count > 0 Then

                        MessageBox.Show("Es existieren noch Einträge" & vbNewLine &
                                        " - im Lager" & vbNewLine &
                                        " - in den Preisen oder" & vbNewLine &
                                        " - in den Rabatten" & vbNewLine & vbNewLine &
                                        "Zum Löschen bitte alle Einträge zunächst entfernen!" & vbNewLine &
                                        "Weiter mit Abbrechen!", "Kontrolle abhängige Daten",
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.txbQualID1.Focus()
                        Return (True)
                    Else
                        Return (False)
                    End If

            End Select

        Catch exp As Exception


            strMeldungen(0) = Me.Name
            strMeldungen(1) = "subValidierung"
            strMeldungen(2) = Err.Number
            strMeldungen(3) = Err.Description
            strMeldungen(4) = "Fehler bei der Validierung"

            Call modDialoge.fctShowMessageError(strMeldungen, "Validierung",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Any exception also counts as blocked, so the caller does not save or delete after a
            ' failed check.
            Return (True)


        End Try
    End Function


End Class
