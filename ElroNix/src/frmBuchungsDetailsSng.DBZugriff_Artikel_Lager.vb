Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Backing Fields fürs Forumlar"
#End Region

	Public Sub subDBZugriff_Artikel(ByVal intArtikelIdent As Integer)

		'---Connection-String ermitteln !!! Siehe Modul "modDb" (Aktuelle Datenbank ermitteln)
		subAktuelleDatenbank()

        ' subAktuelleDatenbank runs before the Try, so an error from it reaches the caller instead
        ' of fctShowMessageError.
        Try

            '---Einlesen "Var-Strings"
            Dim strConnectionString As String = modDB.strConnectionString

            '---Neue Verbindung zur Datenbank herstellen ---
            con = New SqlConnection

            '---ConnectionString zuweisen (für die Verbinung zur Datenbank) ---
            con.ConnectionString = strConnectionString

            '---Falls noch vorhanden: Löschen Dataset
            dsArtikelSng = New DataSet

            '--- Neues SQLCommand -Objekt erzeugen. Die SQL-Anweisung wird zugewiesen
            '--- und die Datenabfrage erfolgt mit Hilfe eines SQLDataAdapter.
            cmd = New SqlCommand

            '---Verbindung zur Datenbank als Eigenschaft zuweisen ---
            cmd.Connection = con

            '---SQLCommand Type zuweisen ---
            cmd.CommandType = CommandType.StoredProcedure

            '-----SQL Stored Procedure mit Parameter
            '---SQL-Statement zuweisen ---
            cmd.CommandText = "usp_SelectBuchungsDetails_ArtikelSng"

            With cmd
                .Parameters.Add("@ArtikelIdent", System.Data.SqlDbType.Int).Value = intArtikelIdent
            End With

            '--- SQLDataAdapter und Parameter für SelectCommand definieren ---
            '--- Instanz von "SQLDataAdapter" erzeugen ---
            daArtikelSng = New SqlDataAdapter(cmd)

            '--- Vorhandene Primary Keys für Update, Insert und Delete verwenden ---
            daArtikelSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            '---Neues SQLCommandBuilder -Objekt erzeugen ---
            cmb = New SqlCommandBuilder(daArtikelSng)

            '-----Daten auslesen -----
            '----------------------------
            '--- Enforce Constraints auf "False" setzen, damit auch ohne Related Tables
            '--- Datensätze gelesen werden können
            dsArtikelSng.EnforceConstraints = False
            ' Fill opens the closed connection itself and closes it again, so con needs no Open or
            ' Close here. The returned row count is kept in intAnzahlArtikelSng.
            intAnzahlArtikelSng = daArtikelSng.Fill(dsArtikelSng, "Artikel")
            '--- Enforce Constraints wieder auf "True" setzen
            dsArtikelSng.EnforceConstraints = True

            '--- Einrichten Dataview ---
            bsArtikelSng = New BindingSource
            bsArtikelSng.DataMember = "Artikel"
            bsArtikelSng.DataSource = dsArtikelSng

        Catch ex As System.Exception

            ' Inside a Catch block, Err.Number and Err.Description reflect the exception caught
            ' here. That is what the argument array passes on.
            Dim strTitel As String = "Datenbankzugriff Artikel"
            Dim strArgumenteError() As String = {Me.Name,
                                                        "subDBZugriff_Artikel",
                                                        CType(Err.Number, String),
                                                        Err.Description,
                                                        "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strArgumenteError,
                                strTitel,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        End Try

    End Sub

	Public Sub subDBZugriff_AVLager(ByVal intArtikelIdent As Integer)

		'---Connection-String ermitteln !!! Siehe Modul "modDb" (Aktuelle Datenbank ermitteln)
		subAktuelleDatenbank()

        ' subAktuelleDatenbank runs before the Try, so an error from it reaches the caller instead
        ' of this handler.
        Try

            '---Einlesen "Var-Strings"
            Dim strConnectionString As String = modDB.strConnectionString

			'---Neue Verbindung zur Datenbank herstellen ---
			con = New SqlConnection

			'---ConnectionString zuweisen (für die Verbinung zur Datenbank) ---
			con.ConnectionString = strConnectionString

			'---Falls noch vorhanden: Löschen Dataset
			dsAVLagerMulti = New DataSet

			'--- Neues SQLCommand -Objekt erzeugen. Die SQL-Anweisung wird zugewiesen
			'--- und die Datenabfrage erfolgt mit Hilfe eines SQLDataAdapter.
			cmd = New SqlCommand

			'---Verbindung zur Datenbank als Eigenschaft zuweisen ---
			cmd.Connection = con

			'---SQLCommand Type zuweisen ---
			cmd.CommandType = CommandType.StoredProcedure

			'-----SQL Stored Procedure mit Parameter
			'---SQL-Statement zuweisen ---
			cmd.CommandText = "usp_SelectBuchungsDetails_AVLagerMulti"

			With cmd
				.Parameters.Add("@ArtikelIdent", System.Data.SqlDbType.Int).Value = intArtikelIdent
				' The variant list depends on the unit chosen in cbLagerMe, so that combo must
				' hold a selection before this call. Otherwise the list belongs to no unit.
				.Parameters.Add("@MeIdent", System.Data.SqlDbType.SmallInt).Value = cbLagerMe.SelectedValue
			End With

			'--- SQLDataAdapter und Parameter für SelectCommand definieren ---
			'--- Instanz von "SQLDataAdapter" erzeugen ---
			daAVLagerMulti = New SqlDataAdapter(cmd)

			'--- Vorhandene Primary Keys für Update, Insert und Delete verwenden ---
			daAVLagerMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey

			'-----Daten auslesen -----
			'----------------------------
			'--- Enforce Constraints auf "False" setzen, damit auch ohne Related Tables
			'--- Datensätze gelesen werden können
			dsAVLagerMulti.EnforceConstraints = False
			' Turning EnforceConstraints back on afterwards checks the keys added by AddWithKey. A
			' violation there throws into the Catch below.
			intAnzahlAVLagerMulti = daAVLagerMulti.Fill(dsAVLagerMulti, "AVLager")
			'--- Enforce Constraints wieder auf "True" setzen
			dsAVLagerMulti.EnforceConstraints = True

			'--- Einrichten Dataview ---
			bsAVLagerMulti = New BindingSource
			' The new BindingSource starts at position 0. Current is therefore the first returned
			' variant, which the single-variant branch below relies on.
			bsAVLagerMulti.DataMember = "AVLager"
            bsAVLagerMulti.DataSource = dsAVLagerMulti

            '--- die UI-Controls sperren;
            '--- wenn noch keine Artikel-Variante zugewiesen und angezeigt werden kann
            If bsAVLagerMulti.Count = 0 Then
                nbBuchMenge.Enabled = False
                nbRabatt.Enabled = False
                nbVerkaufsPreis.Enabled = False
                _02nbPreisGesamt.Enabled = False

                MessageBox.Show("Dem Artikel wurden keine " & vbNewLine &
                                "Artikel-Varianten zugeordnet!" & vbNewLine & vbNewLine &
                                "Für die Buchung unerläßlich!",
                                "Artikel-Variante fehlt")

                Exit Sub
            Else
                ' Re-enabled here so that an article opened earlier without variants does not
                ' leave the fields locked.
                nbBuchMenge.Enabled = True
                nbRabatt.Enabled = True
                nbVerkaufsPreis.Enabled = True
                _02nbPreisGesamt.Enabled = True
            End If

			'---------------------------------------------------------------------------------
			' Variantendetailfelder ausfüllen, wegen "IsDBNull" Fallunterscheidung
			' und zuweisen
			'---------------------------------------------------------------------------------
            bsDetailsSng.Current("QualID1") = If(Not IsDBNull(bsAVLagerMulti.Current("QualID1")), bsAVLagerMulti.Current("QualID1"), "")
            txbQualID1.Text = If(Not IsDBNull(bsAVLagerMulti.Current("QualID1")), bsAVLagerMulti.Current("QualID1"), "")

            bsDetailsSng.Current("QualID2") = If(Not IsDBNull(bsAVLagerMulti.Current("QualID2")), bsAVLagerMulti.Current("QualID2"), "")
            txbQualID2.Text = If(Not IsDBNull(bsAVLagerMulti.Current("QualID2")), bsAVLagerMulti.Current("QualID2"), "")

            ' Several variants: the user picks one in the dialog. Exit Sub is needed because
            ' subAVLager_Multianzeige reads the stock itself, and falling through would query it a
            ' second time.
            If bsAVLagerMulti.Count > 1 Then
                subAVLager_Multianzeige()
                Exit Sub
            Else
                txbAdressenKK.Text = If(Not IsDBNull(bsAVLagerMulti.Current("AKZ")), bsAVLagerMulti.Current("AKZ"), "")

                txbArtikelNrLieferant.Text = If(Not IsDBNull(bsAVLagerMulti.Current("ArtikelNrLieferant")), bsAVLagerMulti.Current("ArtikelNrLieferant"), "")

                txbLID1.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LID1")), bsAVLagerMulti.Current("LID1"), "")
                txbLID2.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LID2")), bsAVLagerMulti.Current("LID2"), "")
                txbLID3.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LID3")), bsAVLagerMulti.Current("LID3"), "")
                txbLID4.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LID4")), bsAVLagerMulti.Current("LID4"), "")
                txbLID5.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LID5")), bsAVLagerMulti.Current("LID5"), "")

                '--- Wenn mehr als 1 Meinträge vorhanden sind, hole aus Multianzeige, welche auch
                '--- OK aus der Multianzeige, weil Bestand nicht 0 ist
                nbAktuellerBestand.Text = If(Not IsDBNull(bsAVLagerMulti.Current("LagerBestand")), bsAVLagerMulti.Current("LagerBestand"), 0)
                ' DBNull becomes 0, which the check below treats as "no stock record", so
                ' subDBZugriff_Lager is skipped.
                bsDetailsSng.Current("LagerIdent") = If(Not IsDBNull(bsAVLagerMulti.Current("LagerIdent")), bsAVLagerMulti.Current("LagerIdent"), 0)

                bsDetailsSng.Current("LieferantenIdent") = If(Not IsDBNull(bsAVLagerMulti.Current("LieferantenIdent")), bsAVLagerMulti.Current("LieferantenIdent"), 0)

                bsDetailsSng.Current("QualID1") = If(Not IsDBNull(bsAVLagerMulti.Current("QualID1")), bsAVLagerMulti.Current("QualID1"), "")
                bsDetailsSng.Current("QualID2") = If(Not IsDBNull(bsAVLagerMulti.Current("QualID2")), bsAVLagerMulti.Current("QualID2"), "")

                ' Missing minimum and maximum quantities become 0.
                decMindestBestand = If(Not IsDBNull(bsAVLagerMulti.Current("MindestBestand")), bsAVLagerMulti.Current("MindestBestand"), 0)
                decMindestBestellMenge = If(Not IsDBNull(bsAVLagerMulti.Current("MindestBestellMenge")), bsAVLagerMulti.Current("MindestBestellMenge"), 0)
                decMaximalBestellMenge = If(Not IsDBNull(bsAVLagerMulti.Current("MaximalBestellMenge")), bsAVLagerMulti.Current("MaximalBestellMenge"), 0)
            End If

            '---------------------------------------------------------------------------------
			' Lagerspezifische Felder ausfüllen (bereits bearbeitet in SelectIndex_cbLagerMe
			' Also ist auch schon aN's Ende der "Multianzeige" ausgeführt
			' subAVLager_Multianzeige)
			' hier für Update der Details, nach Eindeutigkeit der Variantendaten im
			'---------------------------------------------------------------------------------
            '--- Sicherstellen, daß nur "echte" Lagerbuchungen subDBZugriff_Lager mit LagerIdent babfragen
            '--- Falls Lagerlose nochmals (2x) gelesen wurde, aber keine Lagerbewegung!
            If bsDetailsSng.Current("LagerIdent") > 0 Then

                ' Current returns Object, which is converted late-bound to the Integer parameter.
                subDBZugriff_Lager(bsDetailsSng.Current("LagerIdent"))

            End If

		Catch ex As System.Exception

			Dim strTitel As String = "Datenbankzugriff Varianten und Lager"
			Dim strArgumenteError() As String = {Me.Name,
														"subDBZugriff_AVLager",
														CType(Err.Number, String),
														Err.Description,
														"Fehler beim Datenbankzugriff"}
			fctShowMessageError(strArgumenteError,
								strTitel,
								MessageBoxButtons.OK,
								MessageBoxIcon.Error,
								MessageBoxDefaultButton.Button1)
		End Try


	End Sub

    ''' <summary>
    ''' Loads the single stock row for intLagerIdent into bsLagerSng. Each call replaces dsLagerSng,
    ''' daLagerSng, cmd, con and cmb.
    ''' </summary>
    Public Sub subDBZugriff_Lager(ByVal intLagerIdent As Integer)

        '---Connection-String ermitteln !!! Siehe Modul "modDb" (Aktuelle Datenbank ermitteln)
        subAktuelleDatenbank()

        Try

            '---Einlesen "Var-Strings"
            Dim strConnectionString As String = modDB.strConnectionString

            '---Neue Verbindung zur Datenbank herstellen ---
            con = New SqlConnection

            '---ConnectionString zuweisen (für die Verbinung zur Datenbank) ---
            con.ConnectionString = strConnectionString

            '---Falls noch vorhanden: Löschen Dataset
            dsLagerSng = New DataSet

            '--- Neues SQLCommand -Objekt erzeugen. Die SQL-Anweisung wird zugewiesen
            '--- und die Datenabfrage erfolgt mit Hilfe eines SQLDataAdapter.
            cmd = New SqlCommand

            '---Verbindung zur Datenbank als Eigenschaft zuweisen ---
            cmd.Connection = con

            '---SQLCommand Type zuweisen ---
            cmd.CommandType = CommandType.StoredProcedure

            '-----SQL Stored Procedure mit Parameter
            '---SQL-Statement zuweisen ---
            cmd.CommandText = "usp_SelectBuchungsDetails_LagerSng"

            With cmd
                .Parameters.Add("@LagerIdent", System.Data.SqlDbType.Int).Value = intLagerIdent
            End With

            '--- SQLDataAdapter und Parameter für SelectCommand definieren ---
            '--- Instanz von "SQLDataAdapter" erzeugen ---
            daLagerSng = New SqlDataAdapter(cmd)

            '--- Vorhandene Primary Keys für Update, Insert und Delete verwenden ---
            daLagerSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            '---Neues SQLCommandBuilder -Objekt erzeugen ---
            cmb = New SqlCommandBuilder(daLagerSng)

            '-----Daten auslesen -----
            '----------------------------
            '--- Enforce Constraints auf "False" setzen, damit auch ohne Related Tables
            '--- Datensätze gelesen werden können
            dsLagerSng.EnforceConstraints = False
            ' Fill opens and closes the connection itself. The returned row count is kept in
            ' intAnzahlLagerSng.
            intAnzahlLagerSng = daLagerSng.Fill(dsLagerSng, "Lager")
            '--- Enforce Constraints wieder auf "True" setzen
            dsLagerSng.EnforceConstraints = True

            '--- Einrichten Dataview ---
            bsLagerSng = New BindingSource
            bsLagerSng.DataMember = "Lager"
            bsLagerSng.DataSource = dsLagerSng

        Catch ex As System.Exception

            ' Err.Number and Err.Description reflect the exception caught in this block.
            Dim strTitel As String = "Datenbankzugriff Lager"
            Dim strArgumenteError() As String = {Me.Name,
                                                        "subDBZugriff_Lager",
                                                        CType(Err.Number, String),
                                                        Err.Description,
                                                        "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strArgumenteError,
                                strTitel,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the variant selection dialog and copies the chosen variant into the fields and into
    ''' bsDetailsSng. It then reads the stock for the chosen LagerIdent.
    ''' </summary>
    Public Sub subAVLager_Multianzeige()

        Try

            ' Using disposes the dialog at End Using, so all of its values are read inside the
            ' block.
            Dim blnVarianteGewaehlt As Boolean = False
            Using dlgBuchungsDetailsAVLagerSMMulti As New frmBuchungsDetails_AVLagerSMMulti
                dlgBuchungsDetailsAVLagerSMMulti.dsAVLager = dsAVLagerMulti
                dlgBuchungsDetailsAVLagerSMMulti.ArtikelIdent = cbArtikelIdent.SelectedValue
                ' The fields are written only on OK. On Cancel, the text boxes, LagerIdent,
                ' LieferantenIdent and the min and max values keep their previous contents.
                If dlgBuchungsDetailsAVLagerSMMulti.ShowDialog = Windows.Forms.DialogResult.OK Then

                    txbQualID1.Text = dlgBuchungsDetailsAVLagerSMMulti.QualID1
                    bsDetailsSng.Current("QualID1") = dlgBuchungsDetailsAVLagerSMMulti.QualID1
                    txbQualID2.Text = dlgBuchungsDetailsAVLagerSMMulti.QualID2
                    bsDetailsSng.Current("QualID2") = dlgBuchungsDetailsAVLagerSMMulti.QualID2
                    txbAdressenKK.Text = dlgBuchungsDetailsAVLagerSMMulti.AdressenKK
                    txbArtikelNrLieferant.Text = dlgBuchungsDetailsAVLagerSMMulti.ArtikelNrLieferant
                    txbLID1.Text = dlgBuchungsDetailsAVLagerSMMulti.LID1
                    txbLID2.Text = dlgBuchungsDetailsAVLagerSMMulti.LID2
                    txbLID3.Text = dlgBuchungsDetailsAVLagerSMMulti.LID3
                    txbLID4.Text = dlgBuchungsDetailsAVLagerSMMulti.LID4
                    txbLID5.Text = dlgBuchungsDetailsAVLagerSMMulti.LID5
                    ' ADSMenge is used as the decimal count of the "N" format, and the current
                    ' culture applies. For example, with 2 decimals 1234.5 becomes "1.234,50"
                    ' under a German culture.
                    nbAktuellerBestand.Text = dlgBuchungsDetailsAVLagerSMMulti.Bestand.ToString("N" & Me.ADSMenge)
                    bsDetailsSng.Current("LagerIdent") = dlgBuchungsDetailsAVLagerSMMulti.LagerIdent
                    bsDetailsSng.Current("LieferantenIdent") = dlgBuchungsDetailsAVLagerSMMulti.LieferantenIdent
                    decMindestBestand = dlgBuchungsDetailsAVLagerSMMulti.MindestBestand
                    decMindestBestellMenge = dlgBuchungsDetailsAVLagerSMMulti.MindestBestellMenge
                    decMaximalBestellMenge = dlgBuchungsDetailsAVLagerSMMulti.MaximalBestellMenge
                    blnVarianteGewaehlt = True

                End If

            End Using

			' This runs after the dialog only when it ended with OK, so the stock always belongs
			' to the chosen variant.
			If blnVarianteGewaehlt Then
				If bsDetailsSng.Current("LagerIdent") > 0 Then
					subDBZugriff_Lager(bsDetailsSng.Current("LagerIdent"))
				End If
			End If

        Catch ex As System.Exception

            ' Err.Number and Err.Description reflect the exception caught in this block.
            Dim strTitel As String = "Multianzeige Varianten / Lager"
            Dim strArgumenteError() As String = {Me.Name,
														"subAVLager_Multianzeige",
														CType(Err.Number, String),
														Err.Description,
														"Fehler bei der Multianzeige AVLager"}
            fctShowMessageError(strArgumenteError,
                                strTitel,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        End Try


    End Sub

End Class
