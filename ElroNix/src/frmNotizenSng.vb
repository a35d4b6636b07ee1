' Dialog for a single note that is shown, created, edited, copied or unlinked from an address,
' article or supplier, and whose saved changes are mirrored into the shared note pool and into the
' calling form's note list. The caller puts "Aktion;Gruppe;NotizenIdent;AllgemeinIdent" into Tag
' and fills the display properties before showing it. Load then restores window settings, parses
' Tag, fills the note's row through a stored procedure, binds the controls and prepares the row
' for the action. Nothing is written until the dialog closes: FormClosing asks the user and
' validates, then either updates the existing row through the command builder
' (fctDatenaktualisierung) or inserts it through a stored procedure (fctIncludeRecord), each
' followed by subUpdateMulti. intAnzahlNotizen, set by every fill, tells Shown and FormClosing
' whether the note was found (0 means vanished, -1 means the read failed).
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Option Compare Text makes "=" and Select Case on strings case-insensitive, so a Tag group of
''' "artikel" still matches "Artikel"; strAktion is upper-cased anyway.
''' </summary>
Public Class frmNotizenSng

    Dim daNotizenSng As SqlDataAdapter
    Dim dsNotizenSng As DataSet
    Dim cmd As SqlClient.SqlCommand
    Dim cmb As SqlClient.SqlCommandBuilder
    Dim con As SqlClient.SqlConnection
    Dim bsNotizenSng As BindingSource
    ''' <summary>
    ''' Row count of the last fill: 0 when the note is not found, -1 when subDBZugriff failed before
    ''' any fill result was stored.
    ''' </summary>
    Dim intAnzahlNotizen As Integer
    ''' <summary>
    ''' Upper-cased first Tag field: NEW, EDIT, DEL or COPY; any other value gets the edit title but
    ''' matches no save branch in FormClosing.
    ''' </summary>
    Dim strAktion As String
    ''' <summary>
    ''' Second Tag field, Adresse, Artikel or Lieferant: picks the ident column the note belongs to,
    ''' the combo that gets locked and the parent form whose list is updated.
    ''' </summary>
    Dim strGruppe As String
    ''' <summary>
    ''' Ident of the owning address, article or supplier; NEW writes it into the group's ident
    ''' column and subUpdateMulti stores it as AllgemeinIdent.
    ''' </summary>
    Dim intAllgemeinIdent As Integer
    ''' <summary>
    ''' 0 for a new note; fctIncludeRecord replaces it with the identity returned by the insert.
    ''' </summary>
    Dim intNotizenIdent As Integer
    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Only btnOK sets "OK", so a close by any other means takes the cancel branch in FormClosing.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when reading the settings failed, so that subSchreibenSettings does not overwrite the
    ''' reset size on this close.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    Private _NotizenSng_Gruppe As String
    Public Property NotizenSng_Gruppe() As String
        Get
            Return _NotizenSng_Gruppe
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_Gruppe = Wert
        End Set
    End Property

    Private _NotizenSng_Adressennummer As String
    Public Property NotizenSng_Adressennummer() As String
        Get
            Return _NotizenSng_Adressennummer
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_Adressennummer = Wert
        End Set
    End Property

    Private _NotizenSng_Artikelnummer As String
    Public Property NotizenSng_Artikelnummer() As String
        Get
            Return _NotizenSng_Artikelnummer
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_Artikelnummer = Wert
        End Set
    End Property

    ''' <summary>
    ''' The Adresse, Adresse2 and Adressennummer properties are used only to build the display text
    ''' of the locked group combo on NEW, for both the Adresse and the Lieferant group.
    ''' </summary>
    Private _NotizenSng_Adresse As String
    Public Property NotizenSng_Adresse() As String
        Get
            Return _NotizenSng_Adresse
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_Adresse = Wert
        End Set
    End Property

    Private _NotizenSng_Adresse2 As String
    Public Property NotizenSng_Adresse2() As String
        Get
            Return _NotizenSng_Adresse2
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_Adresse2 = Wert
        End Set
    End Property

    ''' <summary>
    ''' Used with NotizenSng_Artikelnummer only to build the display text of the article combo on
    ''' NEW.
    ''' </summary>
    Private _NotizenSng_ArtikelBezeichnung1 As String
    Public Property NotizenSng_ArtikelBezeichnung1() As String
        Get
            Return _NotizenSng_ArtikelBezeichnung1
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_ArtikelBezeichnung1 = Wert
        End Set
    End Property

    Private _NotizenSng_ArtikelBezeichnung2 As String
    Public Property NotizenSng_ArtikelBezeichnung2() As String
        Get
            Return _NotizenSng_ArtikelBezeichnung2
        End Get
        Set(ByVal Wert As String)
            _NotizenSng_ArtikelBezeichnung2 = Wert
        End Set
    End Property

    ''' <summary>
    ''' When True, Shown locks all three combos and subUpdateMulti changes only the Kurznotiz of the
    ''' pool row, leaving every parent form list alone.
    ''' </summary>
    Private _NotizenSng_DirektAnzeige As Boolean
    Public Property NotizenSng_DirektAnzeige() As Boolean
        Get
            Return _NotizenSng_DirektAnzeige
        End Get
        Set(ByVal Wert As Boolean)
            _NotizenSng_DirektAnzeige = Wert
        End Set
    End Property

    ''' <summary>
    ''' The order is required: subDBZugriff needs intNotizenIdent from subLesenStartwerte,
    ''' subDatenBindung needs the filled dsNotizenSng, and subDoAction needs bsNotizenSng; the
    ''' settings come first so size and location apply before the form appears.
    ''' </summary>
    Private Sub frmNotizen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Call subLesenSettings()

        Call subLesenStartwerte()

        Call subDBZugriff()

        Call modStyleAndEvents.subControlStyle(Me, False, CBool(IIf(strAktion = "DEL", True, False)))

        Me.Icon = My.Resources.Clipboard_Paste    ' Windows Icon festlegen

        Call subDatenBindung()

        Call subDoAction()

    End Sub

    Private Sub frmNotizenSng_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Nothing was loaded for an existing note, so it is reported and the dialog closes.
        ' FormClosing then removes the note from the overview lists. After a failed read (-1) the
        ' dialog only closes.
        If intAnzahlNotizen <= 0 And strAktion <> "NEW" Then
            If intAnzahlNotizen = 0 Then Call fctNoRecordMonitoring(0)
            Me.Close()
        End If

        ' Without DirektAnzeige only the owning group's combo is locked, so the note can still be
        ' linked to the other two groups; this also locks again the group combo that subDoAction
        ' enabled for NEW.
        Select Case NotizenSng_DirektAnzeige
            Case False
                If strGruppe = "Artikel" Then
                    cbArtikelnummer.Enabled = False
                    cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
                ElseIf strGruppe = "Adresse" Then
                    cbAdressennummer.Enabled = False
                    cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
                Else
                    cbLieferantennummer.Enabled = False
                    cbLieferantennummer.DropDownStyle = ComboBoxStyle.Simple
                End If
            Case True
                cbArtikelnummer.Enabled = False
                cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple

                cbAdressennummer.Enabled = False
                cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple

                cbLieferantennummer.Enabled = False
                cbLieferantennummer.DropDownStyle = ComboBoxStyle.Simple
        End Select

        If strAktion = "DEL" Then btnAbbrechen.Focus()

    End Sub


    ''' <summary>
    ''' Parses Tag as "Aktion;Gruppe;NotizenIdent;AllgemeinIdent" and sets the title; for example
    ''' "edit;Artikel;17;42" gives strAktion "EDIT", strGruppe "Artikel", intNotizenIdent 17 and
    ''' intAllgemeinIdent 42.
    ''' </summary>
    Public Sub subLesenStartwerte()

        Dim arrParameter() As String  ' As System.String var. für die Startparameter

        '------------------------------------------------------------------------------
        ' die Startparameter lesen
        '------------------------------------------------------------------------------
        Try

            arrParameter = Me.Tag.split(";"c)

            strAktion = UCase(arrParameter(0))
            strGruppe = arrParameter(1)

            ' An empty third field means a new note: "NEW;Adresse;;5" gives intNotizenIdent 0 and
            ' intAllgemeinIdent 5; a non-numeric field, or fewer than four fields, throws into the
            ' catch below.
            intNotizenIdent = If(arrParameter(2) = "", 0, CInt(arrParameter(2)))
            intAllgemeinIdent = CInt(arrParameter(3))

            Dim strNotiz As String = "Notizen"

            '------------------------------------------------------------------------------
            ' die Form wird mit neuen Einträgen aufgerufen
            ' z.B der Aufruf von der Form zur Zeiterfassung zur Pflege des Stammsatzes
            '------------------------------------------------------------------------------
            Select Case strAktion
                Case "NEW"
                    Me.Text = strNotiz & " neu anlegen"
                Case "DEL"
                    Me.Text = strNotiz & " - löschen"
                Case "COPY"
                    Me.Text = strNotiz & " - kopieren"
                Case "EDIT"
                    Me.Text = strNotiz & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strNotiz & " - anzeigen / bearbeiten"

            End Select

        Catch ex As Exception
            ' After the message the form keeps loading with whatever fields were set before the
            ' failure.
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Start-Parameter"

            strMessage(0) = Me.Name
            strMessage(1) = "subLesenStartwerte"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Startwert-Übergabe"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try


    End Sub

    ''' <summary>
    ''' Prepares the bound row for the action: NEW adds a row linked to the owning record, DEL
    ''' raises the group's delete flag, EDIT and COPY leave the loaded row as it is; then ZRAlle may
    ''' disable combos per group.
    ''' </summary>
    Public Sub subDoAction()


        Try

            ' The owning group's combo is disabled first; for NEW it is enabled again below with a
            ' free-text label, and Shown locks it afterwards.
            Select Case strGruppe
                Case "Adresse"
                    cbAdressennummer.Enabled = False
                Case "Artikel"
                    cbArtikelnummer.Enabled = False
                Case "Lieferant"
                    cbLieferantennummer.Enabled = False
            End Select

            Select Case strAktion
                Case "EDIT"
                Case "NEW"
                    ' AddNew appends an empty row and makes it Current, so the assignments below
                    ' go into it; the other groups get 0 instead of DBNull, and fctIncludeRecord
                    ' passes these values straight to the insert.
                    bsNotizenSng.AddNew()

                    Select Case strGruppe
                        Case "Adresse"
                            cbArtikelnummer.SelectedValue = 0
                            bsNotizenSng.Current("ArtikelIdent") = 0
                            cbLieferantennummer.SelectedValue = 0
                            bsNotizenSng.Current("LieferantenIdent") = 0
                            bsNotizenSng.Current("AdressenIdent") = intAllgemeinIdent

                            ' The ident is already on the row, so the binding is removed and the
                            ' combo, switched to Simple, can show a label that never reaches
                            ' AdressenIdent.
                            cbAdressennummer.DataBindings.Clear()
                            ' Under Mono a cleared binding still takes the (empty) value when the control is
                            ' validated, so this one is left out of validation.
                            cbAdressennummer.CausesValidation = False
                            cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
                            ' Example: Adresse "Nord", Adresse2 empty, number "1001" gives "Nord
                            ' / 1001"; Trim removes only outer spaces, so the double space stays.
                            cbAdressennummer.Text = String.Concat(NotizenSng_Adresse, " ", NotizenSng_Adresse2, " / ", NotizenSng_Adressennummer).Trim
                            cbAdressennummer.Enabled = True
                        Case "Artikel"
                            cbAdressennummer.SelectedIndex = 0
                            bsNotizenSng.Current("AdressenIdent") = 0
                            cbLieferantennummer.SelectedIndex = 0
                            bsNotizenSng.Current("LieferantenIdent") = 0
                            bsNotizenSng.Current("ArtikelIdent") = intAllgemeinIdent

                            cbArtikelnummer.DataBindings.Clear()
                            cbArtikelnummer.CausesValidation = False
                            cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
                            cbArtikelnummer.Text = String.Concat(NotizenSng_ArtikelBezeichnung1, " ", NotizenSng_ArtikelBezeichnung2, " / ", NotizenSng_Artikelnummer).Trim
                            cbArtikelnummer.Enabled = True
                        Case "Lieferant"
                            cbAdressennummer.SelectedIndex = 0
                            bsNotizenSng.Current("AdressenIdent") = 0
                            cbArtikelnummer.SelectedIndex = 0
                            bsNotizenSng.Current("ArtikelIdent") = 0
                            bsNotizenSng.Current("LieferantenIdent") = intAllgemeinIdent

                            cbLieferantennummer.DataBindings.Clear()
                            cbLieferantennummer.CausesValidation = False
                            cbLieferantennummer.DropDownStyle = ComboBoxStyle.Simple
                            cbLieferantennummer.Text = String.Concat(NotizenSng_Adresse, " ", NotizenSng_Adresse2, " / ", NotizenSng_Adressennummer).Trim
                            cbLieferantennummer.Enabled = True
                    End Select

                Case "DEL"
                    Select Case strGruppe
                        Case "Adresse"
                            ' On OK, FormClosing lowers this flag again and sets the group's ident
                            ' to 0, and those values are what the update writes.
                            bsNotizenSng.Current("DelFlagAdressenIdent") = True
                        Case "Artikel"
                            bsNotizenSng.Current("DelFlagArtikelIdent") = True
                        Case "Lieferant"
                            bsNotizenSng.Current("DelFlagLieferantenIdent") = True
                    End Select
                    bsNotizenSng.EndEdit()

                Case "COPY"
            End Select


            ' ZRAlle receives a key per group and the action; a False result disables that combo
            ' even where the code above enabled it.
            If Not ZRAlle("ADR_NOT", strAktion, False) Then cbAdressennummer.Enabled = False

            If Not ZRAlle("ART_NOT", strAktion, False) Then cbArtikelnummer.Enabled = False

            If Not ZRAlle("LIEF_NOT", strAktion, False) Then cbLieferantennummer.Enabled = False

            '------------------------------------------------------------------------------
        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Aktionen ausführen"

            strMessage(0) = Me.Name
            strMessage(1) = "subDoAction"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Startwert-Übergabe"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the connection, the select command and the adapter for the note given by
    ''' intNotizenIdent and fills table "Notizen"; intAnzahlNotizen keeps the number of rows read.
    ''' </summary>
    Public Sub subDBZugriff()

        Dim strConn As String

        Try
            strConn = strConnectionString
            con = New System.Data.SqlClient.SqlConnection
            con.ConnectionString = strConn

            dsNotizenSng = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectNotizenSng"

            With cmd.Parameters
                .Add("@NotizenIdent", SqlDbType.Int).Value = intNotizenIdent
            End With

            daNotizenSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key with the schema, which the SqlCommandBuilder needs
            ' to generate UPDATE and DELETE commands.
            daNotizenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlClient.SqlCommandBuilder(daNotizenSng)

            ' Constraints are suspended while filling and checked again when EnforceConstraints
            ' returns to True; a violation then raises ConstraintException, which ends in the
            ' catch.
            dsNotizenSng.EnforceConstraints = False
            intAnzahlNotizen = daNotizenSng.Fill(dsNotizenSng, "Notizen")
            dsNotizenSng.EnforceConstraints = True

            ' die Spalten in den Datasets read/write machen
            For Each column As DataColumn In dsNotizenSng.Tables("Notizen").Columns
                column.ReadOnly = False
            Next

        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Datenbankzugriff"

            strMessage(0) = "frmNotizenSng"
            strMessage(1) = "subDBZugriff"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Datenbankzugriff"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Only a failure before Fill stored a count becomes -1; a count already read stays as
            ' it is.
            If intAnzahlNotizen = 0 Then intAnzahlNotizen = -1
        End Try

    End Sub

    ''' <summary>
    ''' Binds the note row to the controls: each combo lists a pool table through a DataView sorted
    ''' by its display text, with SelectedValue tied to the matching ident column, so picking an
    ''' entry writes its ident into the note row.
    ''' </summary>
    Public Sub subDatenBindung()

        Try

            bsNotizenSng = New BindingSource
            bsNotizenSng.DataSource = dsNotizenSng
            bsNotizenSng.DataMember = "Notizen"

            Dim dvAdressen As New DataView(dsDatenPool.Tables("Adressen"))
            dvAdressen.Sort = "KurzNameNummer"
            With cbAdressennummer
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "KurzNameNummer"
                .ValueMember = "AdressenIdent"
                .DataSource = dvAdressen
                .EndUpdate()
                ' The binding is added after DataSource is set, so SelectedValue is resolved
                ' against the filled list.
                .DataBindings.Add(New Binding("SelectedValue", bsNotizenSng, "AdressenIdent"))
            End With
            ' When the row's ident matches no entry, the combo falls back to the first entry of
            ' the sorted view.
            If cbAdressennummer.SelectedIndex = -1 Then
                cbAdressennummer.SelectedIndex = 0
            End If

            Dim dvArtikel As New DataView(dsDatenPool.Tables("Artikel"))
            dvArtikel.Sort = "KurzBezeichnungNummer"
            With cbArtikelnummer
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "KurzBezeichnungNummer"
                .ValueMember = "ArtikelIdent"
                .DataSource = dvArtikel
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsNotizenSng, "ArtikelIdent"))
            End With
            If cbArtikelnummer.SelectedIndex = -1 Then
                cbArtikelnummer.SelectedIndex = 0
            End If

            Dim dvLieferanten As New DataView(dsDatenPool.Tables("Lieferanten"))
            dvLieferanten.Sort = "KurzNameNummer"
            With cbLieferantennummer
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "KurzNameNummer"
                .ValueMember = "LieferantenIdent"
                .DataSource = dvLieferanten
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsNotizenSng, "LieferantenIdent"))
            End With
            If cbLieferantennummer.SelectedIndex = -1 Then
                cbLieferantennummer.SelectedIndex = 0
            End If

            With txbKurzNotiz
                .DataBindings.Add(New Binding("Text", bsNotizenSng, "Kurznotiz"))
            End With

            With rtbNotiz
                ' Bound to Rtf, so the Notiz column is read and written as RTF markup, not as
                ' plain text.
                .DataBindings.Add(New Binding("Rtf", bsNotizenSng, "Notiz"))
            End With

        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Datenbindung"

            strMessage(0) = Me.Name
            strMessage(1) = "subDatenbindung"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Datenbindung nicht möglich"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Only marks the close as OK; FormClosing then does all the asking, validating and saving.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        strClose = "OK"
        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

        strClose = "CANCEL"
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True when the input is invalid, that is when the trimmed Kurznotiz is empty, after a
    ''' message and moving the focus there; otherwise, and after an exception, it falls through to
    ''' the default False. Callers cancel the close on True.
    ''' </summary>
    Public Function fctValidierung() As Boolean

        Try

            '------------------------------------------------------------------------------
            '   Ist alles eingegeben
            '------------------------------------------------------------------------------

            If Me.txbKurzNotiz.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Kurznotiz darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Kurznotiz", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbKurzNotiz.Focus()
                Return True
            End If
            '------------------------------------------------------------------------------

        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Validierung"

            strMessage(0) = Me.Name
            strMessage(1) = "subValidierung"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Validierung"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    Private Sub frmNotizenSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' This is the same condition as in Shown: the note has vanished, so it is removed from
            ' the overview lists and the window settings are not saved. One whose read failed (-1)
            ' stays in them.
            If intAnzahlNotizen < 0 And strAktion <> "NEW" Then Exit Sub
            If intAnzahlNotizen = 0 And strAktion <> "NEW" Then  ' wenn keine Notizen vorhanden sind
                Call subUpdateMulti("DEL")
                Exit Sub

            Else

                Select Case strAktion
                    Case "EDIT", "DEL"  ' Pflege der Kopfdaten
                        If strClose = "CANCEL" Then  '  Abbrechen
                            ' EndEdit commits pending control values to the row, so that
                            ' fctHatGeaendert sees them.
                            bsNotizenSng.EndEdit()

                            If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") Then
                                ' Yes here means discard; any other answer means save: invalid
                                ' input or a failed save keeps the dialog open through e.Cancel.
                                If fctCancelMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                                    bsNotizenSng.CancelEdit()
                                Else
                                    If fctValidierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        ' True means a failed save, or a concurrency conflict
                                        ' where the user chose to stay with the reloaded data.
                                        If fctDatenaktualisierung() Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If

                        ElseIf strClose = "OK" Then  ' ok
                            ' On OK in DEL the note is unlinked only from this group: flag lowered
                            ' and ident set to 0, and the row is then written as an update, not
                            ' deleted.
                            If strAktion = "DEL" Then
                                Select Case strGruppe
                                    Case "Adresse"
                                        bsNotizenSng.Current("DelFlagAdressenIdent") = False
                                        bsNotizenSng.Current("AdressenIdent") = 0
                                    Case "Artikel"
                                        bsNotizenSng.Current("DelFlagArtikelIdent") = False
                                        bsNotizenSng.Current("ArtikelIdent") = 0
                                    Case "Lieferant"
                                        bsNotizenSng.Current("DelFlagLieferantenIdent") = False
                                        bsNotizenSng.Current("LieferantenIdent") = 0
                                End Select
                            End If

                            bsNotizenSng.EndEdit()

                            If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") Then
                                ' Here Yes means save; any other answer discards the edits.
                                If fctOKMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                                    If fctValidierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        If fctDatenaktualisierung() Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    bsNotizenSng.CancelEdit()
                                End If
                            End If

                        End If
                    ' New and copied rows never pass through the adapter; fctIncludeRecord inserts
                    ' them, and there is no fctHatGeaendert check, so any confirmed close inserts
                    ' a row.
                    Case "NEW", "COPY"  ' Pflege der Kopfdaten

                        If strClose = "CANCEL" Then  '  Abbrechen
                            ' Yes discards by doing nothing: the unsaved row is dropped together
                            ' with the form.
                            If fctCancelMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                Call fctIncludeRecord()
                            End If

                        ElseIf strClose = "OK" Then  ' ok
                            If fctOKMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                Call fctIncludeRecord()
                            End If
                        End If

                End Select

            End If

            ' Reached only by closes that did not exit early, so vanished, unreadable and
            ' kept-open cases store no settings.
            Call subSchreibenSettings()

        Catch sqlex As SqlException
            ' Errors here are only reported; e.Cancel stays unset, so the dialog still closes.
            MessageBox.Show("SQLException")
        Catch ex As Exception
            MessageBox.Show("Exception")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the Notizen row through the command builder and mirrors it into the overview lists.
    ''' Returns True when a concurrency conflict ends with the user answering Yes, or when the save
    ''' fails, which keeps the dialog open. All other paths return False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean

        Try

            If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") Then
                ' The builder's update commands compare the original column values, so a row
                ' changed or deleted by someone else meanwhile affects no row and raises
                ' DBConcurrencyException.
                daNotizenSng.Update(dsNotizenSng, "Notizen")

                ' Each action calls subUpdateMulti with strAktion, so after DEL the note also
                ' disappears from the parent list and loses this group's link in the pool.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        Call subUpdateMulti()

                    Case "COPY"
                        Call subUpdateMulti()

                    Case "DEL"
                        Call subUpdateMulti()

                End Select
            End If

        Catch conc As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    Call fctNoIncludeMonitoring()
                Case "DEL"
                    ' The refill decides the case: no row means the note was deleted elsewhere, so
                    ' the user is told and the lists drop it through the DEL path.
                    If fctdsNotizenSngFill() = 0 Then
                        Call fctDeleteNoRecordMonitoring()
                        Call subUpdateMulti()
                    Else
                        If fctDeleteChangeRecordMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                            ' The note was changed elsewhere; the lists take the reloaded values
                            ' through the EDIT path, and a Yes keeps the dialog open on those
                            ' values.
                            Call subUpdateMulti("EDIT")
                            Return True

                        Else
                            Call subUpdateMulti("EDIT")
                        End If

                    End If
                Case "EDIT"
                    ' Same check for EDIT; after the refill bsNotizenSng shows the database
                    ' values, and those are what subUpdateMulti copies.
                    If fctdsNotizenSngFill() = 0 Then
                        Call fctEditNoRecordMonitoring()
                        Call subUpdateMulti()
                    Else
                        If fctEditChangeRecordMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                            Return True
                        Else
                            Call subUpdateMulti()
                        End If
                    End If
            End Select

        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Datenaktualisierung"

            strMessage(0) = Me.Name
            strMessage(1) = "subDatenaktualisierung"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Probleme beim Aktualisieren der Daten"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Returning True keeps the dialog open with the unsaved edits still in the row.
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Clear drops all rows and pending edits, then the same select command refills the table; the
    ''' count also goes into intAnzahlNotizen for FormClosing.
    ''' </summary>
    Public Function fctdsNotizenSngFill() As Integer

        dsNotizenSng.Clear()
        dsNotizenSng.EnforceConstraints = False
        intAnzahlNotizen = daNotizenSng.Fill(dsNotizenSng, "Notizen")
        dsNotizenSng.EnforceConstraints = True

        Return intAnzahlNotizen

    End Function

    ''' <summary>
    ''' Mirrors the note into dsDatenPool's Notizen table and, unless DirektAnzeige is set, into the
    ''' parent form's note list; a non-empty strWert replaces strAktion, so FormClosing can pass
    ''' "DEL" for a vanished note and the concurrency handling "EDIT".
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")

        Dim strAction As String
        Try

            If NotizenSng_DirektAnzeige Then
                Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                dvNotizen.Sort = "NotizenIdent"
                ' Find needs the Sort on NotizenIdent and returns -1 when the note is not in the
                ' pool. A vanished note has no row, so nothing is looked up.
                Dim intRowNo As Integer = If(bsNotizenSng.Count = 0, -1, dvNotizen.Find(bsNotizenSng.Current("NotizenIdent")))

                If intRowNo <> -1 Then
                    dvNotizen(intRowNo).BeginEdit()
                    dvNotizen(intRowNo)("Kurznotiz") = bsNotizenSng.Current("Kurznotiz") 'ändert den Wert
                    dvNotizen(intRowNo).EndEdit()
                End If

                ' AcceptChanges commits the edit in the pool table and leaves its rows Unchanged.
                dsDatenPool.Tables("Notizen").AcceptChanges()
            Else
                ' Example: strAktion "EDIT" with strWert "DEL" takes the DEL branch; an empty
                ' strWert keeps "EDIT".
                strAction = IIf(strWert.Length > 0, strWert, strAktion)

                Select Case strAction

                    Case "NEW", "COPY"
                        ' The target is the note list of the parent form for the group; the three
                        ' forms are reached through their default instances.
                        Dim tabNotizenMulti As System.Data.DataTable = Nothing
                        Select Case strGruppe
                            Case "Artikel"
                                tabNotizenMulti = frmArtikelSng.dsNotizenMultiArtikel.Tables("Notizen")
                            Case "Adresse"
                                tabNotizenMulti = frmAdressenSng.dsNotizenMultiAdresse.Tables("Notizen")
                            Case "Lieferant"
                                tabNotizenMulti = frmLieferantenSng.dsNotizenMultiAdresse.Tables("Notizen")
                        End Select

                        Dim rowNotizen As DataRow
                        ' The parent list row gets display numbers resolved from the idents by the
                        ' fctSearch functions, plus creation time and user.
                        rowNotizen = tabNotizenMulti.NewRow
                        With rowNotizen
                            .Item("NotizenIdent") = bsNotizenSng.Current("NotizenIdent")
                            .Item("AllgemeinIdent") = intAllgemeinIdent

                            .Item("AdressenNummer") = fctSearchAdressenIdent(bsNotizenSng.Current("AdressenIdent"))
                            .Item("ArtikelNummer") = fctSearchArtikelIdent(bsNotizenSng.Current("ArtikelIdent"))
                            .Item("LieferantenNummer") = fctSearchLieferantenIdent(bsNotizenSng.Current("LieferantenIdent"))

                            .Item("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                            .Item("DatenAnlageAm") = DateTime.Now
                            .Item("DatenAnlageVon") = fctUserName()
                        End With
                        tabNotizenMulti.Rows.Add(rowNotizen)
                        rowNotizen.EndEdit()   ' RowUpdate


                        ' The pool row is added through DataView.AddNew and committed by EndEdit;
                        ' a DBNull ident is stored as 0 with an empty number, as for an unlinked
                        ' group.
                        Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                        Dim drv As DataRowView = dvNotizen.AddNew
                        With drv
                            .Item("NotizenIdent") = bsNotizenSng.Current("NotizenIdent")
                            If IsDBNull(bsNotizenSng.Current("ArtikelIdent")) Then
                                drv.Item("ArtikelIdent") = 0
                                drv.Item("ArtikelNummer") = ""
                            Else
                                drv.Item("ArtikelIdent") = bsNotizenSng.Current("ArtikelIdent")
                                drv.Item("ArtikelNummer") = fctSearchArtikelIdent(bsNotizenSng.Current("ArtikelIdent"))
                            End If
                            If IsDBNull(bsNotizenSng.Current("AdressenIdent")) Then
                                drv.Item("AdressenIdent") = 0
                                drv.Item("AdressenNummer") = ""
                            Else
                                drv.Item("AdressenIdent") = bsNotizenSng.Current("AdressenIdent")
                                drv.Item("AdressenNummer") = fctSearchAdressenIdent(bsNotizenSng.Current("AdressenIdent"))
                            End If
                            If IsDBNull(bsNotizenSng.Current("LieferantenIdent")) Then
                                drv.Item("LieferantenIdent") = 0
                                drv.Item("LieferantenNummer") = ""
                            Else
                                drv.Item("LieferantenIdent") = bsNotizenSng.Current("LieferantenIdent")
                                drv.Item("LieferantenNummer") = fctSearchLieferantenIdent(bsNotizenSng.Current("LieferantenIdent"))
                            End If
                            drv.Item("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                            ' In the pool the creation date is stored as text in "yyyy.MM.dd"
                            ' form, while the parent list row got a DateTime.
                            drv.Item("DatenAnlageAm") = Date.Now.ToString("yyyy.MM.dd")
                            .EndEdit()
                        End With
                        dsDatenPool.Tables("Notizen").AcceptChanges()

                    Case "EDIT"
                        ' The parent form's binding source must have this note as its Current row,
                        ' because the values are written into whatever row is current there.
                        Dim drvMulti As DataRowView = Nothing
                        Select Case strGruppe
                            Case "Artikel"
                                drvMulti = DirectCast(frmArtikelSng.bsNotizenMultiArtikel.Current, DataRowView)
                            Case "Adresse"
                                drvMulti = DirectCast(frmAdressenSng.bsNotizenMultiAdresse.Current, DataRowView)
                            Case "Lieferant"
                                drvMulti = DirectCast(frmLieferantenSng.bsNotizenMultiAdresse.Current, DataRowView)
                        End Select

                        With drvMulti
                            .Item("AdressenNummer") = fctSearchAdressenIdent(bsNotizenSng.Current("AdressenIdent"))
                            .Item("ArtikelNummer") = fctSearchArtikelIdent(bsNotizenSng.Current("ArtikelIdent"))
                            .Item("LieferantenNummer") = fctSearchLieferantenIdent(bsNotizenSng.Current("LieferantenIdent"))
                            .Item("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                            .EndEdit()
                        End With

                        Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                        dvNotizen.Sort = "NotizenIdent"
                        ' Find requires the Sort on NotizenIdent and returns -1 when the pool has
                        ' no such note, in which case only the parent list is updated.
                        Dim intRowNo As Integer = dvNotizen.Find(bsNotizenSng.Current("NotizenIdent"))
                        If intRowNo <> -1 Then
                            dvNotizen(intRowNo).BeginEdit()
                            If IsDBNull(bsNotizenSng.Current("ArtikelIdent")) Then
                                dvNotizen(intRowNo)("ArtikelIdent") = 0
                                dvNotizen(intRowNo)("ArtikelNummer") = ""
                            Else
                                dvNotizen(intRowNo)("ArtikelIdent") = bsNotizenSng.Current("ArtikelIdent")
                                dvNotizen(intRowNo)("ArtikelNummer") = fctSearchArtikelIdent(bsNotizenSng.Current("ArtikelIdent"))
                            End If
                            If IsDBNull(bsNotizenSng.Current("AdressenIdent")) Then
                                dvNotizen(intRowNo)("AdressenIdent") = 0
                                dvNotizen(intRowNo)("AdressenNummer") = ""
                            Else
                                dvNotizen(intRowNo)("AdressenIdent") = bsNotizenSng.Current("AdressenIdent")
                                dvNotizen(intRowNo)("AdressenNummer") = fctSearchAdressenIdent(bsNotizenSng.Current("AdressenIdent"))
                            End If
                            If IsDBNull(bsNotizenSng.Current("LieferantenIdent")) Then
                                dvNotizen(intRowNo)("LieferantenIdent") = 0
                                dvNotizen(intRowNo)("LieferantenNummer") = ""
                            Else
                                dvNotizen(intRowNo)("LieferantenIdent") = bsNotizenSng.Current("LieferantenIdent")
                                dvNotizen(intRowNo)("LieferantenNummer") = fctSearchLieferantenIdent(bsNotizenSng.Current("LieferantenIdent"))
                            End If
                            dvNotizen(intRowNo)("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")  'ändert den Wert
                            dvNotizen(intRowNo).EndEdit()
                        End If

                        dsDatenPool.Tables("Notizen").AcceptChanges()

                    ' Same rule as EDIT: the parent's current row is removed, then MovePrevious
                    ' selects the row before it.
                    Case "DEL"
                        Select Case strGruppe
                            Case "Artikel"
                                frmArtikelSng.bsNotizenMultiArtikel.RemoveCurrent()
                                frmArtikelSng.bsNotizenMultiArtikel.EndEdit()
                                frmArtikelSng.bsNotizenMultiArtikel.MovePrevious()
                            Case "Adresse"
                                frmAdressenSng.bsNotizenMultiAdresse.RemoveCurrent()
                                frmAdressenSng.bsNotizenMultiAdresse.EndEdit()
                                frmAdressenSng.bsNotizenMultiAdresse.MovePrevious()
                            Case "Lieferant"
                                frmLieferantenSng.bsNotizenMultiAdresse.RemoveCurrent()
                                frmLieferantenSng.bsNotizenMultiAdresse.EndEdit()
                                frmLieferantenSng.bsNotizenMultiAdresse.MovePrevious()
                        End Select

                        Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                        dvNotizen.Sort = "NotizenIdent"
                        ' The lookup uses intNotizenIdent, not the bound row, so it also works
                        ' when bsNotizenSng has no row, as for a vanished note.
                        Dim intRowNo As Integer = dvNotizen.Find(intNotizenIdent)
                        If intRowNo <> -1 Then
                            dvNotizen(intRowNo).BeginEdit()
                            Select Case strGruppe
                                Case "Artikel"
                                    dvNotizen(intRowNo)("ArtikelNummer") = ""
                                    dvNotizen(intRowNo)("ArtikelIdent") = 0
                                Case "Adresse"
                                    dvNotizen(intRowNo)("AdressenNummer") = ""
                                    dvNotizen(intRowNo)("AdressenIdent") = 0
                                Case "Lieferant"
                                    dvNotizen(intRowNo)("LieferantenNummer") = ""
                                    dvNotizen(intRowNo)("LieferantenIdent") = 0
                            End Select
                            dvNotizen(intRowNo).EndEdit()
                            ' A pool row linked to no group is deleted; for example a note linked
                            ' to article 5 only has all three idents at 0 after this, while one
                            ' still linked to address 12 stays with its article link cleared.
                            If dvNotizen(intRowNo)("ArtikelIdent") = 0 And dvNotizen(intRowNo)("AdressenIdent") = 0 And dvNotizen(intRowNo)("LieferantenIdent") = 0 Then
                                dvNotizen(intRowNo).Delete()
                            End If
                        End If
                        dsDatenPool.Tables("Notizen").AcceptChanges()
                End Select
            End If
        Catch ex As Exception
            Dim strMessage(4) As String
            Dim strTitel As String

            strTitel = "Update Übersicht"

            strMessage(0) = Me.Name
            strMessage(1) = "subAktionUpdateMulti"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Update der Records in Datenübersicht"

            Call fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a new or copied note through usp_IdentityNewNotizen using the values in the bound
    ''' row, takes the new identity from the output parameter and mirrors the note into the lists.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean

        Try
            con.ConnectionString = strConnectionString

            ' This local cmd hides the field, so the adapter's select command and its
            ' @NotizenIdent stay as they are.
            Dim cmd As New SqlCommand
            cmd.Connection = Me.con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewNotizen"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = bsNotizenSng.Current("AdressenIdent")
                .Add("@ArtikelIdent", SqlDbType.Int).Value = bsNotizenSng.Current("ArtikelIdent")
                .Add("@LieferantenIdent", SqlDbType.Int).Value = bsNotizenSng.Current("LieferantenIdent")
                .Add("@Kurznotiz", SqlDbType.VarChar, 100).Value = bsNotizenSng.Current("Kurznotiz")
                .Add("@Notiz", SqlDbType.Text).Value = bsNotizenSng.Current("Notiz")

                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()

            ' The identity goes into the row and into intNotizenIdent, so that subUpdateMulti's
            ' NEW/COPY path copies the new ident into both lists.
            bsNotizenSng.Current("NotizenIdent") = cmd.Parameters("@identity").Value
            intNotizenIdent = CInt(cmd.Parameters("@identity").Value)

            Call subUpdateMulti()


            ' True only on success; after an error the function falls through to False, and
            ' Finally closes the connection either way.
            Return True

        Catch ex As Exception
            Dim strMessage(4) As String

            strMessage(0) = Me.Name
            strMessage(1) = "fctIncludeRecord"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Anlegen eines Datensatzes nicht möglich"

            Call fctShowMessageError(strMessage, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        Finally
            con.Close()
        End Try

    End Function

    ''' <summary>
    ''' Restores size, location and splitter position stored under the "frmNotizenSng_" keys.
    ''' </summary>
    Public Sub subLesenSettings()

        Dim strMsgArray() As String
        Dim strSubKey As String

        ' Abrufen der Einstellungen aus der Registry
        Try

            ' An empty stored size, never saved or reset to 0,0, keeps the designer's size and
            ' location.
            If Not fctReadSize("frmNotizenSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmNotizenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmNotizenSng_Location", "A"c, Nothing)
                ' A stored splitter distance of 0 counts as not stored and keeps the current
                ' value.
                scRefWv.SplitterDistance = If(fctReadInt32("frmNotizenSng_scRefWv_SD", "A"c, Nothing) = 0, scRefWv.SplitterDistance, fctReadInt32("frmNotizenSng_scRefWv_SD", "A"c, Nothing))
            End If

        Catch ex As Exception
            strSubKey = "Einstellungen"

            strMsgArray = New String(4) {}
            strMsgArray(0) = Me.Name
            strMsgArray(1) = "subLesenSettings"
            strMsgArray(2) = Err.Number
            strMsgArray(3) = Err.Description
            strMsgArray(4) = "Einstellungen für das Frame lassen sich nicht lesen"

            Call fctShowMessageError(strMsgArray, strSubKey, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' The stored size becomes 0,0, so the next Load skips restoring, and bolSizeReset
            ' keeps this close from saving the settings again.
            subWriteSize("frmNotizenSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Stores size, location and splitter position under the same keys that subLesenSettings reads.
    ''' </summary>
    Public Sub subSchreibenSettings()

        Dim strMsgArray() As String
        Dim strSubKey As String

        ' schreiben der Einstellungen in die Registry
        Try
            If bolSizeReset Then Exit Sub  ' Settings wurden zurückgesetzt, also nicht abspeichern

            subWriteSize("frmNotizenSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmNotizenSng_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmNotizenSng_scRefWv_SD", scRefWv.SplitterDistance, "A"c, Nothing)
        Catch ex As Exception
            strSubKey = "Einstellungen"

            strMsgArray = New String(4) {}
            strMsgArray(0) = Me.Name
            strMsgArray(1) = "subSchreibenSettings"
            strMsgArray(2) = Err.Number
            strMsgArray(3) = Err.Description
            strMsgArray(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

            Call fctShowMessageError(strMsgArray, strSubKey, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' A right click opens the address search; on OK the chosen ident goes into SelectedValue and
    ''' through its binding into the note row, just like a pick from the list; Using disposes the
    ''' dialog.
    ''' </summary>
    Private Sub cbAdressennummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbAdressennummer.MouseDown
        If e.Button = MouseButtons.Right Then
            Try
                Using Search As New frmAdressenSMMulti
                    If Search.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        cbAdressennummer.SelectedValue = Search.AdressIdent
                    End If

                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbAdressennummer_MouseDown")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same right-click search for suppliers, returning LieferantenSMMulti_LieferantenIdent.
    ''' </summary>
    Private Sub cbLieferantennummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbLieferantennummer.MouseDown
        If e.Button = MouseButtons.Right Then
            Try
                Using Search As New frmLieferantenSMMulti
                    If Search.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        cbLieferantennummer.SelectedValue = Search.LieferantenSMMulti_LieferantenIdent
                    End If

                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbLieferantennummer_MouseDown")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same right-click search for articles, returning ArtikelSMMulti_ArtikelIdent.
    ''' </summary>
    Private Sub cbArtikelnummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbArtikelnummer.MouseDown
        If e.Button = MouseButtons.Right Then
            Try
                Using Search As New frmArtikelSMMulti
                    If Search.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        cbArtikelnummer.SelectedValue = Search.ArtikelSMMulti_ArtikelIdent
                    End If

                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbArtikelnummer_MouseDown")
            End Try
        End If
    End Sub

End Class
