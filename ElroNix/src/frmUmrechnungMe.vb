' Shows how a quantity of an article's sales or purchase units converts into its other units, and
' lists the article's unit staffel in a read-only grid. On load the rows of the caller's
' MeStaffelDataset table "MeStaffel" are copied into a text-only DataTable, bound to dgvMeStaffel,
' and the stored window and column layout is restored. Woher then picks sales or purchase mode,
' and subBerechnen passes the quantity to the staffel or the standard conversion, depending on
' MeStaffelAktiv, and turns the numeric return code into a message. Closing the form writes the
' layout back unless reading it failed. Option Compare Text makes string comparisons such as the
' Woher match case-insensitive.
Option Compare Text

Public Class frmUmrechnungMe
    ''' <summary>
    ''' Created in subMakeTable and handed to the grid in subDatenBindung, so subMakeTable has to
    ''' run first.
    ''' </summary>
    Private bsMeStaffel As BindingSource
    ''' <summary>
    ''' Becomes True only after Form_Load has finished all of its steps.
    ''' </summary>
    Private bolStart As Boolean = False
    Dim dtMeStaffel As DataTable
    ''' <summary>
    ''' Set when reading the settings failed, so that subSchreibenSettings skips writing and the
    ''' stored (0,0) size reset survives until the next load.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#Region "Properties"
    Private _MeStaffelDataset As DataSet
    ''' <summary>
    ''' Has to be set before the form loads: subMakeTable reads its "MeStaffel" table without a
    ''' guard, and the staffel conversion receives the whole dataset.
    ''' </summary>
    Public Property MeStaffelDataset As DataSet
        Get
            Return _MeStaffelDataset
        End Get
        Set(ByVal value As DataSet)
            _MeStaffelDataset = value
        End Set
    End Property

    Private _ArtikelIdent As Integer

    ''' <summary>
    ''' Passed unchanged to whichever conversion subBerechnen calls.
    ''' </summary>
    Public Property ArtikelIdent As Integer
        Get
            Return _ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _ArtikelIdent = value
        End Set
    End Property
    Private _Woher As String
    ''' <summary>
    ''' Read once in Form_Load to choose sales or purchase mode and whether the staffel panel is
    ''' shown.
    ''' </summary>
    Public Property Woher As String
        Get
            Return _Woher
        End Get
        Set(ByVal value As String)
            _Woher = value
        End Set
    End Property

    Private _MeStaffelAktiv As Boolean
    ''' <summary>
    ''' Stored as Boolean but exposed as String, so a set converts text such as "True" to Boolean
    ''' and a get returns "True" or "False"; subBerechnen converts it back in its If, and text that
    ''' is not a Boolean value raises on set.
    ''' </summary>
    Public Property MeStaffelAktiv As String
        Get
            Return _MeStaffelAktiv
        End Get
        Set(ByVal value As String)
            _MeStaffelAktiv = value
        End Set
    End Property
    ''' <summary>
    ''' Given to the standard conversion when MeStaffelAktiv is false.
    ''' </summary>
    Public Property bs As System.Windows.Forms.BindingSource
#End Region

    ''' <summary>
    ''' The order matters: the table must exist before binding, and the grid columns must exist
    ''' before subLesenSettings looks them up by name.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '   1. DataTable überprüfen/erzeugen
        subMakeTable()
        '   2. DataTable + DataGridView verknüpfen + aufbereiten
        subDatenBindung()
        '   3. Einstellungen lesen
        subLesenSettings()

        ' Abarbeiten der Fenster-Inhalte
        nbAnzahl.Text = "100,000"
        Dim StaffelArt As String = Nothing
        Dim Bearbeitungsart As String = Nothing

        ' The "chb" values show the staffel grid panel and the "cb" values collapse it; any other
        ' value leaves the radio buttons and the panel as the designer set them. The radio buttons
        ' are set before subBerechnen because it derives "VK" or "EK" from rbVKMe.
        Select Case Woher
            Case "chbVKMe"
                rbVKMe.Checked = True
                rbEKMe.Checked = False
                scMeldung__Staffel.Panel2Collapsed = False

            Case "cbVKMe"
                rbVKMe.Checked = True
                rbEKMe.Checked = False
                scMeldung__Staffel.Panel2Collapsed = True

                StaffelArt = "Verkaufs-"
            Case "chbEKMe"
                rbVKMe.Checked = False
                rbEKMe.Checked = True
                scMeldung__Staffel.Panel2Collapsed = False

            Case "cbEKMe"
                rbVKMe.Checked = False
                rbEKMe.Checked = True
                scMeldung__Staffel.Panel2Collapsed = True

        End Select

        'Umrechnungen aufbereiten
        subBerechnen()

        modStyleAndEvents.subControlStyle(Me, False, False)

        'Abschluss der Vorarbeiten (Load) 
        bolStart = True

    End Sub

    ''' <summary>
    ''' Runs once at load and again on each btnBerechnen click, always using the current quantity
    ''' and radio selection.
    ''' </summary>
    Public Sub subBerechnen()
        '   Berechnungen

        Try
            '   Textvorbereitung
            Dim BeginnKommentar As String = Nothing

            ' The text is converted to a number for this comparison, so the preset "100,000"
            ' counts as 100 under a culture that uses the comma as decimal separator, and the test
            ' text is used.
            If nbAnzahl.Text = 100 Then
                BeginnKommentar = "Für den Test wurden 100 " & If(rbVKMe.Checked, "Verkaufs-", "Einkaufs-") & "Einheiten angenommen."
            Else
                ' CDec uses the current culture; text that is not a number throws, which the Catch
                ' below reports.
                BeginnKommentar = "Sie haben " & CDec(nbAnzahl.Text).ToString("#,0.000") & " " & If(rbVKMe.Checked, "Verkaufs-", "Einkaufs-") & "Einheiten vorgegeben."
            End If

            ' Nothing gives 0 for a Decimal; these variables start empty and are read back after
            ' the call to build the result line.
            Dim decErgebnisWert As Decimal = Nothing
            Dim ErgebnisMeText As String = ""
            Dim ErgebnisEinheitenText As String = ""
            Dim MeldungArtikelEinheit As String = ""
            Dim intReturn As Integer = 0

            '   Umrechnungen
            If MeStaffelAktiv Then
                ' The staffel path receives the full dataset, while the standard path further down
                ' receives bs instead.
                intReturn = fctUmrechnungMeStaffel(MeStaffelDataset,
                                                   ArtikelIdent,
                                                   If(rbVKMe.Checked, "VK", "EK"),
                                                   nbAnzahl.Text,
                                                   decErgebnisWert,
                                                   ErgebnisMeText,
                                                   ErgebnisEinheitenText,
                                                   MeldungArtikelEinheit)
            Else
                intReturn = fctUmrechnungMeStandard(bs,
                                                    ArtikelIdent,
                                                    If(rbVKMe.Checked, "VK", "EK"),
                                                    nbAnzahl.Text,
                                                    decErgebnisWert,
                                                    ErgebnisMeText,
                                                    ErgebnisEinheitenText,
                                                    MeldungArtikelEinheit)
            End If

            '   Textzusammenstellung + Anzeige
            Dim meldung As String = Nothing
            ' Example for code 0 with quantity 100: "100,000 <ErgebnisMeText> ergeben <value>
            ' <ErgebnisEinheitenText>". Any code not listed here leaves meldung at Nothing, so the
            ' message box is cleared.
            Select Case intReturn
                Case 0
                    meldung = "Umrechnung ist möglich!" & vbNewLine & vbNewLine _
                            & BeginnKommentar & vbNewLine & vbNewLine _
                            & "Umrechnungs-Ergebnis: " & vbNewLine _
                            & CDec(nbAnzahl.Text).ToString("#,0.000") & " " & ErgebnisMeText & " ergeben " _
                            & decErgebnisWert.ToString("#,0.000") & " " & ErgebnisEinheitenText

                Case 5
                    meldung = "Es sind keine Information zum" & vbNewLine &
                              "gewünschten Artikel vorhanden." & vbNewLine & vbNewLine _
                            & "Möglichweise wurde der Artikel durch " & vbNewLine &
                              "einen anderen Anwender gelöscht!"

                ' Codes 10 and 20 share one message.
                Case 10, 20
                    meldung = "Es wurde keine Mengeneinheit " & vbNewLine &
                              "als Verkaufs-ME gekennzeichnet!" & vbNewLine & vbNewLine _
                            & "Bitte kennzeichnen Sie die entsprechende" & vbNewLine &
                              "Einheit und testen Sie erneut."

                Case 11
                    meldung = "Die Mengeneinheiten gehören zu unterschiedlichen" & vbNewLine _
                            & "Einheiten-Gruppen. Umrechnungen sind bei den Stand-Einheiten" & vbNewLine _
                            & "nur innerhalb einer Gruppe möglich" & vbNewLine & vbNewLine _
                            & "Bitte nur Einheiten wählen aus identischen Gruppen"

                Case 25
                    meldung = "Die Umrechnung zwischen den Mengeneinheiten" & vbNewLine _
                            & "ist nicht gewährleistet!" & vbNewLine _
                            & "Für die Umrechnung ist es notwendig, dass" & vbNewLine _
                            & "innerhalb einer Einheiten-Staffel die einzelnen" & vbNewLine _
                            & "Einheiten durchlaufen werden können." & vbNewLine & vbNewLine _
                            & "Bitte darauf achten, das es keine logischen Lücken gibt!"
            End Select

            _10txbMeldung.Text = meldung

        Catch ex As Exception
            ' Every error, including an unparsable quantity, only shows the exception text; the
            ' message field keeps its previous content.
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Every column is String, so the grid shows ready-made text: unit idents become unit names and
    ''' the three flags become "Ja" or empty.
    ''' </summary>
    Public Sub subMakeTable()
        '   1. DataTable anlegen

        ' Staffel-Einträge in die Tabelle überführen
        ' ------------------------------------------
        Dim dtWork As New DataTable

        With dtWork.Columns
            .Add("Einheit", GetType(String))
            .Add("Anzahl", GetType(String))
            .Add("AnzahlEinheit", GetType(String))
            .Add("EinheitPro", GetType(String))
            .Add("VKMe", GetType(String))
            .Add("EKMe", GetType(String))
            .Add("LagerMe", GetType(String))
        End With

        ' Staffel-Eintrag als DataView für das Rückschreiben
        ' --------------------------------------------------
        Dim dvWork As DataView = New DataView(dtWork)
        ' No Try here, so a missing dataset or table raises straight out of Form_Load.
        Dim dvTMeStaffel As DataView = New DataView(MeStaffelDataset.Tables("MeStaffel"))

        Dim rowView As DataRowView
        Dim rowWork As DataRowView

        For Each rowView In dvTMeStaffel
            ' AddNew followed by EndEdit commits each new row to dtWork; without EndEdit the row
            ' would stay pending.
            rowWork = dvWork.AddNew

            With rowWork
                .Item("Einheit") = fctMengeneinheitText(rowView("MeIdent"), True)
                .Item("Anzahl") = rowView("Anzahl")
                .Item("AnzahlEinheit") = fctMengeneinheitText(rowView("AnzahlMeIdent"), False)
                ' An AnzahlMeIdentPro of 0 means there is no per-unit reference, so the cell stays
                ' empty.
                .Item("EinheitPro") = If(rowView("AnzahlMeIdentPro") <> 0, fctMengeneinheitText(rowView("AnzahlMeIdentPro"), False), "")
                .Item("VKMe") = If(rowView("VKMe") = True, "Ja", "")
                .Item("EKMe") = If(rowView("EKMe") = True, "Ja", "")
                .Item("LagerMe") = If(rowView("LagerMe") = True, "Ja", "")
                .EndEdit()
            End With
        Next

        ' A new BindingSource is created on every call; the grid only uses the instance that
        ' exists when subDatenBindung runs.
        bsMeStaffel = New BindingSource
        bsMeStaffel.DataSource = dtWork

        Dim dvTest As DataView = New DataView(dtWork)

        Dim rowTest As DataRowView
        For Each rowTest In dvTest

        Next

    End Sub

    ''' <summary>
    ''' Each column's Name is the key the layout settings store and look up, and each
    ''' DataPropertyName matches a dtWork column.
    ''' </summary>
    Public Sub subDatenBindung()
        '   2. DataTable + DataGridView verknüpfen + aufbereiten
        '      Einträge aus MeStaffelDataset
        '      über Funktion subMakeTable

        Try
            ' Spalten festlegen
            '   Die Festlegung geschieht über DataGridViewTextBoxColumn
            '   dabei sind die Texte sich länger definieren, jedoch über
            '   kürzere Namen anzusprechen
            '-----------------------------------------------------------
            Dim spalte1 As New DataGridViewTextBoxColumn
            Dim spalte2 As New DataGridViewTextBoxColumn
            Dim spalte3 As New DataGridViewTextBoxColumn
            Dim spalte4 As New DataGridViewTextBoxColumn
            Dim spalte5 As New DataGridViewTextBoxColumn
            Dim spalte6 As New DataGridViewTextBoxColumn
            Dim spalte7 As New DataGridViewTextBoxColumn

            With spalte1
                .DataPropertyName = "Einheit"
                .HeaderText = "Einheit"
                .Name = "Einheit"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte2
                ' Anzahl is right-aligned like a number; the three flag columns are centred.
                .DefaultCellStyle = New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleRight}
                .DataPropertyName = "Anzahl"
                .HeaderText = "Anzahl"
                .Name = "Anzahl"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte3
                .DataPropertyName = "AnzahlEinheit"
                .HeaderText = "ME"
                .Name = "AnzahlEinheit"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte4
                .DataPropertyName = "EinheitPro"
                .HeaderText = "pro ME"
                .Name = "EinheitPro"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte5
                .DefaultCellStyle = New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter}
                .DataPropertyName = "VKMe"
                .HeaderText = "VK-ME"
                .Name = "VKMe"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte6
                .DefaultCellStyle = New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter}
                .DataPropertyName = "EKMe"
                .HeaderText = "EK-ME"
                .Name = "EKMe"
                .Visible = True
                .ReadOnly = True
            End With

            With spalte7
                .DefaultCellStyle = New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter}
                .DataPropertyName = "LagerMe"
                .HeaderText = "Lager-ME"
                .Name = "LagerMe"
                .Visible = True
                .ReadOnly = True
            End With

            ' Spalten dem DataGridView zufügen
            '   Die Zuordnung geschieht über die Textfelder
            '---------------------------------------------
            With dgvMeStaffel.Columns
                ' The AddRange order gives the initial DisplayIndex 0 to 6, which stored settings
                ' may later override.
                .AddRange(spalte1, spalte2, spalte3, spalte4, spalte5, spalte6, spalte7)
            End With

            ' die DataTable und das DataGridView miteinander verknüpfen
            '----------------------------------------------------------
            With dgvMeStaffel
                .DataSource = bsMeStaffel
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            Dim strMethod As String = "Datenbindung"
            ' Slots: form name, method name, error number, error description, user text; Err is
            ' filled from the caught exception.
            Dim strMeldung(4) As String

            strMeldung(0) = Me.Name
            strMeldung(1) = "subDatenBindung"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Fehler bei Datenbindung"

            fctShowMessageError(strMeldung, strMethod, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Close raises FormClosed, which writes the settings.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Me.Close()

        Catch ex As Exception
            Dim strMethod As String = "Parallelitätsverletzung"
            Dim strMeldung(4) As String

            strMeldung(0) = Me.Name
            strMeldung(1) = "btnAbbrechen_Click"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"

            fctShowMessageError(strMeldung, strMethod, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            Exit Sub

        End Try

    End Sub

    Private Sub frmUmrechnungMe_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Schreiben der Einstellungen
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Restores size, location, splitter positions and the column order and width that
    ''' subSchreibenSettings stored.
    ''' </summary>
    Public Sub subLesenSettings()
        '
        '   1. frmUmrechnungMe-Position lesen
        '
        Try
            ' Lesen der frmUmrechnungMe-Position
            Dim sizEinheitenSize_Read As System.Drawing.Size = fctReadSize("frmUmrechnungMe_Size", "A"c, Nothing)

            ' IsEmpty is true when width and height are both 0, which is also the value written
            ' after a failed read, so one failure makes the next load keep the designer layout.
            If sizEinheitenSize_Read.IsEmpty Then
                ' -> wahrscheinlich noch keine Einstellungen (Settings) vorhanden

            Else
                ' -> Settings sind vorhanden
                Me.Size = fctReadSize("frmUmrechnungMe_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmUmrechnungMe_Location", "A"c, Nothing)

                ' A stored value of 0 keeps the designer splitter distance; otherwise the stored
                ' value is read a second time and applied.
                scMeldung__Staffel.SplitterDistance = If(fctReadInt32("frmUmrechnungMe_scMeldung__Staffel", "A"c, Nothing) = Nothing, scMeldung__Staffel.SplitterDistance, fctReadInt32("frmUmrechnungMe_scMeldung__Staffel", "A"c, Nothing))
                scMeldung__Steuerung.SplitterDistance = If(fctReadInt32("frmUmrechnungMe_scMeldung__Steuerung", "A"c, Nothing) = Nothing, scMeldung__Steuerung.SplitterDistance, fctReadInt32("frmUmrechnungMe_scMeldung__Steuerung", "A"c, Nothing))

                ' Format "Name:DisplayIndex:Width;...", e.g. "Einheit:2:150" moves Einheit to
                ' display position 2 with width 150. An unknown column name or malformed entry
                ' throws and ends up in the reset below.
                Dim strNamen() As String = fctReadString("frmUmrechnungMe_dgvMeStaffel_SI", "A"c, Nothing).Split(";"c)
                Dim strName As String
                Dim txt() As String

                For Each strName In strNamen
                    txt = strName.Split(":"c)
                    With dgvMeStaffel.Columns(txt(0))
                        .DisplayIndex = txt(1)
                        ' Width is only applied to columns that are not auto-sized.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = txt(2)
                        End If
                    End With
                Next

            End If

        Catch ex As Exception
            Dim strMethod As String = "Lesen Einstellungen"
            Dim strMeldung(4) As String

            strMeldung(0) = Me.Name
            strMeldung(1) = "subLesenSettings"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Fehler beim Lesen der Einstellungen"

            fctShowMessageError(strMeldung, strMethod, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

            ' Writing an empty size makes the next load skip every stored value.
            subWriteSize("frmUmrechnungMe_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)

            ' Merker, damit beim Beenden keine wiederum falschen Daten gespeichert werden
            bolSizeReset = True

        End Try

    End Sub

    Public Sub subSchreibenSettings()
        '
        '   1. frmUmrechnungMe-Position schreiben
        '
        Try

            ' Merker, damit die beim Einlesen ggf. vorgesehenen Daten
            ' überhaupt erst mal weggeschrieben werden können
            If bolSizeReset = True Then
                ' Leaving here keeps the reset written by subLesenSettings from being overwritten
                ' by the current, possibly wrong, layout.
                Exit Sub
            End If

            ' Schreiben der frmUmrechnungMe-Position
            subWriteSize("frmUmrechnungMe_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmUmrechnungMe_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmUmrechnungMe_scMeldung__Staffel", Me.scMeldung__Staffel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmUmrechnungMe_scMeldung__Steuerung", Me.scMeldung__Steuerung.SplitterDistance, "A"c, Nothing)

            Dim strBuilder As New System.Text.StringBuilder(2000)
            Dim lngAnzahl As Int32 = 0

            For Each DGCol As DataGridViewColumn In dgvMeStaffel.Columns
                lngAnzahl += 1
                ' The separator goes before every column except the first, so there is no leading
                ' or trailing ";".
                If lngAnzahl <> 1 Then strBuilder.Append(";")

                ' Three columns give e.g. "Einheit:0:100;Anzahl:1:60;AnzahlEinheit:2:50", the
                ' format subLesenSettings splits.
                strBuilder.Append(DGCol.Name.ToString & ":" & DGCol.DisplayIndex.ToString & ":" & DGCol.Width.ToString)

            Next

            '--- Spalten-Einstellungen ---
            subWriteString("frmUmrechnungMe_dgvMeStaffel_SI", strBuilder.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim strMethod As String = "Schreiben Einstellungen"
            Dim strMeldung(4) As String

            strMeldung(0) = Me.Name
            strMeldung(1) = "subSchreibenSettings"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Fehler beim Schreiben der Einstellungen"

            fctShowMessageError(strMeldung, strMethod, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' nbAnzahl gets the focus once before it ends on btnBerechnen.
    ''' </summary>
    Private Sub frmUmrechnungMe_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Wegen des NumericBox hier nötig
        ' -------------------------------
        nbAnzahl.Focus()
        btnBerechnen.Focus()

    End Sub

    ''' <summary>
    ''' Recalculates with the quantity and radio buttons as they are now.
    ''' </summary>
    Private Sub btnBerechnen_Click(sender As Object, e As EventArgs) Handles btnBerechnen.Click
        ' Aufbereiten der Berechnungen
        ' ----------------------------
        subBerechnen()

    End Sub

End Class
