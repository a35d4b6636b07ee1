Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Member"


#End Region

#Region "Properties"

    ''' <summary>
    ''' Set this before showing the dialog. Load copies it once into intFENBETOMerkmalIdent.
    ''' </summary>
    Property FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent As Integer

    ''' <summary>
    ''' Set this before showing the dialog. NEW writes it into the new row's FENBETOIdent.
    ''' </summary>
    Property FENBETOEinstellungenDetailsSng_FENBETOIdent As Integer

    ''' <summary>
    ''' Expected values are NEW, DEL, COPY or EDIT. Any other value only affects the title and
    ''' starts no action.
    ''' </summary>
    Property FENBETOEinstellungenDetailsSng_Aktion As String

    ''' <summary>
    ''' List source for cbFENBETO. It needs the columns Bezeichnung and FENBETOIdent and at least one row,
    ''' because an unmatched selection is reset to index 0.
    ''' </summary>
    Property dtFENBETO As DataTable

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Laden des Dialogs
    ''' </summary>
    Private Sub frmFENBETOEinstellungenDetailsSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Abbrechen closes the form through its own handler.
        btnAbbrechen.DialogResult = DialogResult.None
        ' The order is fixed: DB access needs the ident from subLesenStartwerte, binding needs the
        ' loaded table, and subDoAction writes through the BindingSource made in subDatenBindung.
        Try
            Me.subLesenSettings()
            Me.subLesenStartwerte()
            Me.subDBZugriff()
            Me.subDatenBindung()
            Me.subDoAction()

            ' The third argument is True only for DEL, and the match ignores case.
            Call modStyleAndEvents.subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))

            ' intStart stays 0 until loading, binding and the start action are done.
            intStart = 1

            Me.subFelder()

            ' Any value other than 3 or 1, including no selection, falls through to Vorwahl. NEW
            ' sets BoxTypMe to 0, so a new feature starts in Vorwahl mode.
            If Me.cbBoxTypMe.SelectedValue = 3 Then
                Me.subFelderMe("Numerisch")
            ElseIf Me.cbBoxTypMe.SelectedValue = 1 Then
                Me.subFelderMe("Text")
            Else
                Me.subFelderMe("Vorwahl")
            End If

            Me.subMinMaxWerte()

            ' The feature's list is fixed while the dialog is open. Disabling happens after NEW
            ' has set FENBETOIdent.
            Me.cbFENBETO.Enabled = False

            ' Tooltips are active only when the SysQuickInfo setting reads true.
            ttFENBETO.Active = modSettings.subReadBoolean("SysQuickInfo", "A"c, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmFENBETOEinstellungenDetailsSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The row count comes from Fill. When no row was loaded, or loading failed (-1), every
        ' action except NEW closes the dialog at once.
        If (intAnzahlFENBETOEinstellungenDetailsSng <= 0) And strAktion <> "NEW" Then
            Me.Close()
        End If

        ' Focus always ends on txbFENBETOMerkmalNummer. The earlier calls only pass focus through the
        ' numeric boxes that hold text.
        If Me.nbMinWert.Text.Trim.Length > 0 Then
            Me.nbMinWert.Focus()
        End If

        If Me.nbMaxWert.Text.Trim.Length > 0 Then
            Me.nbMaxWert.Focus()
        End If

        If Me.nudSRF.Text.Trim.Length > 0 Then
            Me.nudSRF.Focus()
        End If

        Me.txbFENBETOMerkmalNummer.Focus()
    End Sub

    ''' <summary>
    ''' Stellt die Startwerte bereit
    ''' </summary>
    Sub subLesenStartwerte()
        Try
            Me.strAktion = Me.FENBETOEinstellungenDetailsSng_Aktion
            Me.intFENBETOMerkmalIdent = Me.FENBETOEinstellungenDetailsSng_FENBETOMerkmalIdent
            Me.intFENBETOIdent = Me.FENBETOEinstellungenDetailsSng_FENBETOIdent

            Dim strDialog As String = Nothing : strDialog = "FENBETO Merkmal"

            ' Option Compare Text makes these matches case-insensitive. An empty or unknown
            ' action, including Nothing, gets the edit title.
            Select Case Me.strAktion
                Case "NEW"
                    Me.Text = strDialog + " neu anlegen"
                Case "DEL"
                    Me.Text = strDialog + " - löschen"
                Case "COPY"
                    Me.Text = strDialog + " - kopieren"
                Case "EDIT"
                    Me.Text = strDialog + " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strDialog + " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            Dim strTitle As String = "Start-Parameter"

            Dim strReportedText(4) As String
            strReportedText(0) = Me.Name
            strReportedText(1) = "subLesenStartwerte"
            ' Err.Number is stored as its text form in the message array.
            strReportedText(2) = Err.Number
            strReportedText(3) = Err.Description
            strReportedText(4) = "Fehler bei der Startwert-Übergabe"

            Call modDialoge.fctShowMessageError(strReportedText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Aktionen ausführen
    ''' </summary>
    Sub subDoAction()
        Try
            Select Case Me.strAktion
                ' EDIT and COPY leave the loaded row unchanged at start.
                Case "EDIT"

                Case "NEW"
                    ' Each default is written both to the new row and to its control, so the row
                    ' holds the value even if the control never writes back.
                    Me.bsFENBETOEinstellungenDetailsSng.AddNew()
                    Me.bsFENBETOEinstellungenDetailsSng.Current("FENBETOIdent") = Me.intFENBETOIdent
                    Me.cbFENBETO.SelectedValue = CShort(Me.intFENBETOIdent) ' SMALLINT, the lists below TINYINT: Mono matches SelectedValue by type
                    Me.bsFENBETOEinstellungenDetailsSng.Current("LabelAusrichtung") = 1
                    Me.cbLabelAusrichtung.SelectedValue = CByte(1)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("RepLabelAusrichtung") = 0
                    Me.cbRepLabelAusrichtung.SelectedValue = CByte(0)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("GridLabelAusrichtung") = 0
                    Me.cbGridLabelAusrichtung.SelectedValue = CByte(0)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("BoxTyp") = 1
                    Me.cbWertAusrichtung.SelectedValue = CByte(1)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("WertAusrichtung") = 1
                    Me.cbWertAusrichtung.SelectedValue = CByte(1)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("AnzahlStellen") = 0
                    Me.nudAnzahlStellen.Text = 0
                    Me.bsFENBETOEinstellungenDetailsSng.Current("AnzahlDezimalstellen") = 0
                    Me.nudAnzahlDezimalstellen.Text = 0
                    Me.nbMinWert.Text = "0"
                    Me.bsFENBETOEinstellungenDetailsSng.Current("MinWert") = 0
                    Me.nbMaxWert.Text = "0"
                    Me.bsFENBETOEinstellungenDetailsSng.Current("MaxWert") = 0
                    Me.cbBoxTyp.SelectedValue = CByte(1) '--- Defaultwert BoxTyp = 1 (Text)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("WertAusrichtung") = 1 '--- Defaultwert WertAusrichtung = 1
                    Me.bsFENBETOEinstellungenDetailsSng.Current("BoxTypMe") = 0 '--- spezial für Me. Box
                    Me.cbBoxTypMe.SelectedValue = CByte(0)
                    Me.cbWertAusrichtungMe.SelectedValue = CByte(0)
                    Me.bsFENBETOEinstellungenDetailsSng.Current("WertAusrichtungMe") = 0
                    Me.bsFENBETOEinstellungenDetailsSng.Current("Sperre") = False
                    Me.bsFENBETOEinstellungenDetailsSng.Current("DelFlag") = False

                ' DEL marks the row with DelFlag instead of removing it from the table. EndEdit
                ' commits the flag to the DataTable row. With no loaded row, Current is Nothing
                ' and the error below is shown.
                Case "DEL"
                    Me.bsFENBETOEinstellungenDetailsSng.Current("DelFlag") = True
                    Me.bsFENBETOEinstellungenDetailsSng.EndEdit()

                Case "COPY"

            End Select

        Catch ex As Exception
            Dim strTitle As String = "Aktionen ausführen"

            Dim strReportedText(4) As String
            strReportedText(0) = Me.Name
            strReportedText(1) = "subDoAction"
            strReportedText(2) = Err.Number
            strReportedText(3) = Err.Description
            strReportedText(4) = "Fehler bei der Startwert-Übergabe"

            Call modDialoge.fctShowMessageError(strReportedText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Datenbankzugriff
    ''' </summary>
    Sub subDBZugriff()
        Try
            ' The connection is never opened here; Fill opens a closed connection and closes it
            ' again afterwards.
            Dim strverbindung As String = strConnectionString
            '--- öffnen einer Datenbank-Verbindung
            Me.con = New SqlConnection()
            ' --- Connection-String festlegen
            con.ConnectionString = strverbindung
            '--- öffnen des DataSet
            Me.dsFENBETOEinstellungenDetailsSng = New DataSet

            '--- öffnen des Command-Objektes
            Me.cmd = New SqlCommand
            '--- zuweisen der Connection
            Me.cmd.Connection = Me.con
            Me.cmd.CommandType = CommandType.StoredProcedure
            ' The select runs as a stored procedure. The command builder derives its write
            ' commands from this select.
            Me.cmd.CommandText = "usp_SelectFENBETOEinstellungenDetailsSng"
            '--- zuweisen der SP-Parameter
            With cmd
                With .Parameters
                    ' The query is keyed only on the feature ident, so subLesenStartwerte must run
                    ' first. NEW passes whatever ident the caller set.
                    .Add("@FENBETOMerkmalIdent", SqlDbType.Int).Value = Me.intFENBETOMerkmalIdent
                End With
            End With
            '--- öffnen des DataAdapter
            Me.daFENBETOEinstellungenDetailsSng = New SqlDataAdapter(Me.cmd)
            '--- zuweisen des MissingSchemaAction
            Me.daFENBETOEinstellungenDetailsSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            '--- erzeugen des SqlCommanbBuilder
            Me.cmb = New SqlCommandBuilder(Me.daFENBETOEinstellungenDetailsSng)
            '--- Aufheben des Schema für das DataSet
            Me.dsFENBETOEinstellungenDetailsSng.EnforceConstraints = False
            '--- füllen des DataSet über den DataAdapter
            Me.intAnzahlFENBETOEinstellungenDetailsSng = Me.daFENBETOEinstellungenDetailsSng.Fill(dsFENBETOEinstellungenDetailsSng, "FENBETODetails")
            '--- aufbau des Schema für das DataSet
            Me.dsFENBETOEinstellungenDetailsSng.EnforceConstraints = True

            ' AddWithKey can mark identity, computed or key columns as read-only; clearing the
            ' flag lets the bindings and the NEW defaults write to every column.
            For Each meinespalte As DataColumn In Me.dsFENBETOEinstellungenDetailsSng.Tables("FENBETODetails").Columns
                meinespalte.ReadOnly = False
            Next

        Catch ex As Exception
            If intAnzahlFENBETOEinstellungenDetailsSng = 0 Then intAnzahlFENBETOEinstellungenDetailsSng = -1
            Dim strTitle As String = "Datenbankzugriff"

            Dim strReportedText(4) As String
            strReportedText(0) = Me.Name
            strReportedText(1) = "subDBZugriff"
            strReportedText(2) = Err.Number
            strReportedText(3) = Err.Description
            strReportedText(4) = "Fehler beim Datenbankzugriff"

            Call modDialoge.fctShowMessageError(strReportedText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Datenbindung
    ''' </summary>
    Sub subDatenBindung()
        Try
            ' DataMember needs the table "FENBETODetails" created by Fill. If the database step
            ' failed, this throws, and none of the bindings below are added.
            Me.bsFENBETOEinstellungenDetailsSng = New BindingSource()
            '--- zuweisen der DataSource
            Me.bsFENBETOEinstellungenDetailsSng.DataSource = Me.dsFENBETOEinstellungenDetailsSng
            '--- zuweisen des DataMember
            Me.bsFENBETOEinstellungenDetailsSng.DataMember = "FENBETODetails"

            '--- FENBETO
            With cbFENBETO
                ' BeginUpdate/EndUpdate avoid repainting while the source is assigned.
                ' DisplayMember and ValueMember are set before the SelectedValue binding so that
                ' it refers to the FENBETOIdent column.
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = Me.dtFENBETO
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Bezeichnung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "FENBETOIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "FENBETOIdent")
            End With
            ' An index of -1 means the bound value matched no list item, for example on an empty
            ' table. The first entry is then shown. If the list itself is empty, setting index 0
            ' throws and the remaining bindings are skipped.
            If cbFENBETO.SelectedIndex = -1 Then
                cbFENBETO.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- FENBETOMerkmalNummer
            '--- zuweisen der Datenbindung
            Me.txbFENBETOMerkmalNummer.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "FENBETOMerkmalNummer")

            '--- LabelText
            '--- zuweisen der Datenbindung
            Me.txbLabelText.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "LabelText")

            '--- RepLabelText
            '--- zuweisen der Datenbindung
            Me.txbRepLabelText.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "RepLabelText")

            '--- GridLabelText
            '--- zuweisen der Datenbindung
            Me.txbGridLabelText.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "GridLabelText")

            '--- Label-Ausrichtung
            Dim dvLabelAusrichtung As New DataView(dsCrossRefZusatz.Tables("Ausrichtung"))
            ' Each combo gets its own DataView of the shared table. Combos bound to one source
            ' share a CurrencyManager, so changing one selection would move the others.
            With cbLabelAusrichtung
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvLabelAusrichtung
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Ausrichtung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "AusrichtungsIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "LabelAusrichtung")
            End With
            If cbLabelAusrichtung.SelectedIndex = -1 Then
                cbLabelAusrichtung.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- RepLabel-Ausrichtung
            Dim dvRepLabelAusrichtung As New DataView(dsCrossRefZusatz.Tables("Ausrichtung"))
            With cbRepLabelAusrichtung
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvRepLabelAusrichtung
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Ausrichtung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "AusrichtungsIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "RepLabelAusrichtung")
            End With
            If cbRepLabelAusrichtung.SelectedIndex = -1 Then
                cbRepLabelAusrichtung.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- GridLabel-Ausrichtung
            Dim dvGridLabelAusrichtung As New DataView(dsCrossRefZusatz.Tables("Ausrichtung"))
            With cbGridLabelAusrichtung
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvGridLabelAusrichtung
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Ausrichtung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "AusrichtungsIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "GridLabelAusrichtung")
            End With
            If cbGridLabelAusrichtung.SelectedIndex = -1 Then
                cbGridLabelAusrichtung.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- Wert-Box-Typ
            Dim dvBoxTyp As New DataView(dsCrossRefZusatz.Tables("BoxTypen"))
            With cbBoxTyp
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvBoxTyp
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "BoxTyp"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "FENBETOBoxTypenIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "BoxTyp")
            End With
            If cbBoxTyp.SelectedIndex = -1 Then
                cbBoxTyp.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- Wert-Ausrichtung
            Dim dvWertAusrichtung As New DataView(dsCrossRefZusatz.Tables("Ausrichtung"))
            ' Only alignment idents below 3 are offered. A stored value of 3 or more matches no
            ' item and falls into the -1 reset below.
            dvWertAusrichtung.RowFilter() = "AusrichtungsIdent < 3"
            With cbWertAusrichtung
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvWertAusrichtung
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Ausrichtung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "AusrichtungsIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "WertAusrichtung")
            End With
            If cbWertAusrichtung.SelectedIndex = -1 Then
                cbWertAusrichtung.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- AnzahlStellen der Zahl (VorkommaStellen)
            '--- zuweisen der Datenbindung
            Me.nudAnzahlStellen.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "AnzahlStellen", True)

            '--- AnzahlDezimalstellen der Zahl (NachkommaStellen)
            '--- zuweisen der Datenbindung
            Me.nudAnzahlDezimalstellen.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "AnzahlDezimalstellen", True)

            '--- MinWert
            '--- zuweisen der Datenbindung
            Me.nbMinWert.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "MinWert", True)

            '--- MaxWert
            '--- zuweisen der Datenbindung
            Me.nbMaxWert.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "MaxWert", True)

            '--- Lesend
            '--- zuweisen der Datenbindung
            Me.chbLesend.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "Lesend")

            '--- Negativwert
            '--- zuweisen der Datenbindung
            Me.chbNegativwert.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "NegativWert")

            '--- Wert-Box-Typ Defaultwert
            '--- zuweisen der Datenbindung
            Me.txbBoxTypDefaultWert.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypDefaultWert")

            '--- Wert-Box-Typ nur-Item-Werte
            '--- zuweisen der Datenbindung
            Me.chbBoxTypNurItemWerte.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypNurItemWerte")

            '--- Wert-Box-Typ Item-Werte
            '--- zuweisen der Datenbindung
            Me._10txbBoxTypItemWerte.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypItemWerte")

            '--- Hilfe
            '--- zuweisen der Datenbindung
            Me._10txbHilfe.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "Hilfe")

            '--- Wert-Box-Typ Height
            '--- zuweisen der Datenbindung
            Me.nudBoxHoehe.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypHeight", True)

            '--- Wert-BoxTypMe
            Dim dvBoxTypMe As New DataView(dsCrossRefZusatz.Tables("BoxTypen"))
            ' Only box types with ident below 3 are offered for the Me box.
            dvBoxTypMe.RowFilter() = "FENBETOBoxtypenIdent < 3"
            With cbBoxTypMe
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvBoxTypMe
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "BoxTyp"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "FENBETOBoxTypenIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypMe")
            End With
            If cbBoxTypMe.SelectedIndex = -1 Then
                cbBoxTypMe.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- Wert-MeAusrichtung
            Dim dvWertAusrichtungMe As New DataView(dsCrossRefZusatz.Tables("Ausrichtung"))
            ' The same filter as the value alignment above: idents below 3.
            dvWertAusrichtungMe.RowFilter() = "AusrichtungsIdent < 3"
            With cbWertAusrichtungMe
                .BeginUpdate()
                '--- zuweisen der Datenquelle
                .DataSource = dvWertAusrichtungMe
                '--- zuweisen der Anzeige-Spalte
                .DisplayMember = "Ausrichtung"
                '--- zuweisen der Werte-Spalte
                .ValueMember = "AusrichtungsIdent"
                .EndUpdate()
                '--- zuweisen der Datenbindung
                .DataBindings.Add("SelectedValue", Me.bsFENBETOEinstellungenDetailsSng, "WertAusrichtungMe")
            End With
            If cbWertAusrichtungMe.SelectedIndex = -1 Then
                cbWertAusrichtungMe.SelectedIndex = 0 '--- wir müssen einen Wert zuweisen
            End If

            '--- Me. Lesend
            '--- zuweisen der Datenbindung
            Me.chbLesendMe.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "LesendMe")

            '--- Wert-Box-Typ nur für Me
            '--- zuweisen der Datenbindung
            Me.txbBoxTypMeDefaultWert.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypMeDefaultWert")

            '--- Wert-Box-Typ nur-Item-Werte nur für Me
            '--- zuweisen der Datenbindung
            Me.chbBoxTypMeNurItemWerte.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypMeNurItemWerte")

            '--- Wert-Box-Typ Item-Werte nur für Me.
            '--- zuweisen der Datenbindung
            Me._10txbBoxTypMeItemWerte.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "BoxTypMeItemWerte")

            '--- Hilfe
            '--- zuweisen der Datenbindung
            Me._10txbHilfeMe.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "HilfeMe")

            '---SRF
            '--- zuweisen der Datenbindung
            ' Formatted as the other boxes here: Mono validates every box on closing, and an empty one is then no value
            Me.nudSRF.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "SRF", True)

            '--- Sperre
            '--- zuweisen der Datenbindung
            Me.chbSperre.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "Sperre")
            '--- AnzeigeDC
            '--- zuweisen der Datenbindung
            Me.chbAnzeigeDC.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "AnzeigeDC")
            '--- AnzeigeDCSML
            '--- zuweisen der Datenbindung
            Me.chbAnzeigeDCSML.DataBindings.Add("Checked", Me.bsFENBETOEinstellungenDetailsSng, "AnzeigeDCSML")

            '--- Bemerkung
            '--- zuweisen der Datenbindung
            Me._10txbBemerkung.DataBindings.Add("Text", Me.bsFENBETOEinstellungenDetailsSng, "Bemerkung")

        Catch ex As Exception
            Dim strTitle As String = "Datenbindung"

            Dim strReportedText(4) As String
            strReportedText(0) = Me.Name
            strReportedText(1) = "subDatenbindung"
            strReportedText(2) = Err.Number
            strReportedText(3) = Err.Description
            strReportedText(4) = "Datenbindung nicht möglich"

            Call modDialoge.fctShowMessageError(strReportedText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Benutzer bestätigt den Dialog mit OK
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' strClose is set before Close so that closing handlers can tell OK from cancel.
        Me.strClose = "OK"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Benutzer bricht den Dialog mit "Abbrechen" ab
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbbrechen.Click
        Me.strClose = "CANCEL"
        Me.Close()
    End Sub

#End Region

End Class
