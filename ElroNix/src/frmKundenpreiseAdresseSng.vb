' Shows, creates, copies or flags for deletion one customer price that ties an address to an
' article, and mirrors the result into the price list of the calling address or article form. The
' caller sets the KundenpreiseSng_* properties before showing the form. Load copies them into
' fields, reads the price row and the article's variants by stored procedure, binds every control
' to one BindingSource and prepares the row for the action. Existing rows are saved through the
' data adapter and its command builder, while new and copied ones go through an insert procedure
' that returns the new ident. FormClosing uses strAktion and strClose to decide whether to ask,
' validate and save, and subUpdateMulti then adds, changes or removes the matching row in the
' parent list. Option Compare Text makes the string comparisons on actions and groups, including
' Select Case, case-insensitive.
Option Compare Text

Partial Public Class frmKundenpreiseAdresseSng

#Region "Deklarationen"

    ''' <summary>
    ''' Adapter for the single price row. Its select command, built in subDBZugriff, keeps the ident
    ''' read at load, so fctdsKundenpreiseAdresseSngFill can refill with it; its command builder
    ''' supplies the statements that Update uses.
    ''' </summary>
    Dim daKundenpreiseSng As SqlClient.SqlDataAdapter
    Dim dsKundenpreiseSng As DataSet
    ''' <summary>
    ''' Created once in subDatenBindung over the Kundenpreise table. Its Current row view is what
    ''' every handler reads and writes, so it must exist before subDoAction and the date handlers
    ''' run.
    ''' </summary>
    Dim bsKundenPreiseSng As BindingSource
    ''' <summary>
    ''' Each loader reassigns these shared command, connection and builder fields, so they hold only
    ''' the objects made last.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommand
    Dim cmb As SqlClient.SqlCommandBuilder
    Dim con As SqlClient.SqlConnection

    ''' <summary>
    ''' Adapter and DataSet for the variant list of the chosen article. Both are replaced on every
    ''' article change, so any view over the old table has to be rebuilt.
    ''' </summary>
    Dim daKundenpreiseAdresseSng As SqlClient.SqlDataAdapter
    Dim dsKundenpreiseAdresseSng As DataSet

    ''' <summary>
    ''' Rows read for the price ident: positive when found, 0 when none, -1 when the read failed.
    ''' Shown and FormClosing branch on this value.
    ''' </summary>
    Private intAnzahlKundenPreise As Integer
    Private intAnzahlKundenPreiseAdresse As Integer
    ''' <summary>
    ''' Action copied from the property at load: NEW, EDIT, DEL or COPY. Any other value is titled
    ''' like EDIT and takes no branch in subDoAction or FormClosing.
    ''' </summary>
    Private strAktion As String
    ''' <summary>
    ''' "Adresse" or "Artikel": which side of the price the calling form fixes and which side the
    ''' user picks.
    ''' </summary>
    Private strGruppe As String
    ''' <summary>
    ''' Ident of the fixed address or article, which subDoAction writes into the new row for NEW.
    ''' </summary>
    Private intAllgemeinIdent As Integer
    ''' <summary>
    ''' Price ident used as the select parameter. After an insert it takes the new identity, so
    ''' subUpdateMulti can find the row in the parent list.
    ''' </summary>
    Private intKundenPreisIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Tells FormClosing which button closed the form. It starts as CANCEL, so closing the form any
    ''' other way counts as cancel.
    ''' </summary>
    Private strClose As String = "CANCEL"
    ''' <summary>
    ''' View over the variant table. It is rebuilt on every binding because the table behind it gets
    ''' replaced.
    ''' </summary>
    Private dvQualID1 As DataView
    ''' <summary>
    ''' Set when the stored window settings could not be read. Closing then does not write them
    ''' back, and the next start uses the designer size.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' Stays 0 until Load has bound and prepared the row, so the article combo's change handler
    ''' ignores selections raised during setup. It becomes 1 at the end of Load.
    ''' </summary>
    Private intStart As Integer = 0


    Private _KundenpreiseSng_KundenpreisIdent As Integer
    Private _KundenpreiseSng_AllgemeinIdent As Integer
    Private _KundenpreiseSng_ArtikelIdent As Integer
    Private _KundenpreiseSng_Gruppe As String
    Private _KundenpreiseSng_Aktion As String
    Private _KundenpreiseSng_Adressennummer As String
    Private _KundenpreiseSng_Adresse As String
    Private _KundenpreiseSng_Adresse2 As String
    Private _KundenpreiseSng_Artikelnummer As String
    Private _KundenpreiseSng_ArtikelBezeichnung1 As String
    Private _KundenpreiseSng_ArtikelBezeichnung2 As String
    Private _KundenpreiseSng_VKMe As Int16

#End Region

#Region "Propertys"

    ''' <summary>
    ''' The caller fills these properties before showing the form. Load reads Aktion, Gruppe and
    ''' both idents once, so changing them later has no effect on this form.
    ''' </summary>
    Public Property KundenpreiseSng_KundenpreisIdent() As Integer
        Get
            Return _KundenpreiseSng_KundenpreisIdent
        End Get
        Set(ByVal value As Integer)
            _KundenpreiseSng_KundenpreisIdent = value
        End Set
    End Property

    Public Property KundenpreiseSng_AllgemeinIdent() As Integer
        Get
            Return _KundenpreiseSng_AllgemeinIdent
        End Get
        Set(ByVal value As Integer)
            _KundenpreiseSng_AllgemeinIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Used only to load the variant list at load time. A later article choice reloads the variants
    ''' from the combo's value instead.
    ''' </summary>
    Public Property KundenpreiseSng_ArtikelIdent() As Integer
        Get
            Return _KundenpreiseSng_ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _KundenpreiseSng_ArtikelIdent = value
        End Set
    End Property

    Public Property KundenpreiseSng_Gruppe() As String
        Get
            Return _KundenpreiseSng_Gruppe
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Gruppe = value
        End Set
    End Property

    Public Property KundenpreiseSng_Aktion() As String
        Get
            Return _KundenpreiseSng_Aktion
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Aktion = value
        End Set
    End Property

    ''' <summary>
    ''' For NEW in the Adresse group, this value together with Adresse and Adresse2 forms the free
    ''' text shown on the fixed side. The article texts serve the same purpose in the Artikel group.
    ''' </summary>
    Public Property KundenpreiseSng_Adressennummer() As String
        Get
            Return _KundenpreiseSng_Adressennummer
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Adressennummer = value
        End Set
    End Property
    Public Property KundenpreiseSng_Artikelnummer() As String
        Get
            Return _KundenpreiseSng_Artikelnummer
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Artikelnummer = value
        End Set
    End Property
    Public Property KundenpreiseSng_Adresse() As String
        Get
            Return _KundenpreiseSng_Adresse
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Adresse = value
        End Set
    End Property
    Public Property KundenpreiseSng_Adresse2() As String
        Get
            Return _KundenpreiseSng_Adresse2
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_Adresse2 = value
        End Set
    End Property
    Public Property KundenpreiseSng_ArtikelBezeichnung1() As String
        Get
            Return _KundenpreiseSng_ArtikelBezeichnung1
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_ArtikelBezeichnung1 = value
        End Set
    End Property
    Public Property KundenpreiseSng_ArtikelBezeichnung2() As String
        Get
            Return _KundenpreiseSng_ArtikelBezeichnung2
        End Get
        Set(ByVal value As String)
            _KundenpreiseSng_ArtikelBezeichnung2 = value
        End Set
    End Property
    Public Property KundenpreiseSng_VKMe() As Int16
        Get
            Return _KundenpreiseSng_VKMe
        End Get
        Set(ByVal value As Int16)
            _KundenpreiseSng_VKMe = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Laden des Forms
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmKundenPreise_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Laden der Fenster-Einstellungen
        subLesenSettings()

        'Lesen der Startwerte
        subLesenStartwerte()

        'Datenbankzugriff
        subDBZugriff()

        'Datenbindung
        subDatenBindung()

        'Aktion durchführen
        subDoAction()

        'Datums-Konvertierung
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue
        ' The pickers follow the text boxes only when a date is stored. Setting Value raises the
        ' ValueChanged handlers, which write the same date back into the current row. For a new
        ' price the field is DBNull, IsDate fails and the pickers keep their default.
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue

        'Panel für QualID's invisible schalten
        If Not modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing) And _
            Not modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing) Then
            ' When neither variant attribute is active, the whole panel is hidden. Otherwise each
            ' half of the split container collapses on its own setting, so a single active
            ' attribute leaves one field visible.
            panQualID.Visible = False
        Else
            ' Both labels take their captions from settings, whether or not the matching half is
            ' collapsed.
            lblQualID1.Text = modSettings.fctReadString("StrgLagerQualID1Name", "S", Nothing)
            lblQualID2.Text = modSettings.fctReadString("StrgLagerQualID2Name", "S", Nothing)

            scQualID1__QualID2.Panel1Collapsed = Not modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
            scQualID1__QualID2.Panel2Collapsed = Not modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)
        End If

        'Darstellung der Felder
        subControlStyle(Me, False, IIf(strAktion = "DEL" Or strAktion = "EDIT", True, False))

        'Icon neu laden, da in VS nicht gesetzt
        Me.Icon = My.Resources.Coin1

        'Felder invisible schalten
        If Not modSettings.subReadBoolean("StrgGueltigVonAktivKP", "S", Nothing) And _
            Not modSettings.subReadBoolean("StrgGueltigBisAktivKP", "S", Nothing) Then
            ' Same pattern for the validity dates: hide both when neither is active, otherwise
            ' collapse only the inactive half.
            scGueltigVon__GueltigBis.Visible = False
        Else
            If Not modSettings.subReadBoolean("StrgGueltigVonAktivKP", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel1Collapsed = True
            End If

            If Not modSettings.subReadBoolean("StrgGueltigBisAktivKP", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel2Collapsed = True
            End If
        End If

        ' From here on the article combo's SelectedIndexChanged handler reacts. Selections made
        ' above by subDatenBindung and subDoAction happened while it was still 0.
        intStart = 1

        'Anzahl Dezimale
        nbKundenpreis.Decimale = modSettings.fctReadByte("DefAnzDezPreisNetto", "S", Nothing)
        ' The price uses the net-price decimal setting and the quantity limit uses the
        ' stock-quantity setting.
        nbMengeBis.Decimale = modSettings.fctReadByte("DefAnzDezBestandMenge", "S", Nothing)

        'ComboBox bei DropDownList deaktivieren
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        ' The unit follows the chosen article through cbArtikelnummer's handler, so this combo
        ' only displays it.
        cbMe.Enabled = False

    End Sub

    ''' <summary>
    ''' After Show-Event: Schließen, wenn kein Datensatz vorhanden ist, und Setzen des Fokus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Wenn Aktion &lt;&gt; NEW und kein Kundenpreis gelesen wurde, wird das Formular geschlossen.
    ''' </remarks>
    Private Sub frmKundenPreiseSng_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        'Prüfen ob Datensätze vorhanden sind
        If intAnzahlKundenPreise <= 0 And Not strAktion = "NEW" Then
            ' The select returned no row for the given ident, or the read failed (-1). Closing
            ' runs FormClosing, whose first branch handles this case.
            Me.Close()
        End If

        ' Each Focus call moves input focus, so only the last call that runs keeps it. The group
        ' branch below, and the DEL branch after it, decide the final control.
        nbMengeBis.Focus()
        nbKundenpreis.Focus()
        nbMengeBis.Focus()
        cbQualID1.Focus()

        'Kontrolle Gruppe um Fokus zu setzen
        If strGruppe = "Artikel" Then
            ' Shown runs after Load, so this overrides what subDoAction set for NEW. The fixed
            ' side (the article here, the address in the other branch) ends up disabled and in
            ' Simple style for every action. Any group other than Artikel takes the else branch.
            cbAdressennummer.Focus()
            cbArtikelnummer.Enabled = False
            cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
        Else
            cbArtikelnummer.Focus()
            cbAdressennummer.Enabled = False
            cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
        End If


        If strAktion = "DEL" Then
            ' For DEL, focus ends on the cancel button and replaces the focus set above.
            btnAbbrechen.Focus()
        End If

    End Sub

#Region "Allgemeine Subs/Funktions"

    ''' <summary>
    ''' Lesen der übergebenen Startwerte
    ''' </summary>
    ''' <remarks>Lesen folgender Properties:
    ''' Aktion
    ''' Gruppe
    ''' Kundenpreis Ident
    ''' Allgemein   Ident
    ''' </remarks>
    Public Sub subLesenStartwerte()
        ' Must run before subDBZugriff, which uses intKundenPreisIdent, and before subDoAction,
        ' which branches on both strings.
        Try

            'Setzen der Startwerte
            strAktion = KundenpreiseSng_Aktion
            strGruppe = KundenpreiseSng_Gruppe
            intKundenPreisIdent = KundenpreiseSng_KundenpreisIdent
            intAllgemeinIdent = KundenpreiseSng_AllgemeinIdent

            Dim strTitelPreise As String = Nothing
            ' Any group other than Adresse gets the article title.
            If strGruppe = "Adresse" Then
                strTitelPreise = "Kundenpreis (über Adresse)"
            Else
                strTitelPreise = "Kundenpreis (über Artikel)"
            End If

            ' EDIT and any unknown action both get the "anzeigen" title.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strTitelPreise & " neu anlegen"

                Case "DEL"
                    Me.Text = strTitelPreise & " - löschen"

                Case "COPY"
                    Me.Text = strTitelPreise & " - kopieren"

                Case "EDIT"
                    Me.Text = strTitelPreise & " - anzeigen"

                Case Else
                    Me.Text = strTitelPreise & " - anzeigen"
            End Select

        Catch ex As Exception
            ' The error details go to fctShowMessageError as five entries: form name, method,
            ' error number, description and a text. Every catch in this form follows the same
            ' pattern.
            Dim strMsgTitle = "Start-Parameter"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subLesenStartwerte"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler bei der Startwert-Übergabe"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Durchführung der entsprechenden Aktion bei Start
    ''' </summary>
    ''' <remarks>Verknüpfungen zu anderen Prozeduren !!! </remarks>
    Public Sub subDoAction()
        ' The side fixed by the caller is locked for every action. For NEW, it is re-enabled below
        ' only to show its free text.
        Select Case strGruppe
            Case "Adresse"
                cbAdressennummer.Enabled = False

            Case "Artikel"
                cbArtikelnummer.Enabled = False

        End Select

        Select Case strAktion
            ' EDIT and COPY leave the loaded row as it is. For COPY, FormClosing later inserts
            ' those values as a new record through fctIncludeRecord.
            Case "EDIT"


            Case "NEW"
                ' AddNew appends a row to the Kundenpreise table and makes it Current, so every
                ' Current assignment below fills that new row.
                bsKundenPreiseSng.AddNew()
                Select Case strGruppe
                    Case "Adresse"
                        ' The side the user picks starts at the first list entry with ident 0.
                        ' fctValidierung rejects 0 until a real choice is made.
                        cbArtikelnummer.SelectedIndex = 0
                        bsKundenPreiseSng.Current("ArtikelIdent") = 0
                        ' The fixed side takes the ident passed in by the caller.
                        bsKundenPreiseSng.Current("AdressenIdent") = intAllgemeinIdent

                        ' The fixed side is unbound and shows free text built from the passed
                        ' properties. Trim only strips the ends, so Adresse "Alpha", an empty
                        ' Adresse2 and number "100" give "Alpha  / 100" with two inner spaces.
                        ' Under Mono a cleared binding still takes the (empty) value when the
                        ' control is validated, so this one is left out of validation.
                        cbAdressennummer.DataBindings.Clear()
                        cbAdressennummer.CausesValidation = False
                        cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
                        cbAdressennummer.Text = (KundenpreiseSng_Adresse & " " & _
                                                    KundenpreiseSng_Adresse2 & " / " & _
                                                   KundenpreiseSng_Adressennummer).Trim
                        cbAdressennummer.Enabled = True

                    Case "Artikel"
                        ' Mirror of the address branch for the Artikel group, except that
                        ' CausesValidation stays on for this combo.
                        cbAdressennummer.SelectedIndex = 0
                        bsKundenPreiseSng.Current("AdressenIdent") = 0
                        bsKundenPreiseSng.Current("ArtikelIdent") = intAllgemeinIdent

                        cbArtikelnummer.DataBindings.Clear()
                        cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
                        cbArtikelnummer.Text = (KundenpreiseSng_ArtikelBezeichnung1 & " " & _
                                                  KundenpreiseSng_ArtikelBezeichnung2 & " / " & _
                                                  KundenpreiseSng_Artikelnummer).Trim
                        cbArtikelnummer.Enabled = True
                End Select

                ' Both the control text and the row value are set. The text uses a comma as
                ' decimal separator. A MengeBis of 0 means no upper quantity limit: subUpdateMulti
                ' shows it as "für alle weiteren" and fctIncludeRecord sends 0.
                nbMengeBis.Text = "0,000"
                bsKundenPreiseSng.Current("MengeBis") = 0
                nbKundenpreis.Text = "0,0000"
                bsKundenPreiseSng.Current("KundenPreis") = 0
                ' The delete flags and the lock start as False rather than DBNull, so the insert
                ' parameters and the Aktiv calculation get real values.
                bsKundenPreiseSng.Current("DelFlagAdressenIdent") = False
                bsKundenPreiseSng.Current("DelFlagArtikelIdent") = False
                bsKundenPreiseSng.Current("Sperre") = False

                ' Unit and variant start at their first entries. The unit is replaced as soon as
                ' the user picks an article.
                cbMe.SelectedIndex = 0
                cbQualID1.SelectedIndex = 0

            Case "DEL"
                ' With no row loaded (ident not found), there is nothing to flag; Shown then
                ' closes the form.
                If bsKundenPreiseSng.Current Is Nothing Then Exit Select
                Select Case strGruppe
                    Case "Adresse"
                        ' Deletion only sets the flag for the side the form was opened from. The
                        ' row stays in the table, and saving writes the flag through Update.
                        bsKundenPreiseSng.Current("DelFlagAdressenIdent") = True
                    Case "Artikel"
                        bsKundenPreiseSng.Current("DelFlagArtikelIdent") = True
                End Select
                ' EndEdit commits the flag into the DataRow, so fctHatGeaendert sees a change when
                ' the form closes.
                bsKundenPreiseSng.EndEdit()
            Case "COPY"

        End Select

    End Sub

    ''' <summary>
    ''' Erstellen der DB-Verbindung und füllen der DS
    ''' </summary>
    ''' <remarks>Achtung Abfrage greift auf die Stored Procedure usp_SelectKundenPreiseSng zurück, geändert am: 06.01.13</remarks>
    Sub subDBZugriff()
        ' Depends on intKundenPreisIdent from subLesenStartwerte.
        Try
            'Create connection.
            Dim strConnectionString As String = modDB.strConnectionString

            ' The connection is not opened here. Fill opens a closed connection itself and closes
            ' it again afterwards.
            con = New SqlClient.SqlConnection

            With con
                .ConnectionString = strConnectionString

            End With

            dsKundenpreiseSng = New DataSet()

            cmd = New SqlClient.SqlCommand
            With cmd
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                .CommandText = "usp_SelectKundenPreiseSng"
                With .Parameters
                    .Add("@KundenPreisIdent", SqlDbType.Int).Value = intKundenPreisIdent
                End With
            End With

            'Create a SqlDataAdapter.
            'Create the DataSet by executing the DataAdapter's FillTabele mehtode.
            With Me
                daKundenpreiseSng = New SqlClient.SqlDataAdapter(cmd)
                ' AddWithKey also loads the primary key. The command builder needs that key to
                ' generate update and delete statements.
                daKundenpreiseSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
                ' The builder generates the statements that daKundenpreiseSng.Update uses in
                ' fctDatenaktualisierung.
                cmb = New SqlClient.SqlCommandBuilder(daKundenpreiseSng)

                ' Constraints are off while filling. Turning them back on checks every row and
                ' throws if one breaks a constraint, which ends in the catch below.
                dsKundenpreiseSng.EnforceConstraints = False
                ' Fill returns the number of rows it added: 1 for a found price, 0 for none.
                .intAnzahlKundenPreise = daKundenpreiseSng.Fill(dsKundenpreiseSng, "Kundenpreise")
                ' The variants that follow are read for the article the caller passed in, not for
                ' the article stored in the row.
                dsKundenpreiseSng.EnforceConstraints = True

                'Abfragen der Preise
                subDBZugriffQualID(KundenpreiseSng_ArtikelIdent)
            End With

        Catch ex As Exception
            ' If Fill itself failed, the count is still 0 and becomes -1, so FormClosing can tell
            ' a failed read from a missing row. A failure after a successful fill keeps the
            ' positive count.
            If intAnzahlKundenPreise = 0 Then intAnzahlKundenPreise = -1
            Dim strMsgTitle = "Datenbankzugriff"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subDBZugriff"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Erstellen der DB-Verbindung und füllen der DS
    ''' </summary>
    ''' <remarks>Achtung Abfrage greift auf die Stored Procedure usp_SelectArtikelVariantenMulti_Adresse zurück</remarks>
    Sub subDBZugriffQualID(ByVal intArtikelIdent As Integer)
        Dim intAnzahlQualID As Integer
        Try
            'Create connection.
            Dim strConnectionString As String = modDB.strConnectionString

            ' Reassigns the shared con, cmd and cmb fields. The price adapter keeps the command it
            ' was given, and fctIncludeRecord later works on whichever connection con holds at
            ' that point.
            con = New SqlClient.SqlConnection

            With con
                .ConnectionString = strConnectionString

            End With

            dsKundenpreiseAdresseSng = New DataSet()

            cmd = New SqlClient.SqlCommand
            With cmd
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                ' Returns the variants of one article; each row carries the display text QualID1
                ' and the ArtikelvariantenIdent.
                .CommandText = "usp_SelectArtikelVariantenMulti_Adresse"
                With .Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                End With
            End With

            'Create a SqlDataAdapter.
            'Create the DataSet by executing the DataAdapter's FillTabele mehtode.
            daKundenpreiseAdresseSng = New SqlClient.SqlDataAdapter(cmd)
            daKundenpreiseAdresseSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            cmb = New SqlClient.SqlCommandBuilder(daKundenpreiseAdresseSng)

            dsKundenpreiseAdresseSng.EnforceConstraints = False

            ' The table is named QualID1 because subDatenBindung builds its view over that table
            ' name.
            intAnzahlQualID = daKundenpreiseAdresseSng.Fill(dsKundenpreiseAdresseSng, "QualID1")

            dsKundenpreiseAdresseSng.EnforceConstraints = True

        Catch ex As Exception
            Dim strMsgTitle = "Datenbankzugriff"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subDBZugriff"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Binden der Strukturen an die entsprechenden Controls
    ''' </summary>
    ''' <remarks>Achtung Bindung greift auf die Stored Procedure usp_SelectKundenPreiseSng zurück; geändert am 06.01.13</remarks>
    Sub subDatenBindung()

        ' This is called again on every article change, so each control's bindings are cleared
        ' before adding. A second binding on the same property throws. It needs dsKundenpreiseSng
        ' and the QualID1 table from subDBZugriff.
        Try

            ' Made once: a rebind after the article changed keeps the row that NEW added.
            If bsKundenPreiseSng Is Nothing Then
                bsKundenPreiseSng = New BindingSource
                bsKundenPreiseSng.DataSource = dsKundenpreiseSng
                bsKundenPreiseSng.DataMember = "Kundenpreise"
            End If

            ' Cleared first because a second binding on the same property throws when this runs
            ' again after an article change.
            cbAdressennummer.DataBindings.Clear()
            With cbAdressennummer
                'Combobox.Text = die zu sehende Spalte
                'Combobox.Value = die Spalte, die gefilltert werden soll. Dies ist also die Spalte, die
                'von der Tabelle geholt wird. Die Adress- bzw. IdentSng Connection!
                .BeginUpdate()
                ' DataSource, DisplayMember and ValueMember are set before the SelectedValue
                ' binding so the bound ident can be matched against the list. BeginUpdate and
                ' EndUpdate suppress redrawing while the list is replaced.
                .DataSource = dsCrossRefZusatz.Tables("NotizenAdressen")
                .DisplayMember = "Adresse"
                .ValueMember = "AdressenIdent"
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "AdressenIdent")
            End With

            ' An ident missing from the list, such as DBNull in a row not yet prepared, leaves the
            ' index at -1; the first entry is shown instead.
            If cbAdressennummer.SelectedIndex = -1 Then
                cbAdressennummer.SelectedIndex = 0
            End If

            cbArtikelnummer.DataBindings.Clear()
            With cbArtikelnummer
                .BeginUpdate()
                ' Same pattern for articles, with the list taken from the NotizenArtikel table.
                .DataSource = dsCrossRefZusatz.Tables("NotizenArtikel")
                .DisplayMember = "Artikel"
                .ValueMember = "ArtikelIdent"
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "ArtikelIdent")
            End With

            'Hier wird das SelectedIndex nach oben gesetzt, wenn selectedidx to null
            If cbArtikelnummer.SelectedIndex = -1 Then
                cbArtikelnummer.SelectedIndex = 0
            End If


            dvQualID1 = Nothing
            ' New view over the freshly loaded variant table, because subDBZugriffQualID replaced
            ' the DataSet the old view pointed to.
            dvQualID1 = New DataView(dsKundenpreiseAdresseSng.Tables("QualID1"))

            cbQualID1.DataBindings.Clear()
            With cbQualID1
                .BeginUpdate()
                .DataSource = dvQualID1
                .DisplayMember = "QualID1"
                .ValueMember = "ArtikelvariantenIdent"
                .EndUpdate()
                ' The variant is stored as an ident, while QualID2 below is free text bound
                ' directly.
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "ArtikelvariantenIdent")
            End With

            txbQualID2.DataBindings.Clear()
            txbQualID2.DataBindings.Add("Text", bsKundenPreiseSng, "QualID2")

            nbMengeBis.DataBindings.Clear()
            ' Formatting is enabled (True), so the text is parsed into the numeric column and
            ' DBNull shows as empty.
            nbMengeBis.DataBindings.Add("Text", bsKundenPreiseSng, "MengeBis", True)

            cbMe.DataBindings.Clear()
            With cbMe
                .BeginUpdate()
                ' The unit list comes from the MeVK table. The combo is disabled, so its value
                ' only changes through code.
                .DataSource = dsCrossRefArtikel.Tables("MeVK")
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "MEIdent")
            End With

            If cbMe.SelectedIndex = -1 Then
                cbMe.SelectedIndex = 0
            End If

            nbKundenpreis.DataBindings.Clear()
            nbKundenpreis.DataBindings.Add("Text", bsKundenPreiseSng, "Kundenpreis", True)

            dtxbGueltigVon.DataBindings.Clear()
            ' The date text boxes bind through their DBValue property, which the picker handlers
            ' and Load also use.
            dtxbGueltigVon.DataBindings.Add("DBValue", bsKundenPreiseSng, "GueltigVon", True)

            dtxbGueltigBis.DataBindings.Clear()
            dtxbGueltigBis.DataBindings.Add("DBValue", bsKundenPreiseSng, "GueltigBis", True)

            chbSperre.DataBindings.Clear()
            chbSperre.DataBindings.Add("Checked", bsKundenPreiseSng, "Sperre")

            _10txbBemerkung.DataBindings.Clear()
            _10txbBemerkung.DataBindings.Add("Text", bsKundenPreiseSng, "Bemerkung")

        Catch ex As Exception
            Dim strMsgTitle = "Datenbindung"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subDatenbindung"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Datenbindung nicht möglich"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Create  button click code to merge form with changes
    ''' </summary> 
    ''' <remarks>  </remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The buttons only set strClose and close. FormClosing does all checking and saving, and
        ' can keep the form open through e.Cancel.
        strClose = "OK"
        Me.Close()
    End Sub
    ''' <summary>
    ''' Create abbrechen button click code 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validierung aller Eingaben vor dem Speichern
    ''' </summary>
    ''' <remarks></remarks>
    Public Function fctValidierung(ByVal VonWem As Object) As Boolean

        ' Returns True when an entry is rejected, after showing a message and focusing the field.
        ' It returns False otherwise, including for DEL and after a reported error. Callers keep
        ' the form open on True.
        Try
            If strAktion <> "DEL" Then

                'Prüfung Leereinträge
                If strGruppe = "Adresse" Then
                    ' SelectedValue of 0 or Nothing counts as empty, because VB compares Nothing
                    ' as 0. The Adresse group checks the article and every other group checks the
                    ' address.
                    If cbArtikelnummer.SelectedValue = 0 Then
                        MessageBox.Show("Die Artikelbez. bzw. -Nummer darf nicht leer sein!" & vbCrLf & vbCrLf & _
                                 "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbArtikelnummer.Focus()
                        Return True
                    End If
                Else
                    If cbAdressennummer.SelectedValue = 0 Then
                        MessageBox.Show("Die Adressenbez. bzw. -Nummer darf nicht leer sein!" & vbCrLf & vbCrLf & _
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cbAdressennummer.Focus()
                        Return True
                    End If
                End If

                ' A unit is needed for all actions except DEL.
                If cbMe.SelectedValue = 0 Then
                    MessageBox.Show("Die Mengeneinheit darf nicht leer sein!" & vbCrLf & vbCrLf & _
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Mengeneinheit", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbMe.Focus()
                    Return True
                End If

                ' The text is converted to a number for the comparison, so "0,0000" counts as zero
                ' and is rejected. Text that cannot be converted throws, and the catch reports it;
                ' the function then returns False. Negative prices are not checked.
                If nbKundenpreis.Text = 0 Then
                    MessageBox.Show("Kundenpreis darf nicht 0 sein!" & vbCrLf & vbCrLf & _
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Kundenpreis", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                    nbKundenpreis.Focus()
                    Return True
                End If

            End If


        Catch ex As Exception
            Dim strMsgTitle = "Validierung"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subValidierung"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler bei der Validierung"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Prüfen und Speichern der Änderungen beim Schließen des Formulars
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmKundenpreiseAdresseSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Kein Datensatz vorhanden
        ' One whose read failed (-1) stays in the parent list.
        If intAnzahlKundenPreise < 0 And Not strAktion = "NEW" Then Exit Sub
        ' Any branch that ends with Exit Sub skips subSchreibenSettings at the end.
        If intAnzahlKundenPreise = 0 And Not strAktion = "NEW" Then
            ' An existing price that the select did not find is removed from the parent list. The form
            ' then closes without saving window settings.
            fctNoRecordMonitoring(0)
            ' The DEL override makes subUpdateMulti remove the parent's current row even when
            ' strAktion is EDIT or COPY.
            subUpdateMulti("DEL")
            Exit Sub
        End If

        ' Every path that fails validation or saving sets e.Cancel and exits before the settings
        ' are written, so the form stays open with its edits.
        Select Case strAktion
            Case "EDIT", "DEL"
                If strClose = "CANCEL" Then
                    ' EndEdit pushes pending control edits into the row first, so fctHatGeaendert
                    ' compares the edited values.
                    bsKundenPreiseSng.EndEdit()
                    If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then
                        ' Without changes, cancel closes without asking. With changes, Yes takes
                        ' the discard path with no database write, and any other answer validates
                        ' and saves as if OK had been pressed.
                        If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            bsKundenPreiseSng.CancelEdit()
                        Else
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If fctDatenaktualisierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                ElseIf strClose = "OK" Then
                    bsKundenPreiseSng.EndEdit()
                    If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then
                        ' On OK, Yes validates and saves, and any other answer takes the discard
                        ' path.
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If fctDatenaktualisierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        Else
                            bsKundenPreiseSng.CancelEdit()
                        End If
                    End If
                End If

            ' New and copied prices skip the change check, so every close asks. They are written
            ' only through fctIncludeRecord, never through the adapter.
            Case "NEW", "COPY"
                If strClose = "CANCEL" Then
                    ' On cancel, any answer other than Yes still validates and inserts.
                    If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
                        If fctValidierung("Schaltfläche") Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        ' fctIncludeRecord returns False when the insert failed and was already
                        ' reported; the form then stays open.
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                ElseIf strClose = "OK" Then
                    If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                        If fctValidierung("Schaltfläche") Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                End If
        End Select

        ' Reached only by paths that did not exit early. bolSizeReset can still stop the write.
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Aktualisieren der Daten in der Datenbank
    ''' </summary>
    ''' <returns>True, wenn das Formular geöffnet bleiben soll</returns>
    ''' <remarks></remarks>
    Public Function fctDatenaktualisierung() As Boolean
        ' Returns True when the form should stay open, which happens after a concurrency
        ' conflict answered with Yes or after a reported error. All other paths return False.
        Try
            ' Update runs only when fctHatGeaendert reports changes. The parent list then follows
            ' through subUpdateMulti with the form's own action: EDIT changes the parent row and
            ' DEL removes it.
            If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then
                ' Sends the modified row through the builder's commands. DBConcurrencyException is
                ' raised when such a command affects no row, for example because the record was
                ' changed or deleted after it was read.
                daKundenpreiseSng.Update(dsKundenpreiseSng, "Kundenpreise")
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti("")
                    Case "COPY"
                        subUpdateMulti("")
                    Case "DEL"
                        subUpdateMulti("")
                End Select
            End If

        Catch ex As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    ' For NEW only a notice is shown. The function returns False, so the form
                    ' closes.
                    fctNoIncludeMonitoring()

                Case "DEL"
                    ' fctdsKundenpreiseAdresseSngFill discards the local changes and reloads. A result of 0
                    ' rows means the price no longer exists.
                    If fctdsKundenpreiseAdresseSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        ' strAktion is DEL here, so this call removes the parent row.
                        subUpdateMulti("")
                    Else
                        ' Yes keeps the form open on the reloaded row. Either way, the parent row
                        ' first takes the reloaded values through the EDIT override.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        End If
                        subUpdateMulti("EDIT")
                    End If

                Case "EDIT"
                    If fctdsKundenpreiseAdresseSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        ' The price no longer exists, so its parent row is removed.
                        subUpdateMulti("DEL")
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            ' Yes keeps the form open with the reloaded values and leaves the
                            ' parent row unchanged. Otherwise the parent row takes the reloaded
                            ' values.
                            Return True
                        End If
                        subUpdateMulti("")
                    End If
            End Select

        Catch ex As Exception
            Dim strMsgTitle = "Datenaktualisierung"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subDatenaktualisierung"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Probleme beim Aktualisieren der Daten"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Any other error keeps the form open through FormClosing.
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Neues Füllen des DataSets der Kundenpreise
    ''' </summary>
    ''' <returns>Anzahl der gelesenen Datensätze</returns>
    ''' <remarks></remarks>
    Public Function fctdsKundenpreiseAdresseSngFill() As Integer
        ' Clear drops the rows together with their pending changes. The refill uses the same
        ' adapter and ident and also updates intAnzahlKundenPreise.
        dsKundenpreiseSng.Clear()
        dsKundenpreiseSng.EnforceConstraints = False
        intAnzahlKundenPreise = daKundenpreiseSng.Fill(dsKundenpreiseSng, "Kundenpreise")
        dsKundenpreiseSng.EnforceConstraints = True
        Return intAnzahlKundenPreise
    End Function

    ''' <summary>
    ''' Übertragen der Änderungen in die Kundenpreis-Liste des aufrufenden Formulars
    ''' </summary>
    ''' <param name="strWert">Aktion; leer = aktuelle Aktion</param>
    ''' <remarks></remarks>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        ' An explicit action overrides strAktion. FormClosing passes DEL to remove a row whose
        ' price was not found.
        Dim strAktionMulti As String = IIf(strWert.Length > 0, strWert, strAktion)
        ' Temporary binding sources over the shared cross-reference datasets look up the unit,
        ' article and address rows by ident. Their Current rows then supply the texts for the
        ' parent row. DEL needs no lookup.
        Dim bsMe As New BindingSource
        Dim bsArtikel As New BindingSource
        Dim bsAdressen As New BindingSource
        Dim dblPositionAdressen As Double
        Dim dblPositionArtikel As Double

        'Positionieren auf Mengeneinheit, Artikel und Adresse
        Select Case strAktionMulti
            Case "NEW", "COPY", "EDIT"
                bsMe.DataSource = dsCrossRefArtikel
                bsMe.DataMember = "MeAlle"
                ' Find returns the index of the first row with that ident, or -1 when there is
                ' none.
                bsMe.Position = bsMe.Find("MeIdent", bsKundenPreiseSng.Current("MeIdent"))

                bsArtikel.DataSource = dsCrossRefArtikel
                bsArtikel.DataMember = "ArtikelCross"
                bsArtikel.Position = bsArtikel.Find("ArtikelIdent", bsKundenPreiseSng.Current("ArtikelIdent"))

                bsAdressen.DataSource = dsCrossRefAdressen
                bsAdressen.DataMember = "AdressenCross"
                bsAdressen.Position = bsAdressen.Find("AdressenIdent", bsKundenPreiseSng.Current("AdressenIdent"))
        End Select

        Select Case strAktionMulti
            Case "NEW", "COPY"
                ' NEW and COPY add a new row to the Kundenpreise table of the parent form, either
                ' the article form or the address form depending on the group.
                Dim dtKundenpreise As DataTable = Nothing
                Dim drKundenpreis As DataRow

                Select Case strGruppe
                    Case "Artikel"
                        dtKundenpreise = frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("Kundenpreise")
                    Case "Adresse"
                        dtKundenpreise = frmAdressenSng.dsKundenPreiseMultiAdressen.Tables("Kundenpreise")
                End Select

                drKundenpreis = dtKundenpreise.NewRow()
                With drKundenpreis
                    ' For NEW and COPY, this ident is the identity that fctIncludeRecord has just
                    ' returned.
                    .Item("KundenPreisIdent") = bsKundenPreiseSng.Current("KundenPreisIdent")
                    .Item("AdressenIdent") = bsKundenPreiseSng.Current("AdressenIdent")
                    .Item("Adressennummer") = bsAdressen.Current("Adressennummer")
                    .Item("ArtikelIdent") = bsKundenPreiseSng.Current("ArtikelIdent")
                    .Item("ArtikelNummer") = bsArtikel.Current("ArtikelNummer")
                    ' QualID1 takes the combo's display text, not the variant ident.
                    .Item("QualID1") = cbQualID1.Text
                    .Item("QualID2") = bsKundenPreiseSng.Current("QualId2")
                    ' DBNull or 0 gives DBNull and the text "für alle weiteren". Any other value
                    ' is padded to ten integer and three decimal digits; 12.5 becomes
                    ' "0000000012.500", with the current culture's decimal separator. String
                    ' sorting then matches numeric order for non-negative values, and the
                    ' unlimited text sorts after every number.
                    .Item("MengeBis") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) OrElse bsKundenPreiseSng.Current("MengeBis") = 0, DBNull.Value, bsKundenPreiseSng.Current("MengeBis"))
                    .Item("MengeBisString") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) OrElse bsKundenPreiseSng.Current("MengeBis") = 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsKundenPreiseSng.Current("MengeBis")))
                    .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                    .Item("KundenPreis") = bsKundenPreiseSng.Current("KundenPreis")
                    .Item("GueltigVon") = bsKundenPreiseSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsKundenPreiseSng.Current("GueltigBis")
                    .Item("Sperre") = bsKundenPreiseSng.Current("Sperre")
                    ' Aktiv is computed by fctAktivPreiseRabatte from the two validity dates and
                    ' the lock flag.
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsKundenPreiseSng.Current("GueltigVon"), bsKundenPreiseSng.Current("GueltigBis"), bsKundenPreiseSng.Current("Sperre"))

                    If strGruppe = "Adresse" Then
                        ' In the Adresse group the list shows the article. Bez1 "Bolt", Bez2
                        ' DBNull and number "A100" give "Bolt  - A100" with two inner spaces,
                        ' since Trim only strips the ends.
                        Dim strGroupedBezeichnung As String = IIf(bsArtikel.Current("ArtikelBezeichnung1") Is DBNull.Value, "", bsArtikel.Current("ArtikelBezeichnung1")) & " " & _
                            IIf(bsArtikel.Current("ArtikelBezeichnung2") Is DBNull.Value, "", bsArtikel.Current("ArtikelBezeichnung2")) & " - " & _
                            IIf(bsArtikel.Current("ArtikelNummer") Is DBNull.Value, "", bsArtikel.Current("ArtikelNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim

                        ' Same parts with the number first: "A100 - Bolt " trims to "A100 - Bolt".
                        Dim strGroupedNummer As String = If(bsArtikel.Current("ArtikelNummer") IsNot DBNull.Value, bsArtikel.Current("ArtikelNummer"), "") & " - " & _
                            If(bsArtikel.Current("ArtikelBezeichnung1") IsNot DBNull.Value, bsArtikel.Current("ArtikelBezeichnung1"), "") & " " & _
                            If(bsArtikel.Current("ArtikelBezeichnung2") IsNot DBNull.Value, bsArtikel.Current("ArtikelBezeichnung2"), "")
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    Else
                        ' In the Artikel group the list shows the address, built from Adresse,
                        ' Adresse2 and the address number in the same two orders.
                        Dim strGroupedBezeichnung As String = IIf(bsAdressen.Current("Adresse") Is DBNull.Value, "", bsAdressen.Current("Adresse")) & " " & _
                            IIf(bsAdressen.Current("Adresse2") Is DBNull.Value, "", bsAdressen.Current("Adresse2")) & " - " & _
                            IIf(bsAdressen.Current("AdressenNummer") Is DBNull.Value, "", bsAdressen.Current("AdressenNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim

                        Dim strGroupedNummer As String = If(bsAdressen.Current("AdressenNummer") IsNot DBNull.Value, bsAdressen.Current("AdressenNummer"), "") & " - " & _
                            If(bsAdressen.Current("Adresse") IsNot DBNull.Value, bsAdressen.Current("Adresse"), "") & " " & _
                            If(bsAdressen.Current("Adresse2") IsNot DBNull.Value, bsAdressen.Current("Adresse2"), "")
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    End If

                    ' NewRow only creates a detached row. Rows.Add attaches it to the parent
                    ' table, and EndEdit then ends any edit still open on it.
                    dtKundenpreise.Rows.Add(drKundenpreis)
                    .EndEdit()
                End With

            Case "EDIT"
                ' EDIT overwrites the parent's current row in place, so the parent's selection
                ' must still be on the row this form was opened for.
                Dim drvKundenpreis As DataRowView = Nothing

                Select Case strGruppe
                    Case "Artikel"
                        drvKundenpreis = frmArtikelSng.bsKundenPreiseMultiArtikel.Current
                    Case "Adresse"
                        drvKundenpreis = frmAdressenSng.bsKundenPreiseMultiAdressen.Current
                End Select

                With drvKundenpreis
                    .Item("KundenPreisIdent") = bsKundenPreiseSng.Current("KundenPreisIdent")
                    .Item("AdressenIdent") = bsKundenPreiseSng.Current("AdressenIdent")
                    .Item("Adressennummer") = bsAdressen.Current("Adressennummer")
                    .Item("ArtikelIdent") = bsKundenPreiseSng.Current("ArtikelIdent")
                    .Item("ArtikelNummer") = bsArtikel.Current("ArtikelNummer")
                    .Item("QualID1") = cbQualID1.Text
                    .Item("QualID2") = bsKundenPreiseSng.Current("QualId2")
                    .Item("MengeBis") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) OrElse bsKundenPreiseSng.Current("MengeBis") = 0, DBNull.Value, bsKundenPreiseSng.Current("MengeBis"))
                    .Item("MengeBisString") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) OrElse bsKundenPreiseSng.Current("MengeBis") = 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsKundenPreiseSng.Current("MengeBis")))
                    .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                    .Item("KundenPreis") = bsKundenPreiseSng.Current("KundenPreis")
                    .Item("GueltigVon") = bsKundenPreiseSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsKundenPreiseSng.Current("GueltigBis")
                    .Item("Sperre") = bsKundenPreiseSng.Current("Sperre")
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsKundenPreiseSng.Current("GueltigVon"), bsKundenPreiseSng.Current("GueltigBis"), bsKundenPreiseSng.Current("Sperre"))

                    If strGruppe = "Adresse" Then
                        Dim strGroupedBezeichnung As String = IIf(bsArtikel.Current("ArtikelBezeichnung1") Is DBNull.Value, "", bsArtikel.Current("ArtikelBezeichnung1")) & " " & _
                            IIf(bsArtikel.Current("ArtikelBezeichnung2") Is DBNull.Value, "", bsArtikel.Current("ArtikelBezeichnung2")) & " - " & _
                            IIf(bsArtikel.Current("ArtikelNummer") Is DBNull.Value, "", bsArtikel.Current("ArtikelNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim

                        Dim strGroupedNummer As String = If(bsArtikel.Current("ArtikelNummer") IsNot DBNull.Value, bsArtikel.Current("ArtikelNummer"), "") & " - " & _
                            If(bsArtikel.Current("ArtikelBezeichnung1") IsNot DBNull.Value, bsArtikel.Current("ArtikelBezeichnung1"), "") & " " & _
                            If(bsArtikel.Current("ArtikelBezeichnung2") IsNot DBNull.Value, bsArtikel.Current("ArtikelBezeichnung2"), "")
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    Else
                        Dim strGroupedBezeichnung As String = IIf(bsAdressen.Current("Adresse") Is DBNull.Value, "", bsAdressen.Current("Adresse")) & " " & _
                            IIf(bsAdressen.Current("Adresse2") Is DBNull.Value, "", bsAdressen.Current("Adresse2")) & " - " & _
                            IIf(bsAdressen.Current("AdressenNummer") Is DBNull.Value, "", bsAdressen.Current("AdressenNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim

                        Dim strGroupedNummer As String = If(bsAdressen.Current("AdressenNummer") IsNot DBNull.Value, bsAdressen.Current("AdressenNummer"), "") & " - " & _
                            If(bsAdressen.Current("Adresse") IsNot DBNull.Value, bsAdressen.Current("Adresse"), "") & " " & _
                            If(bsAdressen.Current("Adresse2") IsNot DBNull.Value, bsAdressen.Current("Adresse2"), "")
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    End If

                    .EndEdit()
                End With

            ' DEL removes the parent's current row, then moves one row back; at the first row the
            ' position stays where it is.
            Case "DEL"
                Select Case strGruppe
                    Case "Artikel"
                        frmArtikelSng.bsKundenPreiseMultiArtikel.RemoveCurrent()
                        frmArtikelSng.bsKundenPreiseMultiArtikel.EndEdit()
                        frmArtikelSng.bsKundenPreiseMultiArtikel.MovePrevious()
                    Case "Adresse"
                        frmAdressenSng.bsKundenPreiseMultiAdressen.RemoveCurrent()
                        frmAdressenSng.bsKundenPreiseMultiAdressen.EndEdit()
                        frmAdressenSng.bsKundenPreiseMultiAdressen.MovePrevious()
                End Select
        End Select

        'Sortieren und Positionieren in der Liste
        If strAktion <> "DEL" Then
            Select Case strGruppe
                Case "Adresse"
                    ' The index of the row with intKundenPreisIdent is read before the sort is
                    ' set, and is then assigned as Position.
                    dblPositionAdressen = frmAdressenSng.bsKundenPreiseMultiAdressen.Find("KundenPreisIdent", intKundenPreisIdent)
                    ' Sorts by article, then by quantity tier. The zero-padded MengeBisString puts
                    ' tiers in ascending order with "für alle weiteren" last.
                    frmAdressenSng.bsKundenPreiseMultiAdressen.Sort = "ArtikelIdent Asc, MengeBisString Asc, QualID1 Asc, QualID2 Asc, KundenPreis Asc, GueltigVon Asc, GueltigBis Asc"
                    frmAdressenSng.bsKundenPreiseMultiAdressen.Position = CInt(dblPositionAdressen)
                Case "Artikel"
                    dblPositionArtikel = frmArtikelSng.bsKundenPreiseMultiArtikel.Find("KundenPreisIdent", intKundenPreisIdent)
                    frmArtikelSng.bsKundenPreiseMultiArtikel.Sort = "AdressenIdent Asc, MengeBisString Asc, QualID1 Asc, QualID2 Asc, KundenPreis Asc, GueltigVon Asc, GueltigBis Asc"
                    frmArtikelSng.bsKundenPreiseMultiArtikel.Position = CInt(dblPositionArtikel)
            End Select

            If strGruppe = "Adresse" Then
                ' Called on the parent form after its list has changed.
                My.Forms.frmAdressenSng.subLoadGroup()
            Else
                My.Forms.frmArtikelSng.subLoadGroup()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Anlegen eines neuen Kundenpreises über die Stored Procedure usp_IdentityNewKundenPreise
    ''' </summary>
    ''' <returns>True, wenn der Datensatz angelegt wurde</returns>
    ''' <remarks></remarks>
    Public Function fctIncludeRecord() As Boolean
        Dim cmdInsert As SqlClient.SqlCommand

        Try
            ' ConnectionString can only be set while the connection is closed; the Finally block
            ' closes it after every call. con holds the connection last assigned by
            ' subDBZugriffQualID.
            con.ConnectionString = modDB.strConnectionString

            cmdInsert = New SqlClient.SqlCommand
            cmdInsert.Connection = con
            cmdInsert.CommandType = CommandType.StoredProcedure
            cmdInsert.CommandText = "usp_IdentityNewKundenPreise"

            With cmdInsert
                With .Parameters
                    ' Every value comes from the bound row, so pending control edits must already
                    ' be in the row.
                    .Add("@AdressenIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("AdressenIdent")
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("ArtikelIdent")
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("ArtikelvariantenIdent")
                    .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsKundenPreiseSng.Current("QualID2")
                    ' DBNull or any value of 0 or less is sent as 0, so -5 becomes 0 and means no
                    ' upper limit.
                    .Add("@MengeBis", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) OrElse bsKundenPreiseSng.Current("MengeBis") <= 0, 0, bsKundenPreiseSng.Current("MengeBis"))
                    .Add("@MEIdent", SqlDbType.SmallInt).Value = bsKundenPreiseSng.Current("MEIdent")
                    .Add("@Kundenpreis", SqlDbType.Money).Value = bsKundenPreiseSng.Current("Kundenpreis")
                    .Add("@GueltigVon", SqlDbType.Date).Value = bsKundenPreiseSng.Current("GueltigVon")
                    .Add("@GueltigBis", SqlDbType.Date).Value = bsKundenPreiseSng.Current("GueltigBis")
                    .Add("@Sperre", SqlDbType.Bit).Value = bsKundenPreiseSng.Current("Sperre")
                    .Add("@Bemerkung", SqlDbType.Text).Value = bsKundenPreiseSng.Current("Bemerkung")
                    ' The procedure returns the new ident through this output parameter.
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With
            End With

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            cmdInsert.ExecuteNonQuery()

            'Übernahme des neuen Idents
            bsKundenPreiseSng.Current("KundenPreisIdent") = cmdInsert.Parameters("@identity").Value
            ' The row and the field both take the new ident. The row value is copied into the
            ' parent row, and the field lets subUpdateMulti position the parent list.
            intKundenPreisIdent = cmdInsert.Parameters("@identity").Value

            ' With strAktion NEW or COPY, this adds the row to the parent list.
            subUpdateMulti("")

            Return True

        Catch ex As Exception
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "fctIncludeRecord"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Anlegen eines Datensatzes nicht möglich"

            ' After a failure, the function returns False by default, and FormClosing keeps the
            ' form open.
            fctShowMessageError(strFehler, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            con.Close()
        End Try

    End Function

    ''' <summary>
    ''' Lesen der Fenster-Einstellungen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettings()
        Dim sizFenster As Size

        Try
            sizFenster = fctReadSize("frmKundenpreiseSng_Size", "A", Nothing)
            ' A size of 0×0 means nothing was stored or the settings were reset. In that case the
            ' designer size and location remain, and the location is only read together with a
            ' stored size.
            If Not sizFenster.IsEmpty Then
                Me.Size = fctReadSize("frmKundenpreiseSng_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmKundenpreiseSng_Location", "A", Nothing)
            End If

        Catch ex As Exception
            Dim strMsgTitle = "Einstellungen"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subLesenSettings"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Einstellungen für das Frame lassen sich nicht lesen"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            'Zurücksetzen der Fenstergröße
            subWriteSize("frmKundenpreiseSng_Size", New Size(0, 0), "A", Nothing)
            ' The size was just reset to 0×0, so the next start uses the designer size. This flag
            ' stops closing from writing the current size over it.
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Schreiben der Fenster-Einstellungen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSchreibenSettings()
        Try
            ' Skipped after a reset in subLesenSettings, so the 0×0 marker stays.
            If bolSizeReset Then Exit Sub

            subWriteSize("frmKundenpreiseSng_Size", Me.Size, "A", Nothing)
            subWritePoint("frmKundenpreiseSng_Location", Me.Location, "A", Nothing)

        Catch ex As Exception
            Dim strMsgTitle = "Einstellungen"
            Dim strFehler(4) As String
            strFehler(0) = Me.Name
            strFehler(1) = "subSchreibenSettings"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

            fctShowMessageError(strFehler, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dtpGueltigVon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpGueltigVon.ValueChanged
        ' A picker change goes both to the text box and directly into the current row, so the date
        ' is saved even if the text box binding does not push it.
        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        bsKundenPreiseSng.Current("GueltigVon") = dtpGueltigVon.Value
    End Sub

    Private Sub dtpGueltigbis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsKundenPreiseSng.Current("GueltigBis") = dtpGueltigBis.Value
    End Sub

    Private Sub dtxbGueltigVon_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtxbGueltigVon.LostFocus
        ' Only valid date text updates the picker, whose ValueChanged handler then writes the row.
        ' The validation result is ignored, so its messages can appear while the user is still
        ' editing.
        If IsDate(dtxbGueltigVon.Text) Then
            dtpGueltigVon.Value = dtxbGueltigVon.DBValue
            fctValidierung(sender)
        End If
    End Sub

    Private Sub dtxbGueltigbis_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtxbGueltigBis.LostFocus
        If IsDate(dtxbGueltigBis.Text) Then
            dtpGueltigBis.Value = dtxbGueltigBis.DBValue
            fctValidierung(sender)
        End If
    End Sub

    ''' <summary>
    ''' Auswahl einer Adresse über die Suchmaske (rechte Maustaste)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cbAdressennummer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbAdressennummer.MouseDown
        ' A right click opens the search dialog, and Using disposes it afterwards. On OK, setting
        ' SelectedValue lets the binding write the ident into the row.
        If e.Button = MouseButtons.Right Then
            Try
                Using frmSuche As New frmAdressenSMMulti
                    If frmSuche.ShowDialog() = DialogResult.OK Then
                        cbAdressennummer.SelectedValue = frmSuche.AdressIdent
                    End If
                End Using
            Catch ex As Exception
                ' Any error only shows the form and handler name.
                MessageBox.Show(Me.Name & " cbAdressennummer_MouseDown")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Auswahl eines Artikels über die Suchmaske (rechte Maustaste)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cbArtikelnummer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbArtikelnummer.MouseDown
        If e.Button = MouseButtons.Right Then
            Try
                Using frmSuche As New frmArtikelSMMulti
                    If frmSuche.ShowDialog() = DialogResult.OK Then
                        ' Changing the article raises SelectedIndexChanged, whose handler reloads
                        ' the unit and the variants.
                        cbArtikelnummer.SelectedValue = frmSuche.ArtikelSMMulti_ArtikelIdent
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbArtikelnummer_MouseDown")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Bei Artikelwechsel Mengeneinheit und Varianten neu laden
    ''' </summary>
    ''' <remarks></remarks>
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbArtikelnummer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbArtikelnummer.SelectedIndexChanged
        If intStart = 1 Then
            ' With no article, the unit is cleared as well. Mono finds a unit only as the
            ' list's type (smallint: Short).
            If cbArtikelnummer.SelectedValue = 0 Then
                cbMe.SelectedValue = CShort(0)
            Else
                Dim intMeIdent As Integer
                Dim objMeAlle As Object = fctDBMeAlle(CInt(cbArtikelnummer.SelectedValue))
                ' The article's sales unit (VK) from fctDBMeDirekt becomes the price's unit.
                intMeIdent = fctDBMeDirekt(CInt(cbArtikelnummer.SelectedValue), "VK")
                cbMe.SelectedValue = CShort(intMeIdent)
                ' The row takes the unit as well, because the disabled combo does not push its
                ' value back into the row.
                bsKundenPreiseSng.Current("MeIdent") = intMeIdent
                ' The row takes the article too, else the rebind below puts the old one back.
                bsKundenPreiseSng.Current("ArtikelIdent") = cbArtikelnummer.SelectedValue

                ' Order matters: the variants are loaded first, and subDatenBindung then builds
                ' its view over the table just loaded.
                subDBZugriffQualID(CInt(cbArtikelnummer.SelectedValue))
                subDatenBindung()
            End If
        End If
    End Sub
#End Region

End Class
