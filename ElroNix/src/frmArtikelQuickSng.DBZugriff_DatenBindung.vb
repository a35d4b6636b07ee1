Option Compare Text
Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the window title for the action. The zeros set here are passed as parameters by
    ''' subDBZugriff in the NEW case, so this has to run before subDBZugriff.
    ''' </summary>
    Public Sub subLesenStartwerte()

        '' *** Die Identnummern auf 0 stellen, wegen Abfragen ist 0 keine Aktion.
        intArtikelVariantenIdent = 0
        intLagerIdent = 0
        intArtikelPreiseStdIdent = 0

        Try

            Dim strArtikel As String = "Artikel (Quick)"
            '' *** Actionspezifische Anpassungen innerhalb der Anwendung, ausserhalb der Datenbank.
            Select Case strAktion
                '' *** Neuaufnahme
                Case "NEW"
                    Me.Text = strArtikel & " neu anlegen"
                    '' *** Löschen
                Case "DEL"
                    Me.Text = strArtikel & " - löschen"
                    '' *** Kopieren
                Case "COPY"
                    Me.Text = strArtikel & " - kopieren"
                    '' *** Editieren
                Case "EDIT"
                    '' *** Hier wurde ebenfalls Editieren herausgenommen. Es hat sich gezeigt,
                    '' *** dass der Code für die EDIT-Aktion nicht funktionierte, daher wird
                    '' *** jetzt ANZEIGEN als einzige Aktion berücksichtigt. Aus diesem Grunde
                    '' *** wurde die Beschreibung des MenuItems ebenfalls geändert. Also nicht
                    '' *** mehr "EIDT", sondern "DIAPLAY" (=ANZEIGEN).
                    Me.Text = strArtikel & " - anzeigen"
                ' Any other action, including an empty one, gets the display title.
                Case Else
                    Me.Text = strArtikel & " - anzeigen"
            End Select

        Catch ex As Exception
            Dim strTitel As String = "Start-Parameter"
            Dim strError() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subDoAction()

        Try

            ' Option Compare Text makes these comparisons case-insensitive, so "new" selects the
            ' same branch as "NEW"; an unknown value does nothing here.
            Select Case strAktion
                Case "EDIT"
                    ' EDIT only resets the delete flag; the title for this action is the display
                    ' title.
                    bsArtikel.Current("DelFlag") = False

                Case "NEW"
                    '' *** Ein neuer, leerer Datensatz wird hinzugefügt.
                    '' *** Dies ist der Datensatz für die Artikel-Stammdaten.
                    bsArtikel.AddNew()
                    ' After each AddNew, Current is the new row of that BindingSource, so the
                    ' assignments below fill the new records. The BindingSources come from
                    ' subDatenBindung, which must run first.
                    bsLager.AddNew()
                    '' *** Zusätzlich wird auch die Variante hinzugefügt.
                    bsVarianten.AddNew()

                    '' *** Der Preis wird auch hinzugefügt
                    bsPreise.AddNew()

                    '' *** Die Variablen VKMeIdent und EKMeIdent werden aus den Einstellungen ausgelesen.
                    '' *** In der Datenbank hinterlegt. Steht dort 0, wird die Einheit Stck angenommen.
                    '' *** Dieses muss auch in den Einstellungen so berücksichtigt sein.
                    '' *** es können aber auch andere Werte eingetragen sein.
                    '' *** Bei einem 0-Wert wird die Einheit Stck als Basis angenommen.

                    '' *** Die Einstellungen werden aus der Datenbank gelesen.
                    '' *** sie können immer noch in ArtikelStamm geändert werden.
                    '' *** Ob diese Einstellungen aber auch so gehandhabt werden, kann an dieser Stelle nicht
                    '' *** nicht kontrolliert werden. Daher muss bei jeder Änderung der Einstellungen für
                    '' *** Defaultwerte der Artikelverwaltung ebenfalls eine Anpassung hier durchgeführt werden.

                    bsArtikel.Current("DelFlag") = False

                    ' In NEW, cbLieferant is bound to LieferantenIdent of the variant row, so this
                    ' presets the supplier of the new variant through the binding.
                    cbLieferant.SelectedValue = 0

                    bsArtikel.Current("UmsatzsteuerNummer") = fctReadByte("DefUmsatzsteuerNummer", "A")
                    ' cbMwstEK and cbMwstVK are both bound to the same UmsatzsteuerNummer column
                    ' of the article row, so purchase and sales tax always show the same entry,
                    ' and changing one changes the other.
                    cbMwstEK.SelectedValue = fctReadByte("DefUmsatzsteuerNummer", "A")
                    cbMwstVK.SelectedValue = fctReadByte("DefUmsatzsteuerNummer", "A")
                    ' Each default is written both to the column and to its bound combo, so the
                    ' field and the row start with the same value.
                    bsArtikel.Current("VKMeIdent") = fctReadInt32("DefArtikelVKMEIdent", "A")
                    cbVKMe.SelectedValue = fctReadInt32("DefArtikelVKMEIdent", "A")
                    bsArtikel.Current("EKMeIdent") = fctReadInt32("DefArtikelEKMEIdent", "A")
                    bsArtikel.Current("LagerMeIdent") = fctReadInt32("DefArtikelLagerMEIdent", "A")
                    bsArtikel.Current("WarengruppenIdent") = fctReadInt32("DefArtikelWarengruppenIdent", "A")
                    cbWarenGruppe.SelectedValue = fctReadInt32("DefArtikelWarengruppenIdent", "A")

                    ''*** Defaultwerte für Qualifier ID1 und QualifierID2

                    ''*** QualID1
                    txbQualID1.Text = fctReadString("DefLagerQualID1", "S")
                    ' QualID1 belongs to the variant row and QualID2 below to the lager row,
                    ' matching the bindings of txbQualID1 and txbQualID2 in subDatenBindung.
                    bsVarianten.Current("QualID1") = fctReadString("DefLagerQualID1", "S")

                    ''*** QualifierID2
                    txbQualID2.Text = fctReadString("DefLagerQualID2", "S")
                    bsLager.Current("QualID2") = fctReadString("DefLagerQualID2", "S")

                    '' *** Wird bei Einstellung AutoGeneretae = true die Artikelnummer nach vorgegebener Nummerierungsart erzeugt.
                    If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S") = True Then
                        ' Without this setting the Artikelnummer stays empty and has to be typed
                        ' in.
                        Dim strNews As String = fctNeueAutoNummer("Artikel")
                        _01txbArtikelnummer.Text = strNews
                        bsArtikel.Current("Artikelnummer") = strNews
                    End If

                    bsArtikel.Current("AutoBestellung") = subReadBoolean("DefArtikelAutoBestellung", "A")
                    bsArtikel.Current("AutoBestandsanpassung") = subReadBoolean("DefArtikelAutoBestandsanpassung", "A")
                    bsArtikel.Current("BuchungUnterbestand") = subReadBoolean("DefArtikelBuchungUnterbestand", "A")

                    bsArtikel.Current("Lagerhaltig") = subReadBoolean("DefArtikelLagerhaltig", "A")
                    bsArtikel.Current("Provision") = subReadBoolean("DefArtikelProvisionierbar", "A")
                    bsArtikel.Current("Skonto") = subReadBoolean("DefArtikelSkontierbar", "A")
                    bsArtikel.Current("Artikelrabatt") = subReadBoolean("DefArtikelRabatttierbar", "A")

                    ' Stock starts at 0. The purchase price lives in the variant row and the sales
                    ' price in the price row, as bound to nbPreisEKNetto and nbPreisVKNetto.
                    bsLager.Current("LagerBestand") = 0

                    '' *** Mit 0 initialisieren
                    bsPreise.Current("VKPreisNetto") = 0
                    bsVarianten.Current("PreisEKNetto") = 0

                ' DEL only marks the article: the row stays in dsArtikel, and EndEdit commits
                ' DelFlag = True to that row in the DataSet.
                Case "DEL"
                    '' *** Der Delflag wird auf 1 gesetzt (Löschkennzeichen).
                    bsArtikel.Current("DelFlag") = True

                    bsArtikel.EndEdit()
                ' COPY changes nothing here, so the fields keep the values of the loaded article.
                Case "COPY"
            End Select

        Catch ex As Exception
            Dim strTitel As String = "Aktionen ausführen"
            Dim strError() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the article and its lager, variant and price rows over one connection opened here.
    ''' subAktuelleDatenbank runs outside the Try, so an error there is not caught by this method's
    ''' handler.
    ''' </summary>
    Public Sub subDBZugriff()
        ' *** Welche Datenbank ist aktiv ??
        Call subAktuelleDatenbank()

        Try

            '' *** Verbindung wird nur teilweise geöffnet.
            '' *** und sie wird global deklariert
            con = New SqlClient.SqlConnection
            '' *** Übergebenen ConnectionString aus der Übergabe entgegen nehmen.
            con.ConnectionString = strConnectionString
            '' If we're not open, open: 
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            '' *** Verbindung zur Datenbank
            con.StatisticsEnabled = False
            ''
            ''*** Artikel-Stammdaten lesen
            ''
            dsArtikel = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikel_ArtikelQuickSng"
            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            End With
            daArtikel = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the table, and Fill creates the table with
            ' its columns even when the procedure returns no rows, so AddNew in subDoAction has a
            ' schema to work on.
            daArtikel.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Only daArtikel gets generated insert, update and delete commands; the lager, variant
            ' and price adapters here have only their select command.
            cmb = New SqlClient.SqlCommandBuilder(daArtikel)
            ' Number of article rows; 0 when no article matches intArtikelIdent, and then the
            ' article table stays empty.
            intAnzahlArtikelQuick = daArtikel.Fill(dsArtikel, "ArtikelQuick")

            ' Both branches fill tables named LagerQuick, VariantenQuick and PreiseQuick, so
            ' subDatenBindung binds to them the same way. NEW selects by the Ident fields reset to
            ' 0 in subLesenStartwerte, the other actions select all rows of intArtikelIdent.
            If strAktion = "NEW" Then
                ''
                ''*** Lagerdaten lesen
                ''
                dsLager = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectArtikel_LagerQuickSng"
                With cmd.Parameters
                    .Add("@LagerIdent", SqlDbType.Int).Value = intLagerIdent
                End With
                daLager = New SqlClient.SqlDataAdapter(cmd)
                daLager.MissingSchemaAction = MissingSchemaAction.AddWithKey
                ' With EnforceConstraints off, the unique and foreign-key constraints of dsLager
                ' are not checked while rows are added or edited; dsVarianten and dsPreise are set
                ' the same way, dsArtikel keeps the default.
                dsLager.EnforceConstraints = False
                '' *** Bei NEW sind noch keine Datensätze vorhanden, daher die 0.
                Dim intCountLA = daLager.Fill(dsLager, "LagerQuick")
                ''
                ''*** Varianten-Stammdaten lesen
                ''
                dsVarianten = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectArtikel_VariantenQuickSng"
                With cmd.Parameters
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = intArtikelVariantenIdent
                End With
                daVarianten = New SqlClient.SqlDataAdapter(cmd)
                daVarianten.MissingSchemaAction = MissingSchemaAction.AddWithKey
                dsVarianten.EnforceConstraints = False
                '' *** Bei NEW sind noch keine Datensätze vorhanden, daher die 0.
                Dim intCountVAR = daVarianten.Fill(dsVarianten, "VariantenQuick")
                ''
                ''*** Preise-Stammdaten lesen
                ''
                dsPreise = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectArtikel_PreiseStdQuickSng"
                With cmd.Parameters
                    .Add("@ArtikelPreisStdIdent", SqlDbType.Int).Value = intArtikelPreiseStdIdent
                End With
                daPreise = New SqlClient.SqlDataAdapter(cmd)
                daPreise.MissingSchemaAction = MissingSchemaAction.AddWithKey
                dsPreise.EnforceConstraints = False
                '' *** Bei NEW sind noch keine Datensätze vorhanden, daher die 0.
                Dim intCountPR As Integer = daPreise.Fill(dsPreise, "PreiseQuick")

            Else

                ''
                ''*** Lagerdaten lesen
                ''
                dsLager = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectLagerMulti"
                With cmd.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                End With
                daLager = New SqlClient.SqlDataAdapter(cmd)
                daLager.MissingSchemaAction = MissingSchemaAction.AddWithKey
                dsLager.EnforceConstraints = False
                Dim intCount3 = daLager.Fill(dsLager, "LagerQuick")
                ''
                ''*** Varianten-Stammdaten lesen
                ''
                dsVarianten = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectArtikelVariantenMulti"
                With cmd.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                End With
                daVarianten = New SqlClient.SqlDataAdapter(cmd)
                daVarianten.MissingSchemaAction = MissingSchemaAction.AddWithKey
                dsVarianten.EnforceConstraints = False
                Dim intCount4 = daVarianten.Fill(dsVarianten, "VariantenQuick")
                ''
                ''
                ''*** Preise-Stammdaten lesen
                ''
                dsPreise = New DataSet
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_SelectArtikelPreiseStdMulti"
                With cmd.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                End With
                daPreise = New SqlClient.SqlDataAdapter(cmd)
                daPreise.MissingSchemaAction = MissingSchemaAction.AddWithKey
                dsPreise.EnforceConstraints = False
                Dim intCount5 As Integer = daPreise.Fill(dsPreise, "PreiseQuick")

            End If
            ' Closed here and again in Finally. Close on an already closed SqlConnection does
            ' nothing, so the second call only matters when an error skipped this line.
            con.Close()
        Catch ex As Exception
            Dim strTitel As String = "Datenbankzugriff"
            Dim strError() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            Call fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        Finally
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Must run after subDBZugriff, since it binds to the DataSets filled there. Every field bound
    ''' here edits the current row of its BindingSource.
    ''' </summary>
    Public Sub subDatenBindung()

        Try

            'Master:
            bsArtikel = New BindingSource
            bsArtikel.DataMember = "ArtikelQuick"
            bsArtikel.DataSource = dsArtikel
            'Detail1:
            bsLager = New BindingSource
            bsLager.DataMember = "LagerQuick"
            bsLager.DataSource = dsLager
            'Detail2:
            bsVarianten = New BindingSource
            bsVarianten.DataMember = "VariantenQuick"
            bsVarianten.DataSource = dsVarianten
            'Detail3:
            bsPreise = New BindingSource
            bsPreise.DataMember = "PreiseQuick"
            bsPreise.DataSource = dsPreise

            '' *** Gilt für alle Aktionen
            _01txbArtikelnummer.DataBindings.Add("Text", bsArtikel, "Artikelnummer")
            _01txbMatchCode.DataBindings.Add("Text", bsArtikel, "MatchCode")
            ''
            '' *** bei jeder Aktion möglich, daher ausserhalb des case
            '' *** diese ComboBox wird jetzt gefüllt
            With cbWarenGruppe
                .BeginUpdate()
                .DisplayMember = "WarenGruppe"
                .ValueMember = "WarengruppenIdent"
                .DataSource = dsCrossRefArtikel.Tables("WarenGruppen")
                .EndUpdate()
                ' The SelectedValue binding is added after DataSource so the value can be matched
                ' against the loaded items.
                .DataBindings.Add("SelectedValue", bsArtikel, "WarengruppenIdent")
            End With
            ' Falls back to the first entry. With an empty WarenGruppen table this throws, the
            ' Catch shows the error and none of the bindings after it are created.
            If cbWarenGruppe.SelectedIndex = -1 Then
                cbWarenGruppe.SelectedIndex = 0
            End If
            txbArtikelbezeichnung1.DataBindings.Add("Text", bsArtikel, "Artikelbezeichnung1")
            txbArtikelbezeichnung2.DataBindings.Add("Text", bsArtikel, "Artikelbezeichnung2")
            txbSerienbezeichnung.DataBindings.Add("Text", bsArtikel, "Serienbezeichnung")
            ''
            '' *** diese ComboBox wird jetzt gefüllt.
            With cbVKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeVK")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "VKMeIdent")
            End With
            ' Same fallback as for cbWarenGruppe; the MeVK table must not be empty.
            If cbVKMe.SelectedIndex = -1 Then
                cbVKMe.SelectedIndex = 0
            End If
            ' Beschreibung is bound to the Rtf property, so the column holds RTF markup rather
            ' than plain text.
            rtbBeschreibung.DataBindings.Add("Rtf", bsArtikel, "Beschreibung")
            _10txbBemerkung.DataBindings.Add("Text", bsArtikel, "Bemerkung")

            If strAktion = "NEW" Then
                '' *** Nur bei einer Neuerfassung werden diese Felder gebunden.
                '' *** Diese ComboBox wird nur einmal gefüllt
                With cbLieferant
                    .BeginUpdate()
                    .DisplayMember = "Adresse"
                    .ValueMember = "LieferantenIdent"
                    .DataSource = dsDatenPool.Tables("Lieferanten")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsVarianten, "LieferantenIdent")
                End With

                If cbLieferant.SelectedIndex = -1 Then
                    ' Setting 0 selects an entry only if the Lieferanten table has a
                    ' LieferantenIdent of 0; otherwise the combo stays without a selection.
                    cbLieferant.SelectedValue = 0
                End If
                '' ***
                txbQualID1.DataBindings.Add("Text", bsVarianten, "QualID1")
                nbPreisEKNetto.DataBindings.Add("Text", bsVarianten, "PreisEKNetto")
                ''
                '' *** Diese ComboBox wird jetzt gefüllt
                With cbMwstEK
                    .BeginUpdate()
                    .DisplayMember = "UmsatzsteuerSatz"
                    .ValueMember = "UmsatzsteuerNummer"
                    .DataSource = dsCrossRefArtikel.Tables("Umsatzsteuer")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsArtikel, "UmsatzsteuerNummer")
                End With
                If cbMwstEK.SelectedIndex = -1 Then
                    ' Index 1 is the second Umsatzsteuer entry, so this fallback needs at least
                    ' two rows in that table; cbMwstVK below uses the same index.
                    cbMwstEK.SelectedIndex = 1
                End If
                '' ***
                nbPreisVKNetto.DataBindings.Add("Text", bsPreise, "VKPreisNetto")
                '' ***
                ''
                '' *** diese ComboBox wird jetzt gefüllt.
                With cbMwstVK
                    .BeginUpdate()
                    .DisplayMember = "UmsatzsteuerSatz"
                    .ValueMember = "UmsatzsteuerNummer"
                    .DataSource = dsCrossRefArtikel.Tables("Umsatzsteuer")
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsArtikel, "UmsatzsteuerNummer")
                End With
                If cbMwstVK.SelectedIndex = -1 Then
                    cbMwstVK.SelectedIndex = 1
                End If
                '' ***
                txbQualID2.DataBindings.Add("Text", bsLager, "QualID2")
                nbBestand.DataBindings.Add("Text", bsLager, "LagerBestand")
            Else
                ' *** Aufbereitung des DataGrids der Varianten
                With dgvArtikelVarianten
                    ''
                    '' *** Diese Datengrids erhalten ihre Werte nur über die Datenwerte
                    '' *** der Hauptdaten. Daher können diese ohne Datenbindung erzeugt werden
                    '' *** Anstelle der DataGridEigenschaften, die auf Eigenschaftsebene gesetzt werden können
                    '' *** wird hier mit Aufzählungen gearbeitet. Diese können für diese Eigenschaften nicht
                    '' *** auf Eigenschaftsportent umgestellt werden.
                    ''
                    .DataSource = bsVarianten
                    ' The grid's source is bsVarianten itself, so the selected row becomes
                    ' bsVarianten.Current; the lager and price grids below work the same way.
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                End With ' *** von dgvArtikelVarianten
                With dgvLager
                    .DataSource = bsLager
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                End With ' *** von dgvLager
                With dgvArtikelPreiseStd
                    .DataSource = bsPreise
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                End With ' *** von dgvArtikelPreiseStd
            End If

        Catch ex As Exception
            Dim strTitel As String = "Datenbindung"
            Dim strError() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            Call fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


    ''' <summary>
    ''' strClose stays Nothing when the form is closed any other way, for example from the title
    ''' bar; DialogResult tells the caller the same for OK and Abbrechen.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '' *** Wenn der OK-Button angeklickt wird, wird die Konstante auf OK gesetzt.
        '' *** Ohne Setzung = Abbruch durch den Benutzer.
        strClose = "OK"
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
