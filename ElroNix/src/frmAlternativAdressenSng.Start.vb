' Loads one alternative address row through a stored procedure and prepares the form for the
' action named in its Tag. The Load handler runs settings, control setup, Tag parsing and the
' database read in that order, then either closes the form or binds the data, applies the action
' and fills salutations and styles. The Tag must be parsed before the read because it supplies the
' ident passed to the procedure. The steps share form-level fields: strAktion, the idents, the row
' count, and the adapter, command builder and binding source. Errors are shown through
' fctShowMessageError, and in the Load handler they also close the form.
Option Compare Text
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form


    Public Property DirektAnzeige() As Boolean
        Get
            ' Only reads and writes the backing field _DirektAnzeige.
            Return _DirektAnzeige
        End Get
        Set(ByVal value As Boolean)
            _DirektAnzeige = value
        End Set
    End Property


    ''' <summary>
    ''' subDatenBindung runs before subDoAction, which writes into bsAlternativAdressenSng.Current.
    ''' Because of Option Compare Text, comparisons such as strAktion = "NEW" ignore case.
    ''' </summary>
    Private Sub frmAlternativAdressen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            subLesenSettings()
            subObjekteigenschaften()
            subLesenStartwerte()
            subDBZugriff()
            ' The form closes when Fill loaded no row, except for NEW, where a missing row is
            ' expected because the new row is added later. If subDBZugriff failed, the count is
            ' -1, so the form also closes.
            If (intAnzahlAlternativAdressen <= 0) And (strAktion <> "NEW") Then
                Me.Close()
            Else
                'Datenbindung durchführen
                subDatenBindung("")
                'Aktionen in Abhängigkeit des angegebenen Befehls ausführen
                subDoAction()
                'Bei Neuanlage
                If (strAktion = "NEW") Then
                    'automatisch den Optionsbutton "Privat" aktivieren
                    rbPrivat.Checked = True
                End If
                'Standardeinstellung treffen
                subTypSteuerung(False)
                'Vorbereitung für die Speicherung der letzen unterschrittenen Maske
                If rbPrivat.Checked = True Then
                    ' Records the mask that is active after subTypSteuerung: "Privat" when
                    ' rbPrivat is checked, otherwise "Firma".
                    strLastClickedField = "Privat"
                Else
                    strLastClickedField = "Firma"
                End If
                'Aktuelle Anrede einlesen
                subBriefanredenChange(True, "AdresseAA", txbName.Text.ToString, Me.txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), "")
                'Aktuelle Briefgruesse einlesen 
                subBriefgruesseChange(True, "AdresseAA", txbName.Text.ToString, Me.txbName2.Text.ToString, If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString), If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString), cbOrt.Text.ToString)
                'ControlStyles belegen
                subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
                Me.Icon = My.Resources.Group
                ' The column can be DBNull, so RCAnsprechpartner is only called with an actual
                ' value.
                If Not IsDBNull(bsAlternativAdressenSng.Current("ProjektleiterIdent")) Then
                    'Projektleiter anzeigen
                    RCAnsprechpartner(bsAlternativAdressenSng.Current("ProjektleiterIdent"), 0)
                End If
                'Tabpage Projektinfo nur bei Adressart Kunde anzeigen
                If Not cbAdressArt.SelectedValue = 3 Then
                    ' For NEW, subDoAction has set cbAdressArt to 0, so the tab is removed unless
                    ' a later step changes the value.
                    Me.tcAlternativAdressen.TabPages.Remove(Me.tpProjektinfo)
                End If
                'Bei der Aktion LÖSCHEN, den Cursor zuerst auf den Abbrechen-Button setzen
                If strAktion = "DEL" Then
                    btnAbbrechen.Focus()
                End If
                ' Set only at the end of a successful load, so it stays unchanged when the form
                ' closes early or the Catch runs.
                intStart = 1
            End If
        Catch ex As Exception
            Dim strHeader As String = "Maske laden"
            Dim arrMessage() As String
            ' Err.Number and Err.Description are converted implicitly into the string array that
            ' fctShowMessageError receives.
            arrMessage = {Me.Name, "frmAlternativAdressen_Load", Err.Number, Err.Description, "Fehler beim Laden der Maske"}
            fctShowMessageError(arrMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Expects Tag as "action;addressIdent;altIdent". For example, "edit;42;7" gives strAktion
    ''' "EDIT", intAdressenIdent 42 and intAlternativAdressenIdent 7, and "NEW;42;" gives an alt
    ''' ident of 0. A missing part, a Nothing Tag or a non-numeric ident throws, and the message is
    ''' shown here. The Load handler then goes on to subDBZugriff with whatever values were set.
    ''' </summary>
    Sub subLesenStartwerte()
        Dim arrStart(), arrMessage() As String
        Try
            ' Tag is an Object, so Split is resolved at run time.
            arrStart = Me.Tag.split(";"c)
            strAktion = UCase(arrStart(0))
            intAdressenIdent = arrStart(1)
            intAlternativAdressenIdent = If(arrStart(2) = "", 0, CInt(arrStart(2)))
            Dim strBildname As String = "Alternative Adresse"
            Select Case strAktion
                Case "NEW"
                    Me.Text = strBildname & " neu anlegen"
                    ' NEW ignores any ident in the Tag, so the stored procedure is called with 0.
                    intAlternativAdressenIdent = 0
                Case "DEL"
                    Me.Text = strBildname & " - löschen"
                Case "COPY"
                    Me.Text = strBildname & " - kopieren"
                Case "EDIT"
                    Me.Text = strBildname & " - anzeigen / bearbeiten"
                ' Unknown actions get the EDIT title, and subDoAction has no case for them, so the
                ' row is shown unchanged.
                Case Else
                    Me.Text = strBildname & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strHeader As String = "Start-Parameter"
            arrMessage = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(arrMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Acts on the binding source's current row. It must run after subDatenBindung and after Fill
    ''' has loaded the data.
    ''' </summary>
    Sub subDoAction()
        Dim arrMessage() As String
        Dim intNewLfdNummer, intCpyLfdNummer As Integer
        Try
            Select Case strAktion
                Case "EDIT"
                    'In Edit-Modus kann der Inhalt sofort angezeigt werden
                    Exit Sub
                Case "NEW"
                    ' AddNew makes the new row Current, so every following assignment goes into
                    ' that new row.
                    bsAlternativAdressenSng.AddNew()
                    'Laufende Nummer ermitteln
                    If AAGruppe = "Adressen" Then
                        ' The next number is the highest existing one plus one. For example, a
                        ' last number of 4 gives 5. "A" counts within addresses, and "L" counts
                        ' for any other AAGruppe.
                        intNewLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "A") + 1
                    Else
                        intNewLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "L") + 1
                    End If
                    bsAlternativAdressenSng.Current("LfdNummer") = intNewLfdNummer
                    Me.txbLfdNummer.Text = intNewLfdNummer
                    'AdressenIdent ablegen
                    If AAGruppe = "Adressen" Then
                        ' Exactly one of the two owner columns carries intAdressenIdent, and the
                        ' other is set to 0.
                        bsAlternativAdressenSng.Current("AdressenIdent") = intAdressenIdent
                        bsAlternativAdressenSng.Current("LieferantenIdent") = 0
                    Else
                        bsAlternativAdressenSng.Current("AdressenIdent") = 0
                        bsAlternativAdressenSng.Current("LieferantenIdent") = intAdressenIdent
                    End If
                    'Defaultwert für das Privileg zuweisen
                    bsAlternativAdressenSng.Current("PFPrivileg") = 0
                    'Defaultwert für den AdressType zuweisen
                    bsAlternativAdressenSng.Current("AdressTyp") = 1
                    ' Mono findet einen Listenwert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
                    'Defaultwert für die AdressArt zuweisen
                    bsAlternativAdressenSng.Current("AdressartIdent") = 0
                    Me.cbAdressArt.SelectedValue = CByte(0)
                    'Standardwerte zuweisen für die BB,Anrede und Titel
                    bsAlternativAdressenSng.Current("BerufsbezeichnungsIdent") = 0
                    Me.cbBB.SelectedValue = CShort(0)
                    bsAlternativAdressenSng.Current("TitelIdent") = 0
                    Me.cbTitel.SelectedValue = CByte(0)
                    bsAlternativAdressenSng.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A", Nothing)
                    ' CByte throws when the configured default is above 255, and the Catch below
                    ' reports it.
                    Me.cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A", Nothing))
                    ' Overwrites the TitelIdent 0 and the cbTitel 0 set just above, so the
                    ' configured default wins.
                    bsAlternativAdressenSng.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A", Nothing)
                    Me.cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A", Nothing))
                    ' The same OrtIdent default is written to the postal code, place and _05cbLand
                    ' combo boxes. Only OrtIdent is stored in the row.
                    Me.cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A", Nothing)
                    bsAlternativAdressenSng.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A", Nothing)
                    Me.cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A", Nothing)
                    Me._05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A", Nothing)
                    ' The PF postal code gets its own default, which is set only on the combo box
                    ' and not in the row.
                    Me.cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A", Nothing)
                    bsAlternativAdressenSng.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A", Nothing)
                    Me.cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A", Nothing))
                    bsAlternativAdressenSng.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A", Nothing)
                    Me.cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A", Nothing))
                Case "DEL"
                    If AAGruppe = "Adressen" Then
                        ' The delete flag is set in the column of the owner group, and the row
                        ' itself is not removed here.
                        bsAlternativAdressenSng.Current("DelFlag") = True
                    Else
                        bsAlternativAdressenSng.Current("DelFlagLieferantenIdent") = True
                    End If
                    ' EndEdit commits the flag to the underlying row so that a later save through
                    ' the adapter sees the change.
                    bsAlternativAdressenSng.EndEdit()
                Case "COPY"
                    ' Neue laufende Lfd-Nummer ermitteln und anzeigen
                    If AAGruppe = "Adressen" Then
                        intCpyLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "A") + 1
                    Else
                        intCpyLfdNummer = fctLastAlternativAdressen_LfdNummer(intAdressenIdent, "L") + 1
                    End If
                    ' COPY changes only LfdNummer on the loaded row. Everything else keeps the
                    ' values of the source record.
                    bsAlternativAdressenSng.Current("LfdNummer") = intCpyLfdNummer
                    Me.txbLfdNummer.Text = intCpyLfdNummer
            End Select
        Catch ex As Exception
            Dim strHeader As String = "Aktionen ausführen"
            arrMessage = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei SubDoAction"}
            fctShowMessageError(arrMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fresh connection, command, adapter and command builder on each call, replacing the
    ''' previous instances in the shared fields.
    ''' </summary>
    Sub subDBZugriff()
        ' This call sits outside the Try. Its errors go to the Load handler's Catch, which shows
        ' the message and closes the form.
        subAktuelleDatenbank()
        Try
            ' The connection is never opened here. Fill opens a closed connection itself and
            ' closes it again afterwards.
            con = New SqlClient.SqlConnection()
            con.ConnectionString = strConnectionString
            dsAlternativAdressenSng = New DataSet
            'Command-Objekt instanzieren
            cmd = New SqlClient.SqlCommand
            'Commandobjekt füllen
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAlternativAdressenSng"
            With cmd.Parameters
                ' When NEW has forced the ident to 0, this value is what the procedure receives.
                .Add("@AlternativAdressenIdent", SqlDbType.Int).Value = intAlternativAdressenIdent
            End With
            'gefüllten CommandObjekt an den DataAdapter übergeben
            daAlternativAdressenSng = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads key and column schema into the table, which gives the DataTable its
            ' primary key.
            daAlternativAdressenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            'Erstelle einen SQLCommandbuilder um JETZT schon die update, delete und insert-Anweisungen an den da Adapter zu übergeben
            cmb = New SqlClient.SqlCommandBuilder(daAlternativAdressenSng)
            ' Constraints are off while Fill loads and are checked when they are switched back on.
            ' A violation then throws ConstraintException into the Catch below.
            dsAlternativAdressenSng.EnforceConstraints = False
            'Daten in den definierten Container füllen und dabei festlegen, in welcher DataTable die Daten gespeichert werden.
            intAnzahlAlternativAdressen = daAlternativAdressenSng.Fill(dsAlternativAdressenSng, "AlternativAdressen")
            dsAlternativAdressenSng.EnforceConstraints = True
            'Read-Only-Eigenschaft an Spalten entfernen
            For Each column As DataColumn In dsAlternativAdressenSng.Tables("AlternativAdressen").Columns
                ' Schema loading can mark columns such as identity columns read-only. Clearing the
                ' flag lets bindings and subDoAction write any column.
                column.ReadOnly = False
            Next

        Catch ex As Exception
            ' Only a count of 0 becomes -1. A count already returned by Fill stays, for example 1
            ' when re-enabling constraints throws, and the Load handler then continues with that
            ' row.
            If intAnzahlAlternativAdressen = 0 Then intAnzahlAlternativAdressen = -1
            Dim strHeader As String = "Datenbankzugriff"
            Dim arrMessage() As String
            arrMessage = {"frmAlternativAdressenSng", "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(arrMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
