' Lets an operator list, add, edit and delete the access-right rows of one user, chosen by the
' caller through AnwenderIdent, AnwenderName and ZR; a DialogResult of Yes reports that something
' was saved. Form_Load fills dsAlleTabellen through a stored procedure, binds the grid and detail
' controls to bsZR and restores the saved layout. Each position change then sets which right
' checkboxes are usable, from the AnwenderZRNamen catalogue. fctAktion and FormClosing write edits
' and deletes through fctUpdate, and subNewRecord stores new rows. strAktion and strCloseWoher
' carry the mode between handlers, and Option Compare Text makes their string tests ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmAnwenderZugriffsrechte

    'Daten
    Private daZR, daZRNamen As SqlDataAdapter
    ''' <summary>
    ''' dsAlleTabellen holds the single table named by strTabelle ("ZR"). Every binding, filter and
    ''' update in the form works on it, and subDatasetFill refills this same object rather than
    ''' replacing it, so the bindings made in subDatenBindung keep pointing at it.
    ''' </summary>
    Private dsAlleTabellen As DataSet
    Private cmdZR, cmdZRNamen As SqlCommand
    ''' <summary>
    ''' con is created once in subDBZugriff and shared by the select adapter, the insert in
    ''' subNewRecord and the update and delete commands. subNewRecord opens it only when it is
    ''' closed and closes it again in its Finally block.
    ''' </summary>
    Private con As SqlConnection
    ''' <summary>
    ''' bsZR is the one binding source behind the grid, the text boxes, the date boxes and the
    ''' checkboxes, so its Current row is what every handler reads and writes. It is filtered to
    ''' DelFlag = 0.
    ''' </summary>
    Private bsZR, bsZRNamen As BindingSource
    ''' <summary>
    ''' cbZR is attached to daZR, but fctUpdate assigns daZR's DeleteCommand and UpdateCommand
    ''' itself before each update.
    ''' </summary>
    Private cbZR, cbZRNamen As SqlCommandBuilder
    Private rel As DataRelation

    'Hilfsdaten
    Private bolStart As Boolean = False
    ''' <summary>
    ''' strAktion is "EDIT" in normal use, "NEW" while the row added by btnInsert_Click is unsaved
    ''' and "DEL" during a delete. FormClosing, RowValidating and fctUpdate branch on it, and the
    ''' NEW and DEL paths set it back to "EDIT" when they complete.
    ''' </summary>
    Private strAktion = "EDIT"
    ''' <summary>
    ''' bolStart gates RowValidating. It is False during loading and while btnInsert_Click fills the
    ''' new row, so no save prompt is raised by those programmatic row changes.
    ''' </summary>
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' bolLostDGV is True while the grid lacks focus. RowValidating then skips its save prompt,
    ''' because the grid also raises that event when focus leaves it.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' bolChanges becomes True after any successful write, whether an update or a new row, and is
    ''' never reset here. It decides the DialogResult of Yes or No set at the end of FormClosing.
    ''' </summary>
    Private bolChanges As Boolean = False
    ''' <summary>
    ''' bolZR_Gruppen_Change starts True so that checkbox events raised during binding are ignored.
    ''' subDatenBindung clears it at its end, and subZRGruppenAktualisierung sets it True only
    ''' around its own programmatic checkbox changes.
    ''' </summary>
    Private bolZR_Gruppen_Change As Boolean = True
    Private strWertvergleich As String
    Private intAktuellePosition As Integer
    Private intAktion As Int32 = 0
    Private strTabelle = "ZR"
    ''' <summary>
    ''' arrFormText holds the window titles built in Form_Load: index 0 for normal editing, 1 for
    ''' inserting and 2 for deleting.
    ''' </summary>
    Private arrFormText() As String
    ''' <summary>
    ''' strCloseWoher records how the close was started: "KREUZ" (the title bar or any other close),
    ''' "OK" or "ABBRECHEN". FormClosing handles "OK" exactly like "KREUZ".
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    ''' <summary>
    ''' ClosingFehlgeleitet, together with Aussensteuerung, makes FormClosing refuse one close and
    ''' then clear itself.
    ''' </summary>
    Private ClosingFehlgeleitet As Boolean = False
    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult
    ''' <summary>
    ''' bolSizeReset is set when reading the saved settings failed and the stored size was reset to
    ''' empty. It stops subSchreibenSettings from writing over that reset when the form closes.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    Private _Aussensteuerung As Boolean
    Private _AnwenderIdent As Int32
    ''' <summary>
    ''' ZR is an array reference shared with the caller, so subZR writes indices 1 to 3 into the
    ''' caller's own array. The caller must supply at least four elements, or subZR ends in its
    ''' error message.
    ''' </summary>
    Private _ZR() As Boolean
    Private _AnwenderName As String

    ''' <summary>
    ''' AnwenderIdent selects whose rights are loaded, since it is passed as the procedure's
    ''' SmallInt parameter. It is also written into AnwenderdetailsIdent of each new row, so it must
    ''' be set before the form loads.
    ''' </summary>
    Public Property AnwenderIdent() As Int32
        Get
            Return _AnwenderIdent
        End Get
        Set(ByVal value As Int32)
            _AnwenderIdent = value
        End Set
    End Property

    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value() As Boolean)
            _ZR = value
        End Set
    End Property

    ''' <summary>
    ''' AnwenderName is used only in the three window titles built in Form_Load. ToString is called
    ''' on it there, so it must be set before the form is shown.
    ''' </summary>
    Public Property AnwenderName() As String
        Get
            Return _AnwenderName
        End Get
        Set(ByVal value As String)
            _AnwenderName = value
        End Set
    End Property

    ''' <summary>
    ''' The rights are applied on Shown, after Load has bound the data. FormClosing runs the same
    ''' routine again from its branches, which restores the buttons that btnInsert_Click disabled.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        subZR()
    End Sub
    ''' <summary>
    ''' Disables every editing control first, then enables each group whose ZR entry is True: index
    ''' 1 enables the data and control group boxes, 2 the Insert button and 3 the Delete button.
    ''' Each entry is assigned True right before its test, so with a long enough array all three
    ''' groups end up enabled.
    ''' </summary>
    Sub subZR()
        'Zugriffsrechte
        Try
            'Inaktiv setzen
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            'Eingabe Edit
            'Dies entspricht einer Aussensteuerung. Die Abfrage lautet vereinfacht: Wurde der Wert True in einer anderen Form belegt,
            'so ist die True-Belegung auch für diesen Fall genehmigt.
            'Dies ist ein einfacher Weg, um ein Recht eine tiefere Ebene zu geben.
            '   Beispiel: Form A hat Recht zur Einfügung hat aber nicht das Recht der Editierung (Edit).
            '   Auf der Form B (Recht Einfügung) existiert eine Möglichkeit (Button) aus der Form B in die Form A zu gelangen, um
            '   editierende Korrekturen möglichst an dieser Stelle (Form B) vorzunehmen.
            '   Hat der Bediener das Recht zur Einfügung, so muss eine Editierung in der Form A sowie eine Einfügung in der Form A erlaubt werden.
            ZR(1) = True
            If ZR(1) Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            'Eingabe Insert
            'Dies entspricht einer Aussensteuerung. Vgl. oben "Eingabe Edit"
            ZR(2) = True
            If ZR(2) Then
                btnInsert.Enabled = True
            End If

            'Eingabe Delete
            'Dies entspricht einer Aussensteuerung. Vgl. oben "Eingabe Edit"
            ZR(3) = True
            If ZR(3) Then
                btnDelete.Enabled = True
            End If

        Catch ex As Exception
            ' Every handler in this form reports failures with this five-element array: form name,
            ' routine name, Err.Number, Err.Description and a readable message. The array is shown
            ' through modDialoge.fctShowMessageError and execution then carries on.
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subZR"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler beim Setzen der Zugriffsrechte"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Zugriffs-Rechte", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the titles, data, bindings and layout, then allows row validation and wires up the
    ''' refresh of the right checkboxes.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Insert and Abbrechen close the form through their own handlers.
        btnInsert.DialogResult = DialogResult.None
        btnAbbrechen.DialogResult = DialogResult.None

        'Initialisierungen
        arrFormText = _
            {"Zugriffs-Rechte (" & AnwenderName.ToString & ")", _
             "Zugriffs-Rechte einfügen (" & AnwenderName.ToString & ")", _
             "Zugriffs-Rechte löschen (" & AnwenderName.ToString & ")"}

        'Preparation Daten
        modDB.MakeDatenPool(False)
        ' The order matters here. subDBZugriff creates the dataset and bsZR, which subDatenBindung
        ' binds to. subLesenSettings comes last so that the saved column layout can find the grid
        ' columns by name.
        subDBZugriff(AnwenderIdent)
        subDatenBindung()
        subLesenSettings()

        'Designformierung
        Me.Text = arrFormText(0)
        modStyleAndEvents.subControlStyle(Me, False, False)
        dgvDatenAnzeige.Focus()
        ' A new user has no rights yet
        If dgvDatenAnzeige.Rows.Count > 0 Then dgvDatenAnzeige.Rows(0).Selected = True
        ' Setting bolStart only now keeps RowValidating from running fctAktion during the binding
        ' and the first row selection above.
        bolStart = True

        'Prüfung der zentralen Einstellung, ob Verbundrechte nich genutzt werden
        'Verbundrechte ausblenden bzw. disabled setzen
        'Dies entspricht einem veränderten Verhalten (Generalisierung)
        If modSettings.subReadBoolean("SysZROhneVerbundRechte", "A", Nothing) Then
            ' With SysZROhneVerbundRechte set, the composite-rights panel is hidden. Its boxes are
            ' then derived from the base rights in subZRGruppenAktualisierung, and
            ' ZR_Gruppen_CheckedChanged does nothing.
            scZR_ZRGruppe.Panel2Collapsed = True
        End If

        'Aktualisiere Zugriffsgruppen
        AddHandler bsZR.PositionChanged, AddressOf subZRGruppenAktualisierung

        'Vorbesetzung der De-/Aktivierung der Zugriffsberechtigungen (Rechte-Felder)
        subZRGruppenAktualisierung()
    End Sub

    ''' <summary>
    ''' Looks up the current row's ZRKennung in the AnwenderZRNamen table, whose ...Aktiv columns
    ''' say which of the five base rights may be granted for that area. A right that is not allowed
    ''' gets a disabled, unchecked box; an allowed one is only enabled and keeps its value. A
    ''' missing catalogue row or a DBNull flag counts as not allowed. Runs on every bsZR position
    ''' change and once from Form_Load.
    ''' </summary>
    Private Sub subZRGruppenAktualisierung()

        '! Die Abfrage ist hier besser als in der Datenbankprocedure (Laufzeit) !
        Dim dvZRN As DataView
        Dim intZeile As Integer
        Dim bolZRRead As Boolean = False
        Dim bolZRWrite As Boolean = False
        Dim bolZRNew As Boolean = False
        Dim bolZRDelete As Boolean = False
        Dim bolZRExecute As Boolean = False
        ' With no current row, for example an empty filtered list, the boxes are left as they are.
        If bsZR.Current Is Nothing Then Exit Sub

        'Format Datasource ist AnwenderZRNamen (20140502)
        'Methode 1
        dvZRN = New DataView(dsCrossRefZusatz.Tables("AnwenderZRNamen"))
        ' DataView.Find needs a sort on ZRKennung, because it searches the sort key. It returns
        ' the row index, or -1 when no row has that key, in which case all five flags stay False.
        dvZRN.Sort = "ZRKennung"
        intZeile = dvZRN.Find(bsZR.Current("ZRKennung"))
        If intZeile = -1 Then
            ' not found
        Else
            ' If(IsDBNull(x), False, x) turns a NULL flag into False; a non-null value is
            ' converted to Boolean by the assignment.
            bolZRRead = If(IsDBNull(dvZRN.Item(intZeile)("ZRReadAktiv")), False, dvZRN.Item(intZeile)("ZRReadAktiv"))
            bolZRWrite = If(IsDBNull(dvZRN.Item(intZeile)("ZRWriteAktiv")), False, dvZRN.Item(intZeile)("ZRWriteAktiv"))
            bolZRNew = If(IsDBNull(dvZRN.Item(intZeile)("ZRNewAktiv")), False, dvZRN.Item(intZeile)("ZRNewAktiv"))
            bolZRDelete = If(IsDBNull(dvZRN.Item(intZeile)("ZRDeleteAktiv")), False, dvZRN.Item(intZeile)("ZRDeleteAktiv"))
            bolZRExecute = If(IsDBNull(dvZRN.Item(intZeile)("ZRExecuteAktiv")), False, dvZRN.Item(intZeile)("ZRExecuteAktiv"))
        End If

        'Aktualisieren der Zugriffsrechte-Checkboxen
        If bolZRRead = False Then
            ' A right the area does not offer is unchecked here even when the stored row had it
            ' set, so the screen never shows a forbidden right as granted.
            chkRead.Enabled = False
            chkRead.Checked = False
        Else
            chkRead.Enabled = True
        End If
        If bolZRWrite = False Then
            chkWrite.Enabled = False
            chkWrite.Checked = False
        Else
            chkWrite.Enabled = True
        End If
        If bolZRNew = False Then
            chkNew.Enabled = False
            chkNew.Checked = False
        Else
            chkNew.Enabled = True
        End If
        If bolZRDelete = False Then
            chkDelete.Enabled = False
            chkDelete.Checked = False
        Else
            chkDelete.Enabled = True
        End If
        If bolZRExecute = False Then
            chkExecute.Enabled = False
            chkExecute.Checked = False
        Else
            chkExecute.Enabled = True
        End If

        'Belegung der Verbund-Rechte aufgrund der Stamm-Rechte
        bolZR_Gruppen_Change = True
        'Prüfung der zentralen Einstellung, ob Verbundrechte nich genutzt werden
        If modSettings.subReadBoolean("SysZROhneVerbundRechte", "A", Nothing) Then
            ' This block runs only when SysZROhneVerbundRechte reads True, and then each composite
            ' box mirrors the base rights. Example: Read off, Write on, New off and Execute on
            ' gives Kopieren off (it needs both Write and New), Uebersicht on, System on, Bericht
            ' on and DV on. bolZR_Gruppen_Change is True around these assignments so that their
            ' CheckedChanged events are ignored.
            If chkWrite.Checked AndAlso chkNew.Checked Then
                chkKopieren.Checked = True
            Else
                chkKopieren.Checked = False
            End If
            If chkRead.Checked Or chkWrite.Checked Then
                chkUebersicht.Checked = True
            Else
                chkUebersicht.Checked = False
            End If
            If chkExecute.Checked Then
                chkSystem.Checked = True
            Else
                chkSystem.Checked = False
            End If
            If chkExecute.Checked Then
                chkBericht.Checked = True
            Else
                chkBericht.Checked = False
            End If
            ' DV follows Read. Without Read it follows Write or Execute, so it is unchecked only
            ' when all three are off.
            If chkRead.Checked = False Then
                If chkWrite.Checked = True OrElse chkExecute.Checked = True Then
                    chkDV.Checked = True
                Else
                    chkDV.Checked = False
                End If
            Else
                chkDV.Checked = True
            End If
        End If
        bolZR_Gruppen_Change = False
    End Sub

    ''' <summary>
    ''' Works in the reverse direction from subZRGruppenAktualisierung: when the central setting
    ''' leaves composite rights in use, ticking a composite box also ticks the base rights it needs.
    ''' The handler does nothing while bolZR_Gruppen_Change is True, so the programmatic changes
    ''' made during binding and refresh do not feed back into the base rights.
    ''' </summary>
    Private Sub ZR_Gruppen_CheckedChanged(sender As Object, e As EventArgs) Handles chkKopieren.CheckedChanged, _
        chkUebersicht.CheckedChanged, chkBericht.CheckedChanged, chkSystem.CheckedChanged, chkDV.CheckedChanged

        ' The source is identified by the control's Name, read late-bound from sender. The Case
        ' strings below must therefore match the checkbox names, which are compared without case
        ' under Option Compare Text.
        Dim strGruppe As String

        'Leave if no change in ZR Gruppen is detected
        If bolZR_Gruppen_Change Then Exit Sub

        'Prüfung der zentralen Einstellung, ob Verbundrechte nich genutzt werden
        'Verbundrechte ausblenden bzw. disabled setzen
        'Dies entspricht einem veränderten Verhalten (Generalisierung)
        If Not modSettings.subReadBoolean("SysZROhneVerbundRechte", "A", Nothing) Then

            'Feststellung der Quelle
            strGruppe = sender.name.ToString

            'Belegung der Verbund-Rechte aufgrund der Stamm-Rechte
            Select Case strGruppe
                Case "chkBericht"

                    If chkBericht.Checked = True Then
                        chkExecute.Checked = True
                    Else
                        ' Unticking Bericht does not silently remove Execute. The user is asked,
                        ' and only Yes clears it; No leaves Execute set while Bericht is off.
                        drResult = MessageBox.Show("Möchten Sie die folgenden" & vbCrLf & _
                                        "Stamm-Zugriffsberechtigen löschen?" & vbCrLf & _
                                        " - " & "Execute",
                                        "Löschen Zugriffsberechtigungen", MessageBoxButtons.YesNo)
                        If drResult = DialogResult.Yes Then
                            chkExecute.Checked = False
                        End If
                    End If

                Case "chkKopieren"

                    ' Only ticking has an effect. Unticking Kopieren leaves Write and New as they
                    ' are, and the same holds for Uebersicht, DV and System below.
                    If chkKopieren.Checked Then
                        chkWrite.Checked = True
                        chkNew.Checked = True
                    End If

                Case "chkUebersicht"

                    If chkUebersicht.Checked Then
                        ' Uebersicht needs Read or Write. Read is added only when neither is set,
                        ' so an existing Write on its own is enough.
                        If Not chkRead.Checked And Not chkWrite.Checked Then
                            chkRead.Checked = True
                        End If
                    End If

                Case "chkDV"

                    If chkDV.Checked Then
                        ' DV is satisfied by any of Read, Write or Execute; Read is added only
                        ' when none of them is set.
                        If Not chkRead.Checked And Not chkWrite.Checked And Not chkExecute.Checked Then
                            chkRead.Checked = True
                        End If
                    End If

                Case "chkSystem"

                    If chkSystem.Checked = True Then
                        chkExecute.Checked = True
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the connection, the stored-procedure select and the adapter, fills the table "ZR"
    ''' with the given user's rights, and sets up bsZR with the DelFlag filter. It must run before
    ''' subDatenBindung, which binds to bsZR. A failure here is only reported, so the later steps
    ''' work with whatever objects were created before it.
    ''' </summary>
    Public Sub subDBZugriff(ByVal intAnwenderdetailsIdent As Int32)
        modDB.subAktuelleDatenbank()

        Dim intZRAnzahl As Int32 = 0
        Dim intZRNamenAnzahl As Int32 = 0

        'Haupttabelle (nur weil füher Methode 1:1 Beziehung gewählt wurde)
        Try
            'Zugriffsrechte - Vorbesetzt mit Haupttabelle
            con = New SqlConnection()
            con.ConnectionString = strConnectionString
            dsAlleTabellen = New DataSet()
            cmdZR = New SqlCommand
            cmdZR.Connection = con
            cmdZR.CommandType = CommandType.StoredProcedure
            daZR = New SqlDataAdapter(cmdZR)
            ' AddWithKey also loads the primary key, so rows can be located by key. The loop
            ' further down makes the key column writable again.
            daZR.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints are off only while Fill runs. Turning them back on checks the loaded
            ' rows, and a violation throws into the Catch below.
            dsAlleTabellen.EnforceConstraints = False

            'Auszulegende Store Procedure
            cmdZR.CommandText = "usp_SelectAnwenderZugriffsrechteKomplex"
            With cmdZR.Parameters
                .Add("@AnwenderIdent", SqlDbType.SmallInt).Value = intAnwenderdetailsIdent
            End With

            'Fill
            intZRAnzahl = daZR.Fill(dsAlleTabellen, strTabelle)
            dsAlleTabellen.EnforceConstraints = True

            'Build Commands
            cbZR = New SqlCommandBuilder(daZR)
            Dim strSqlInsertZR As String = "INSERT INTO [tblAnwenderZugriffsrechte] ([DelFlag], [AnwenderdetailsIdent], [ZRKennung], [Standardwahl], [ZRRead], " & _
                                            "[ZRWrite], [ZRNew], [ZRDelete], [ZRExecute], [ZRDatumVon], [ZRDatumBis], [Bemerkung], [Sperre]) " & _
                                            "VALUES (@p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)"
            Dim strSqlUpdateZR As String = "UPDATE [tblAnwenderZugriffsrechte] SET [DelFlag] = @p1, [AnwenderdetailsIdent] = @p2, [ZRKennung] = @p3, " & _
                                           "[Standardwahl] = @p4, [ZRRead] = @p5, [ZRWrite] = @p6, [ZRNew] = @p7, [ZRDelete] = @p8, [ZRExecute] = @p9, " & _
                                           "[ZRDatumVon] = @p10, [ZRDatumBis] = @p11, [Bemerkung] = @p12, [Sperre] = @p13 " & _
                                           "WHERE (([AnwenderZRIdent] = @p14) AND ([DelFlag] = @p15) AND ([AnwenderdetailsIdent] = @p16) AND " & _
                                            "([ZRKennung] = @p17) AND ([Standardwahl] = @p18) AND ([ZRRead] = @p19) AND ([ZRWrite] = @p20) AND " & _
                                            "([ZRNew] = @p21) AND ([ZRDelete] = @p22) AND ([ZRExecute] = @p23) AND ((@p24 = 1 AND [ZRDatumVon] IS NULL) OR " & _
                                            "([ZRDatumVon] = @p25)) AND ((@p26 = 1 AND [ZRDatumBis] IS NULL) OR ([ZRDatumBis] = @p27)) AND ([Sperre] = @p28))"
            Dim strSqlDeleteZR As String = "DELETE FROM [tblAnwenderZugriffsrechte] " & _
                                           "WHERE (([AnwenderZRIdent] = @p1) AND ([DelFlag] = @p2) AND ([AnwenderdetailsIdent] = @p3) AND " & _
                                           "([ZRKennung] = @p4) AND ([Standardwahl] = @p5) AND ([ZRRead] = @p6) AND ([ZRWrite] = @p7) AND " & _
                                           "([ZRNew] = @p8) AND ([ZRDelete] = @p9) AND ([ZRExecute] = @p10) AND ((@p11 = 1 AND [ZRDatumVon] IS NULL) OR " & _
                                           "([ZRDatumVon] = @p12)) AND ((@p13 = 1 AND [ZRDatumBis] IS NULL) OR ([ZRDatumBis] = @p14)) AND ([Sperre] = @p15))"

            'Ändere die DataColumnen die ReadOnly nicht einbeziehen
            For Each dcColEdit As DataColumn In dsAlleTabellen.Tables(strTabelle).Columns
                ' Clears ReadOnly on the key column, because btnInsert_Click assigns it a value
                ' and subNewRecord stores the identity returned by the database into it.
                If dcColEdit.ColumnName = "AnwenderZRIdent" Then dcColEdit.ReadOnly = False
            Next dcColEdit

            'Binding Zugriffsrechte
            bsZR = New BindingSource()
            bsZR.DataSource = dsAlleTabellen
            bsZR.DataMember = strTabelle

            'DelFlag - verhindern der Anzeige von Datensätzen/ Zeilen die als gelöscht markiert wurden
            Dim strFilter As String
            ' Rows with DelFlag set stay in the table but are hidden from the grid and the detail
            ' fields. The Insert filter loop skips them as well, so their areas can be picked
            ' again.
            strFilter = "DelFlag = 0"
            bsZR.Filter = strFilter

        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subDBZugriff"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler bei Datenbankzugriff"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Datenbankzugriff", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Creates the grid columns in code, one per bound field, hides the technical ones and shows
    ''' only the area key, the three level names and the explanation. It then binds the grid and the
    ''' detail controls to bsZR. The column Names matter, because subLesenSettings and
    ''' subSchreibenSettings address columns by them.
    ''' </summary>
    Public Sub subDatenBindung()
        Dim dgvTextboxColumnAZRIdent As DataGridViewTextBoxColumn
        Dim dgvCheckBoxColumnDelFlag As DataGridViewCheckBoxColumn
        Dim dgvTextboxColumnAZRIdentvonDetails As DataGridViewTextBoxColumn
        Dim dgvTextboxColumnZRK As DataGridViewTextBoxColumn
        Dim dgvCheckBoxColumnSTD As DataGridViewCheckBoxColumn
        Dim dgvCheckBoxColumnZRRead As DataGridViewCheckBoxColumn
        Dim dgvCheckBoxColumnZRWrite As DataGridViewCheckBoxColumn
        Dim dgvCheckBoxColumnZRNew As DataGridViewCheckBoxColumn
        Dim dgvCheckBoxColumnZRDelete As DataGridViewCheckBoxColumn
        Dim dgvCheckBoxColumnZRExecute As DataGridViewCheckBoxColumn
        Dim dgvTextboxColumnZRDatumVon As DataGridViewTextBoxColumn
        Dim dgvTextboxColumnZRDatumBis As DataGridViewTextBoxColumn
        Dim dgvCheckBoxColumnSperr As DataGridViewCheckBoxColumn
        Dim dgvTextboxColumnBem As DataGridViewTextBoxColumn

        Dim dgvTextboxColumnZRN As DataGridViewTextBoxColumn
        Dim dgvTextboxColumnZRNUG1 As DataGridViewTextBoxColumn
        Dim dgvTextboxColumnZRNUG2 As DataGridViewTextBoxColumn
        Dim dgvTextboxColumnZRNBeschreibung As DataGridViewTextBoxColumn

        Try
            ' AnwenderZRIdent
            dgvTextboxColumnAZRIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnAZRIdent
                .DataPropertyName = "AnwenderZRIdent"
                .HeaderText = "AnwenderZRIdent"
                .Name = "AnwenderZRIdent"
                .Visible = False
            End With

            ' DelFlag
            dgvCheckBoxColumnDelFlag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            ' Tabellen-Detailkennung
            dgvTextboxColumnAZRIdentvonDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnAZRIdentvonDetails
                .DataPropertyName = "AnwenderdetailsIdent"
                .HeaderText = "AnwenderdetailsIdent"
                .Name = "AnwenderdetailsIdent"
                .Visible = False
            End With

            ' ZRKennung
            dgvTextboxColumnZRK = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRK
                .DataPropertyName = "ZRKennung"
                .HeaderText = "ZR Bereichs Kennung"
                .Name = "ZRKennung"
                .Visible = True
            End With

            ' ZRKStandardwahl
            dgvCheckBoxColumnSTD = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnSTD
                .DataPropertyName = "Standardwahl"
                .HeaderText = "Standardwahl"
                .Name = "Standardwahl"
                .Visible = False
            End With

            ' ZRRead
            dgvCheckBoxColumnZRRead = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnZRRead
                .DataPropertyName = "ZRRead"
                .HeaderText = "ZRRead"
                .Name = "ZRRead"
                .Visible = False
            End With

            ' ZRWrite
            dgvCheckBoxColumnZRWrite = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnZRWrite
                .DataPropertyName = "ZRWrite"
                .HeaderText = "ZRWrite"
                .Name = "ZRWrite"
                .Visible = False
            End With

            ' ZRNew
            dgvCheckBoxColumnZRNew = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnZRNew
                .DataPropertyName = "ZRNew"
                .HeaderText = "ZRNew"
                .Name = "ZRNew"
                .Visible = False
            End With

            ' ZRDelete
            dgvCheckBoxColumnZRDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnZRDelete
                .DataPropertyName = "ZRDelete"
                .HeaderText = "ZRDelete"
                .Name = "ZRDelete"
                .Visible = False
            End With

            ' ZRExecute
            dgvCheckBoxColumnZRExecute = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            With dgvCheckBoxColumnZRExecute
                .DataPropertyName = "ZRExecute"
                .HeaderText = "ZRExecute"
                .Name = "ZRExecute"
                .Visible = False
            End With

            ' ZRDatumVon
            dgvTextboxColumnZRDatumVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRDatumVon
                .DataPropertyName = "ZRDatumVon"
                .HeaderText = "ZRDatumVon"
                .Name = "ZRDatumVon"
                .Visible = False
            End With

            ' ZRDatumBis
            dgvTextboxColumnZRDatumBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRDatumBis
                .DataPropertyName = "ZRDatumBis"
                .HeaderText = "ZRDatumBis"
                .Name = "ZRDatumBis"
                .Visible = False
            End With

            'Anbindung an DB -> SRF - Test Tage -> ohne Funktion
            Dim dataGridViewCellStyle As DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            dataGridViewCellStyle.NullValue = "..."
            dataGridViewCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim dgvTextboxColumnS As DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnS
                .DefaultCellStyle = dataGridViewCellStyle
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = False
            End With

            ' Sperre
            dgvCheckBoxColumnSperr = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            dgvCheckBoxColumnSperr.DataPropertyName = "Sperre"
            dgvCheckBoxColumnSperr.HeaderText = "Sperre"
            dgvCheckBoxColumnSperr.Name = "Sperre"
            dgvCheckBoxColumnSperr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
            dgvCheckBoxColumnSperr.Visible = False

            'Bemerkung ausfüllen
            dgvTextboxColumnBem = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnBem
                .DataPropertyName = "Bemerkung"
                .HeaderText = "Bemerkung"
                .Name = "Bemerkung"
                .Visible = False
            End With

            'Anbindung der Zugriffsrechtengruppen (Stufen)

            ' ZR Name
            dgvTextboxColumnZRN = New System.Windows.Forms.DataGridViewTextBoxColumn()
            ' ZRName alone fills the remaining width. Because its AutoSizeMode is Fill,
            ' subLesenSettings does not apply a saved width to it.
            With dgvTextboxColumnZRN
                .DataPropertyName = "ZRName"
                .HeaderText = "ZR Bereich Stufe 1"
                .Name = "ZRName"
                .Visible = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.TopLeft
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' ZR Untername 1
            dgvTextboxColumnZRNUG1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRNUG1
                .DataPropertyName = "ZRNameUG1"
                .HeaderText = "ZR Bereich Stufe 2"
                .Name = "ZRNameUG1"
                .Visible = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.TopLeft
            End With

            ' ZR Untername 2
            dgvTextboxColumnZRNUG2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRNUG2
                .DataPropertyName = "ZRNameUG2"
                .HeaderText = "ZR Bereich Stufe 3"
                .Name = "ZRNameUG2"
                .Visible = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.TopLeft
            End With

            ' ZR Name Beschreibung
            dgvTextboxColumnZRNBeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
            With dgvTextboxColumnZRNBeschreibung
                .DataPropertyName = "ZRNameBeschreibung"
                .HeaderText = "ZR Erklärung"
                .Name = "ZRNameBeschreibung"
                .Visible = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.TopLeft
            End With

            'Binding bsZR
            With dgvDatenAnzeige
                ' The order of adding sets the default display order, which saved DisplayIndex
                ' values later rearrange.
                .Columns.Add(dgvTextboxColumnAZRIdent)
                .Columns.Add(dgvCheckBoxColumnDelFlag)
                .Columns.Add(dgvTextboxColumnAZRIdentvonDetails)
                .Columns.Add(dgvTextboxColumnZRK) ' ZR Kennung / Nummer
                .Columns.Add(dgvCheckBoxColumnSTD) 'Standardwahl
                .Columns.Add(dgvCheckBoxColumnZRRead)
                .Columns.Add(dgvCheckBoxColumnZRWrite)
                .Columns.Add(dgvCheckBoxColumnZRNew)
                .Columns.Add(dgvCheckBoxColumnZRDelete)
                .Columns.Add(dgvCheckBoxColumnZRExecute)
                .Columns.Add(dgvTextboxColumnZRDatumVon)
                .Columns.Add(dgvTextboxColumnZRDatumBis)
                .Columns.Add(dgvCheckBoxColumnSperr) 'Sperre
                .Columns.Add(dgvTextboxColumnBem) 'Bemerkung
                .Columns.Add(dgvTextboxColumnZRN) 'ZR Bereich Stufe 1
                .Columns.Add(dgvTextboxColumnZRNUG1) 'ZR Bereich Stufe 2
                .Columns.Add(dgvTextboxColumnZRNUG2) 'ZR Bereich Stufe 3
                .Columns.Add(dgvTextboxColumnZRNBeschreibung) 'ZR Erklärung
            End With

            ' Rows grow to fit the wrapped text of the displayed cells, which matches the WrapMode
            ' set on the name columns.
            dgvDatenAnzeige.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            With dgvDatenAnzeige
                .DataSource = bsZR
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'Binding Detailfelder
            _11txbZRKennung.DataBindings.Add("Text", bsZR, "ZRKennung")
            _11txbZRName.DataBindings.Add("Text", bsZR, "ZRName")
            _11txbZRNameUG1.DataBindings.Add("Text", bsZR, "ZRNameUG1")
            _11txbZRNameUG2.DataBindings.Add("Text", bsZR, "ZRNameUG2")
            _11txbZRNameBeschreibung.DataBindings.Add("Text", bsZR, "ZRNameBeschreibung")
            _10txbBemerkung.DataBindings.Add("Text", bsZR, "Bemerkung")

            chkRead.DataBindings.Add("Checked", bsZR, "ZRRead", True)
            chkWrite.DataBindings.Add("Checked", bsZR, "ZRWrite", True)
            chkNew.DataBindings.Add("Checked", bsZR, "ZRNew", True)
            chkDelete.DataBindings.Add("Checked", bsZR, "ZRDelete", True)
            chkExecute.DataBindings.Add("Checked", bsZR, "ZRExecute", True)

            ' The date boxes bind their DBValue property. The date pickers are not bound; the
            ' ValueChanged and LostFocus handlers at the end of the form keep them in step.
            dtxbGueltigVon.DataBindings.Add("DBValue", bsZR, "ZRDatumVon")
            dtxbGueltigBis.DataBindings.Add("DBValue", bsZR, "ZRDatumBis")

            chkSperre.DataBindings.Add("Checked", bsZR, "Sperre", True)

            'Designformierung - schaltet das setzen anderer Rechte aus
            bolZR_Gruppen_Change = False
        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subDatenBindung"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler bei Datenbindung"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Datenbindung", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error, _
                                 MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Function subNewRecord() As Boolean
        Dim insertCmdZR As SqlCommand

        Try
            ' Assigning the connection string requires con to be closed; the Finally block below
            ' closes it again after each call.
            con.ConnectionString = strConnectionString
            insertCmdZR = New SqlCommand
            insertCmdZR.Connection = con
            insertCmdZR.CommandType = CommandType.StoredProcedure
            insertCmdZR.CommandText = "usp_IdentityNewAnwenderZugriffsrechte"
            With insertCmdZR.Parameters
                ' Each parameter takes its value from bsZR.Current, so the row must already hold
                ' the user's choices. DBNull values, such as empty dates, are sent as NULL.
                .Add("@DelFlag", SqlDbType.Bit).Value = bsZR.Current("DelFlag")
                .Add("@AnwenderdetailsIdent", SqlDbType.SmallInt).Value = bsZR.Current("AnwenderdetailsIdent")
                .Add("@ZRKennung", SqlDbType.VarChar, 15).Value = bsZR.Current("ZRKennung")
                .Add("@Standardwahl", SqlDbType.Bit).Value = bsZR.Current("Standardwahl")
                .Add("@ZRRead", SqlDbType.Bit).Value = bsZR.Current("ZRRead")
                .Add("@ZRWrite", SqlDbType.Bit).Value = bsZR.Current("ZRWrite")
                .Add("@ZRNew", SqlDbType.Bit).Value = bsZR.Current("ZRNew")
                .Add("@ZRDelete", SqlDbType.Bit).Value = bsZR.Current("ZRDelete")
                .Add("@ZRExecute", SqlDbType.Bit).Value = bsZR.Current("ZRExecute")
                .Add("@ZRDatumVon", SqlDbType.Date).Value = bsZR.Current("ZRDatumVon")
                .Add("@ZRDatumBis", SqlDbType.Date).Value = bsZR.Current("ZRDatumBis")
                .Add("@Sperre", SqlDbType.Bit).Value = bsZR.Current("Sperre")
                .Add("@Bemerkung", SqlDbType.VarChar, -1).Value = bsZR.Current("Bemerkung")
                ' Output parameter that the procedure fills with the new row's key; it is read
                ' after ExecuteNonQuery.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            'Versuchsweise - dies verursacht ein Fehler bei der Datumsgültigkeit der Zugriffskennung
            If con.State = ConnectionState.Closed Then con.Open()
            insertCmdZR.ExecuteNonQuery()

            'bsZR -> Transfer der SQL-variablen AnwenderZRIdent (oben verwendet) in das Bindungsobjekt 
            bsZR.Current("AnwenderZRIdent") = insertCmdZR.Parameters("@identity").Value
            bsZR.EndEdit()
            ' AcceptChanges marks every row Unchanged, so the adapter will not try to insert this
            ' row again.
            dsAlleTabellen.AcceptChanges()
            Return True
        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subNewRecord"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Anlegen eines Datensatzes nicht möglich"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Neuer Ort", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
            Return False
        Finally
            ' Runs on success and on failure alike, leaving con closed for the next
            ' ConnectionString assignment.
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Starts insert mode: settles any pending change, adds a blank row with defaults, locks the
    ''' grid and the Insert and Delete buttons, relabels the buttons to Verwerfen and Sichern, and
    ''' opens frmAnwenderZRNamenSMMulti to pick the area. The row is not stored here. FormClosing
    ''' stores or discards it when Sichern, Verwerfen or the title-bar close is used.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        Dim intZRKFilterkriterium As Integer
        Dim strZRKFilterkriterium As String
        Dim drZugriffkennungen As DataRow

        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            'Designformierung
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' bolStart stays False while the row is filled in, so RowValidating cannot run
            ' fctAktion during AddNew and the field assignments. Once strAktion is "NEW",
            ' RowValidating stays out anyway.
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            bsZR.AddNew()
            bsZR.MoveLast() ' Mono's AddNew leaves the position on the row before
            Me.Text = arrFormText(1)
            ' AnwenderZRIdent gets AnwenderIdent only as a provisional value; subNewRecord
            ' replaces it with the identity from the database.
            bsZR.Current("AnwenderZRIdent") = AnwenderIdent ' Link zu Details
            bsZR.Current("DelFlag") = False
            chkSperre.Checked = False
            bsZR.Current("Sperre") = 0 'Eventuelle Zugriffsprobleme
            ' AnwenderdetailsIdent ties the new row to the user being edited.
            bsZR.Current("AnwenderdetailsIdent") = AnwenderIdent '
            bsZR.Current("ZRKennung") = "" 'Einsetzen des Textfeldes wird schon vom System übernommen
            ' Row fields and their bound controls are both cleared, and the same pattern is
            ' repeated for the remaining fields below.
            _11txbZRKennung.Text = ""
            bsZR.Current("Standardwahl") = False
            bsZR.Current("ZRRead") = False
            chkRead.Checked = False
            bsZR.Current("ZRWrite") = False
            chkWrite.Checked = False
            bsZR.Current("ZRNew") = False
            chkNew.Checked = False
            bsZR.Current("ZRDelete") = False
            chkDelete.Checked = False
            bsZR.Current("ZRExecute") = False
            chkExecute.Checked = False
            bsZR.Current("ZRName") = "" 'Einsetzen des Textfeldes wird schon vom System übernommen
            _11txbZRName.Text = ""
            bsZR.Current("ZRNameUG1") = "" 'Einsetzen des Textfeldes wird schon vom System übernommen
            _11txbZRNameUG1.Text = ""
            bsZR.Current("ZRNameUG2") = "" 'Einsetzen des Textfeldes wird schon vom System übernommen
            _11txbZRNameUG2.Text = ""
            dtxbGueltigVon.Text = ""
            dtxbGueltigBis.Text = ""

            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            'Aktionsfeststellung
            strAktion = "NEW"

            Me.Text = arrFormText(1)

            bolStart = True

            'Befüllung der Zugriffsgruppen-Kürzelliste, welche gerade von einem Anwender verwendet wird
            'Sortierung und Ausfilterung - Wegfilterung
            'Kopplung Filtersatz: strZRKFilterkriterium -> Form frmAnwenderZRNamenSMMulti
            strZRKFilterkriterium = "ZRKennung NOT IN ("
            ' Builds a filter that excludes the areas the user already holds, so the picker offers
            ' only areas not yet assigned. Example: undeleted rows with the keys ADM and COG give
            ' "ZRKennung NOT IN ('ADM', 'COG')". A row with DelFlag True is left out, so its area
            ' can be chosen again. The counter exists only to put a comma before every key except
            ' the first.
            intZRKFilterkriterium = 0
            For Each drZugriffkennungen In dsAlleTabellen.Tables("ZR").Rows
                'Ist das Zugriffskennzeichen schon gelöscht, ist die Weiterverarbeitung für den Filter unproblematisch
                If drZugriffkennungen("DelFlag") = True Then
                Else
                    intZRKFilterkriterium = intZRKFilterkriterium + 1
                    If intZRKFilterkriterium = 1 Then
                        'Zusammenbau der Filterzeichenfolge für Aufruf ZRN Auswahl
                        strZRKFilterkriterium = strZRKFilterkriterium & "'" & drZugriffkennungen("ZRKennung") & "'"
                    Else
                        'Zusammenbau der Filterzeichenfolge for Aufruf ZRN Auswahl
                        strZRKFilterkriterium = strZRKFilterkriterium & ", " & "'" & drZugriffkennungen("ZRKennung") & "'"
                    End If
                End If
            Next
            strZRKFilterkriterium = strZRKFilterkriterium & ")"
            ' When no key was collected the text stays "ZRKennung NOT IN ()". It is then replaced
            ' by an empty string, which is handed to the picker as no filter, so every area is
            ' offered.
            If strZRKFilterkriterium = "ZRKennung NOT IN ()" Then
                'Falls kein Filterwert vorhanden ist, wird der Filterstring genullt - Aufzeige alle Werte ohne Filter
                'Dies ist ein Angleich des strings auch bei Multifilter, welcher eine nullnachgeordnete Klammerung aufweist
                strZRKFilterkriterium = ""
            End If
            ' Resultat z.B. strZRKFilterkriterium = "ZRKennung NOT IN ('ADM', 'COG', 'IMA', 'INH')

            'Eingabe Detaildaten
            'synchronisiere Kennung
            'frmZugriffsgruppenAuswahl - Einzel- und Mehrfachauswahl-Formulare sind jetzt zusammengefasst zu frmAnwenderZRNamenSMMulti
            Using frmAZRSMM As New frmAnwenderZRNamenSMMulti
                With frmAZRSMM
                    .Filtertext = strZRKFilterkriterium
                    ' Only OK copies the chosen area. On Cancel the blank row stays and the form
                    ' remains in insert mode until closing saves or discards it. Each base-right
                    ' box is checked from the area's default (...Std) and enabled from its allowed
                    ' flag (...Aktiv), matching what subZRGruppenAktualisierung does for existing
                    ' rows.
                    If .ShowDialog() = DialogResult.OK Then
                        'Synchronisation der Felder zum Control
                        bsZR.Current("ZRKennung") = .ZRN_Kennung
                        _11txbZRKennung.Text = .ZRN_Kennung
                        bsZR.Current("ZRName") = .ZRN_Name
                        _11txbZRName.Text = .ZRN_Name
                        bsZR.Current("ZRNameUG1") = .ZRN_NameUG1 'is moved to .Current
                        _11txbZRNameUG1.Text = .ZRN_NameUG1
                        bsZR.Current("ZRNameUG2") = .ZRN_NameUG2 'is moved to .Current
                        _11txbZRNameUG2.Text = .ZRN_NameUG2
                        bsZR.Current("ZRNameBeschreibung") = .ZRN_Beschreibung
                        _11txbZRNameBeschreibung.Text = .ZRN_Beschreibung

                        'synchronisiere ZRGruppen
                        chkRead.Checked = .ZRN_ReadStd
                        chkRead.Enabled = .ZRN_ReadAktiv
                        chkWrite.Checked = .ZRN_WriteStd
                        chkWrite.Enabled = .ZRN_WriteAktiv
                        chkNew.Checked = .ZRN_NewStd
                        chkNew.Enabled = .ZRN_NewAktiv
                        chkDelete.Checked = .ZRN_DeleteStd
                        chkDelete.Enabled = .ZRN_DeleteAktiv
                        chkExecute.Checked = .ZRN_ExecuteStd
                        chkExecute.Enabled = .ZRN_ExecuteAktiv
                    End If
                End With
            End Using

        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "btnInsert_Click"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Anlegen eines neuen Records"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Neuer Datensatz", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes in two steps. RemoveCurrent deletes the underlying DataRow, which for a stored row
    ''' means marking it Deleted, so it leaves the view but stays in the table. fctAktion then asks
    ''' for confirmation and either sends the DELETE through fctUpdate or restores the row with
    ''' RejectChanges. With no current row, RemoveCurrent throws and the Catch reports it.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try

            'Datensatzmarkierung
            bsZR.RemoveCurrent()
            bsZR.EndEdit()

            'Aktionsfeststellung
            strAktion = "DEL"

            ' The title shows the delete text until the DEL branch of fctAktion restores the
            ' normal title.
            Me.Text = arrFormText(2)

            fctAktion()

        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "btnDelete_Click"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Löschen des Datensatzes"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Löschen Datensatz", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending edit. When modFunktionen.fctHatGeaendert reports changes for the table,
    ''' it validates them and then writes or discards them, depending on strAktion and the user's
    ''' answer. Returns True only when fctValidierung blocks saving, which leaves the changes
    ''' pending; RowValidating then stays on the row and btnInsert_Click aborts. Every other path
    ''' falls through and returns False.
    ''' </summary>
    Public Function fctAktion() As Boolean

        ' EndEdit comes first so that a value still being edited in a bound control reaches the
        ' row before changes are checked.
        bsZR.EndEdit()

        If modFunktionen.fctHatGeaendert(dsAlleTabellen, _
                                         strTabelle, _
                                         strAktion, _
                                         "") Then

            ' Null-Prüfung
            If fctValidierung() Then
                Return True
            End If

            'Update der Datenbank
            Select Case strAktion
                Case "EDIT"

                    ' In edit mode, Yes saves all pending changes. Any other answer discards every
                    ' unsaved change in the dataset, not only the current row's.
                    If modDialoge.fctCrossChangeMonitoring() = DialogResult.Yes Then
                        fctUpdate()
                    Else
                        dsAlleTabellen.RejectChanges()
                    End If
                Case "DEL"

                    ' Whatever the answer, the mode returns to "EDIT" and the title to normal, so
                    ' the next row change is handled as an edit again.
                    If modDialoge.fctCrossDeleteMonitoring() = DialogResult.Yes Then
                        fctUpdate()
                        strAktion = "EDIT"
                    Else
                        dsAlleTabellen.RejectChanges()
                        strAktion = "EDIT"
                    End If


                    Me.Text = arrFormText(0)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Writes the table's pending changes through daZR, with delete and update commands built
    ''' freshly on each call, and returns True on success. If the adapter raises a concurrency
    ''' exception, the user chooses between reloading, which returns False, and dropping the local
    ''' changes, which returns True. In insert mode, or on any other error, the function returns
    ''' False.
    ''' </summary>
    Public Function fctUpdate() As Boolean
        Try
            'Löschen
            daZR.DeleteCommand = fctCreateDeleteCommand(con)
            daZR.UpdateCommand = fctCreateUpdateCommand(con)
            daZR.Update(dsAlleTabellen, strTabelle)

            ' bolChanges later tells the caller, through DialogResult, that something was written.
            bolChanges = True
            Return True
        Catch ex As DBConcurrencyException
            'Abfragen wie es weitergehen soll - überarbeitet
            Select Case strAktion
                ' In insert mode a concurrency error gets no question, and the function ends with
                ' False.
                Case "NEW"
                Case "EDIT"

                    ' Yes reloads from the database, losing the local edits, and returns False so
                    ' that FormClosing keeps the form open on the fresh data.
                    If modDialoge.fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        dsAlleTabellen.RejectChanges()
                        Return True
                    End If

                Case "DEL"

                    If modDialoge.fctCrossDeleteMonitoring() = DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        dsAlleTabellen.RejectChanges()
                        Return True
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subUpdate"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Parallelitätsverletzung", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Discards everything in dsAlleTabellen, including unsaved changes, and refills "ZR" with the
    ''' same adapter and parameter value as the first load. bsZR and the grid then show the database
    ''' state again.
    ''' </summary>
    Public Sub subDatasetFill()
        Try
            dsAlleTabellen.Clear()
            dsAlleTabellen.EnforceConstraints = False
            daZR.Fill(dsAlleTabellen, strTabelle)
            dsAlleTabellen.EnforceConstraints = True
        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subDatasetFill"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Laden"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Parallelitätsverletzung", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Focus tracking keeps bolLostDGV current for RowValidating.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub


    ''' <summary>
    ''' Saves or discards a changed row when the user moves to another grid row. The check runs only
    ''' after loading (bolStart), while the grid still has focus, and outside insert mode. If
    ''' fctAktion reports a blocked validation, Cancel keeps the selection on the row being left.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, _
        e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating

        'Verursacht ein Endlosschlaufe -> leaving -> Pruefung -> etc

        'Prüfung nach Datenanzeige und Änderung durch Fokuswechsel
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolErgebnis As Boolean = fctAktion()
            If bolErgebnis Then
                e.Cancel = True
                bolErgebnis = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Duplicate check before saving. It compares the current row's Briefanrede and
    ''' BriefanredeKurzbezeichnung, both trimmed, with every other row, and returns True after a
    ''' message when either one matches. In "DEL" mode nothing is checked, and any exception is
    ''' swallowed. In both of those cases the function ends without a Return and yields False, which
    ''' callers treat as passed.
    ''' </summary>
    Public Function fctValidierung() As Boolean

        Dim intStattID As Integer
        Dim dvAnreden As DataView
        Dim drvAnrede As DataRowView
        Dim bolDelFlag As Boolean
        Dim intBriefanredeIdent As Integer
        Dim strBriefanredeKurzbezeichnung As String
        Dim strBriefanrede As String
        Dim strAktuelleKurzbezeichnung As String
        Dim strAktuelleBriefanrede As String

        Dim blnDPlocked As Boolean
        Dim blnKZpresent As Boolean
        Dim blnDuplicate As Boolean

        Dim bolDoubletCheck As Boolean
        Dim bolDoubletLocked As Boolean
        Dim bolDoubletCompleteLock As Boolean

        Try
            If strAktion <> "DEL" Then
                'Prüfung automatisiert - manuelleEingabe entfernt
                intStattID = 0
                strBriefanredeKurzbezeichnung = Nothing
                strBriefanrede = Nothing 'Statt Kurzbezeichnung
                bolDoubletCompleteLock = False
                bolDelFlag = False

                'Aktuelle Eingabe
                intBriefanredeIdent = bsZR.Current("BriefanredeIdent")
                strAktuelleKurzbezeichnung = bsZR.Current("BriefanredeKurzbezeichnung")
                strAktuelleBriefanrede = bsZR.Current("Briefanrede")

                bolDoubletCheck = False
                blnDuplicate = False
                bolDoubletLocked = False
                blnDPlocked = False
                blnKZpresent = False

                'Ginge auch direkt auf die DB zu.....
                'Überprüfung über Tabelle
                dvAnreden = New DataView(dsAlleTabellen.Tables(strTabelle))
                ' The filter excludes the row being validated by its own ident, so a row never
                ' counts as its own duplicate; for ident 7 it reads "BriefanredeIdent <> 7". The
                ' text is built by concatenation, so the ident must be numeric.
                dvAnreden.RowFilter = "BriefanredeIdent <> " & bsZR.Current("BriefanredeIdent")

                'Abfrage Konzept:
                'Erster Check kommt das Teil vor (IST oder NOTIST).
                'Zweiter Check ob vorhandenes Teil gedoppelt vorkommt (IST oder NOTIST).
                'Doppelte oder mehrfache Datensätze können durch diese Methode festgestellt werden.
                For Each drvAnrede In dvAnreden
                    intStattID = CInt(drvAnrede("BriefanredeIdent"))
                    strBriefanrede = CStr(drvAnrede("Briefanrede"))
                    strBriefanredeKurzbezeichnung = CStr(drvAnrede("BriefanredeKurzbezeichnung"))
                    bolDelFlag = CBool(drvAnrede("DelFlag"))

                    'Prüfung, ob doppelte Einträge vorhanden sind (Name oder Kurzbezeichnung)
                    If strAktuelleBriefanrede.Trim = strBriefanrede.Trim _
                        Or strAktuelleKurzbezeichnung.Trim = strBriefanredeKurzbezeichnung.Trim Then
                        'Datensatz vorhanden 
                        blnDuplicate = True
                        ' bolDoubletCompleteLock was set False above, so the first match leaves
                        ' the loop through the Else branch with only blnDuplicate set.
                        If bolDoubletCompleteLock Then

                            'Sofortige Entscheidung bei doppeltem Vorkommen - es handelt sich um einen doppelten Datensatz, was nicht gewünsch ist
                            bolDoubletLocked = True
                            Exit For
                        Else
                            'Abbruch, da Duplikate möglich
                            Exit For
                        End If
                    End If
                Next

                'Validierungsentscheidungen

                'Doppeltes Vorkommen > Entscheidung
                'Das Problem ist festgestellt worden. Jetzt die Problemauwertung zur Darstellung bringen.

                'Falls der Datensatz schon vorhanden war, Abbruch
                If blnDuplicate Then
                    'Gesperrt versus nicht gesperrt
                    If bolDoubletLocked Then
                        MessageBox.Show("Die Briefanrede ist schon vorhanden!" & vbCrLf & _
                                        "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & _
                                        "Bitte die Daten anpassen", "Validierung")
                    Else
                        MessageBox.Show("Die Briefanrede ist schon vorhanden!" & vbCrLf & vbCrLf & _
                                        "Bitte die Daten anpassen", "Validierung")
                    End If
                    ' Either duplicate message ends in True, which callers treat as "do not save".
                    Return True
                End If

                'Falls der Datensatz in Bearbeitung Abbruch, wenn gesperrt
                'Will heißen, in Bearbeitung ist der Name kommt aber jetzt doppelt vor
                'Es wird die Sperre aller vorhandenen Duplikate vorausgesetzt
                If blnDPlocked = True Then
                    MessageBox.Show("Die Briefanrede kommt mehrfach vor!" & vbCrLf & _
                                    "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & _
                                    "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

                If blnKZpresent = True Then
                    MessageBox.Show("Die Kurzbezeichnung für die Briefanrede kommt mehrfach vor!" & vbCrLf & _
                                    "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & _
                                    "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

                'Erfolgreicher Durchlauf auch bei doppeltem Eintrag
                'Derzeit in Anwendung
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Marks the close as a cancel for FormClosing, then resets the marker once Close returns.
    ''' FormClosing often refuses the close (insert mode, failed save), and a later title-bar close
    ''' must not then count as a cancel.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

        Try

            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"

        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "btnAbbrechen_Click"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Abbrechen", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the close through the "OK" branch of FormClosing. In insert mode that stores the new
    ''' row and keeps the form open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try
            'Erstelle Ausgabe
            strCloseWoher = "OK"
            Me.Close()

        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "btnAbbrechen_Click"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Parallelitätsverletzung", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the size, location, seven splitter positions and the grid's column order and widths
    ''' stored by subSchreibenSettings under the "frmAnwZR_" keys. An empty saved size means nothing
    ''' usable is stored, and nothing else is read. If reading throws, the stored size is reset to
    ''' empty so the next opening starts from the designer layout, and bolSizeReset keeps this
    ''' closing from saving over that reset.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim arrGroupRows() As String
        Dim strGroupRow As String
        Dim arrSetting() As String
        Dim strTitle As String
        Dim sizControl As System.Drawing.Size

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()

            sizControl = modSettings.fctReadSize("frmAnwZR_Size", "A", Nothing)

            If Not sizControl.IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmAnwZR_Size", "A", Nothing)
                Me.Location = modSettings.fctReadPoint("frmAnwZR_Location", "A", Nothing)
                ' For each splitter a stored 0 counts as "not saved" and keeps the current
                ' distance; any other number is applied.
                Me.scDGV_Daten.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scDGV_Daten", "A", Nothing) = 0, _
                    scDGV_Daten.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scDGV_Daten", "A", Nothing))
                Me.scDaten_Steuerung.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scDaten_Steuerung", "A", Nothing) = 0, _
                    scDaten_Steuerung.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scDaten_Steuerung", "A", Nothing))
                Me.scZR_ZRGruppe.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scZR_ZRGruppe", "A", Nothing) = 0, _
                    scZR_ZRGruppe.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scZR_ZRGruppe", "A", Nothing))
                Me.scZR_Strg.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scZR_Strg", "A", Nothing) = 0, _
                    scZR_Strg.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scZR_Strg", "A", Nothing))
                Me.scUG1_UG2.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scUG1_UG2", "A", Nothing) = 0, _
                    scUG1_UG2.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scUG1_UG2", "A", Nothing))
                Me.scName_UG1.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scName_UG1", "A", Nothing) = 0, _
                    scName_UG1.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scName_UG1", "A", Nothing))
                Me.scGueltigVon_GueltigBis.SplitterDistance = If(modSettings.fctReadInt32("frmAnwZR_scGueltigVon_GueltigBis", "A", Nothing) = 0, _
                    scGueltigVon_GueltigBis.SplitterDistance, modSettings.fctReadInt32("frmAnwZR_scGueltigVon_GueltigBis", "A", Nothing))

                'ColumnIndexe (Array) in den Reihenfolge setzen und breite sowie anzeige Festlegen
                'Beispiel: "ColumnName1:1:25;ColumnName2:0:25;ColumnName3:3:125"

                arrGroupRows = modSettings.fctReadString("frmAnwZR_dgvDatenAnzeige_SI", "A", Nothing).Split(";")

                ' Each entry has the form "Name:DisplayIndex:Width". Example:
                ' "ZRKennung:3:120;ZRName:14:300" moves ZRKennung to display position 3 with width
                ' 120 and ZRName to position 14, skipping ZRName's width because its AutoSizeMode
                ' is Fill. A name with no matching column, or an entry missing a part, throws into
                ' the Catch, which resets the saved size.
                For Each strGroupRow In arrGroupRows

                    arrSetting = strGroupRow.Split(":")
                    With dgvDatenAnzeige.Columns(arrSetting(0))
                        .DisplayIndex = arrSetting(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                            OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrSetting(2)
                        End If
                    End With
                Next strGroupRow
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV_Daten.SplitterDistance = 277
            End If
        Catch ex As Exception
            'IsEmpty setzen
            strTitle = "Lesen Einstellungen"
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subLesenSettings"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler beim Lesen der Einstellungen"
            modDialoge.fctShowMessageError(arrMessage, _
                                 strTitle, _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error, _
                                 MessageBoxDefaultButton.Button1)

            'Setzen Size empty
            modSettings.subWriteSize("frmAnwZR_Size", New System.Drawing.Size(0, 0), "A", Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Stores the size, location, splitter distances and column layout under the same keys that
    ''' subLesenSettings reads. It is skipped after a failed read, when bolSizeReset is set.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim strTitle As String
        Dim sbGridSet As System.Text.StringBuilder
        Dim intColCount As Int32
        Dim clmColumns As DataGridViewColumn

        Try
            'Kann zu Abstürzen führen, da die Reihenfolge der Abarbeitungsprozeduren
            'nicht fest ist (Form Closing). Besonders bei DataGridView.

            If bolSizeReset Then Exit Sub

            modSettings.subWriteSize("frmAnwZR_Size", Me.Size, "A", Nothing)
            modSettings.subWritePoint("frmAnwZR_Location", Me.Location, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scDGV_Daten", Me.scDGV_Daten.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scDaten_Steuerung", Me.scDaten_Steuerung.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scZR_ZRGruppe", Me.scZR_ZRGruppe.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scZR_Strg", Me.scZR_Strg.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scUG1_UG2", Me.scUG1_UG2.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scName_UG1", Me.scName_UG1.SplitterDistance, "A", Nothing)
            modSettings.subWriteInt32("frmAnwZR_scGueltigVon_GueltigBis", Me.scGueltigVon_GueltigBis.SplitterDistance, "A", Nothing)

            sbGridSet = New System.Text.StringBuilder(2000)

            intColCount = 0
            ' Writes "Name:DisplayIndex:Width" for each column, joined by ";", for example
            ' "AnwenderZRIdent:0:100;DelFlag:1:100". The counter puts the separator before every
            ' entry except the first.
            For Each clmColumns In dgvDatenAnzeige.Columns
                'Beispiel: "ColumnName1:1:25;ColumnName2:0:25:False;ColumnName3:3:125"
                intColCount = intColCount + 1

                If intColCount <> 1 Then
                    sbGridSet.Append(";")
                End If

                sbGridSet.Append(clmColumns.Name.ToString & ":" & clmColumns.DisplayIndex.ToString & _
                                 ":" & clmColumns.Width.ToString)

            Next clmColumns

            modSettings.subWriteString("frmAnwZR_dgvDatenAnzeige_SI", sbGridSet.ToString, "A", Nothing)

        Catch ex As Exception
            strTitle = "Schreiben Einstellungen"
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "subSchreibenSettings"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Fehler beim Schreiben der Einstellungen"
            modDialoge.fctShowMessageError(arrMessage, _
                                 strTitle, _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Every way of closing (OK, Abbrechen or the title bar) arrives here, and strCloseWoher says
    ''' which one it was. In insert mode the close is always refused: the new row is stored or
    ''' discarded and the form goes back to edit mode. Otherwise pending changes are saved or
    ''' rejected after asking, and the close goes ahead unless validation or the update fails.
    ''' Finally the layout settings are written, and DialogResult tells the caller whether anything
    ''' was saved.
    ''' </summary>
    Private Sub frmZR_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' A close reported with CloseReason.None, or one flagged by ClosingFehlgeleitet while
            ' Aussensteuerung is set, is refused, and the flag is cleared.
            If e.CloseReason = CloseReason.None Or (ClosingFehlgeleitet And Aussensteuerung) Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            'Funktion Abbrechen - Verlassen der Form (Modus Close)
            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    ' In insert mode, OK and the title bar ask whether to continue the insert. Yes
                    ' validates the new row and stores it through subNewRecord; No throws it away.
                    If strAktion = "NEW" Then
                        'Neueinfügen
                        If modDialoge.fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            'Verursacht Fehlermeldung und Rücksetzung der Daten
                            If Not subNewRecord() Then e.Cancel = True : Exit Sub
                            ' bolChanges is set so that the caller later gets DialogResult Yes,
                            ' even though this particular close is refused.
                            bsZR.EndEdit()
                            bolChanges = True
                            'Designformierung
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ' Refusing the close is intended here: saving the new row ends insert
                            ' mode and returns the form to editing instead of closing it.
                            e.Cancel = True
                            subZR()
                            Exit Sub
                        Else
                            'Strukturen anpassen, Optionen "Einfügen OK" und "Abbrechen OK" sowie "Verlassen Form"
                            'Dies kann man auch als PreCancel - Prozedur bezeichnen.
                            bsZR.EndEdit()
                            ' RejectChanges drops the added row together with any other unsaved
                            ' change in the dataset.
                            dsAlleTabellen.RejectChanges()
                            'Reaktivierung der ursprünglichen Anpassung
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            ' Reselects the current grid row, if there is one, after the discarded
                            ' row has disappeared.
                            If dgvDatenAnzeige.CurrentRow Is Nothing Then
                            Else
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            subZR()
                            Exit Sub
                        End If
                    Else
                        bsZR.EndEdit()
                        ' Outside insert mode, unsaved changes trigger fctCrossCloseMonitoring.
                        ' Yes validates and writes them, and a failed validation or a False from
                        ' fctUpdate keeps the form open. Any other answer discards them and the
                        ' form closes.
                        If modFunktionen.fctHatGeaendert(dsAlleTabellen, strTabelle, strAktion, "") Then
                            If modDialoge.fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bsZR.EndEdit()
                                If fctUpdate() = False Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                dsAlleTabellen.RejectChanges()
                            End If
                        End If
                        ' Blocksequenzende
                    End If

                    'Zugriffs-Rechte
                    'Zugriff übernehmen
                    subZR()


                Case "ABBRECHEN"
                    ' Abbrechen in insert mode mirrors the branch above with the question
                    ' reversed. Yes to "Abbrechen fortsetzen?" discards the new row and No stores
                    ' it; in both cases the form stays open.
                    If strAktion = "NEW" Then
                        'Neueinfügen
                        If modDialoge.fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            ' CancelEdit ends the pending add on bsZR before RejectChanges clears
                            ' the dataset's changes.
                            bsZR.CancelEdit()

                            'Löschen von falschen Daten
                            dsAlleTabellen.RejectChanges()
                            'Strukturen anpassen, Optionen "Einfügen OK" und "Abbrechen OK" sowie "Verlassen Form"
                            'Dies kann man auch als PreCancel - Prozedur bezeichnen.

                            'Reaktivierung der ursprünglichen Anpassung
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow Is Nothing Then
                            Else
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            'Zugriffs-Rechte
                            'Zugriff übernehmen
                            subZR()

                            Exit Sub
                        Else
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If Not subNewRecord() Then e.Cancel = True : Exit Sub
                            bsZR.EndEdit()
                            dsAlleTabellen.AcceptChanges()
                            bolChanges = True
                            'Designformierung
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True

                            'Zugriffs-Rechte
                            'Zugriff übernehmen
                            subZR()

                            Exit Sub
                        End If
                    Else
                        bsZR.EndEdit()

                        If modFunktionen.fctHatGeaendert(dsAlleTabellen, strTabelle, strAktion, "") Then
                            ' Here the question is about cancelling, so Yes discards the changes
                            ' and any other answer saves them. This is the reverse of
                            ' fctCrossCloseMonitoring in the branch above.
                            If modDialoge.fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then
                                dsAlleTabellen.RejectChanges()
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bsZR.EndEdit()
                                If fctUpdate() = False Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        'Zugriffs-Rechte
                        'Zugriff übernehmen
                        subZR()

                    End If
                    ' Blocksequenzende
            End Select

            ' Only a close that goes ahead reaches this point, because every refused path has
            ' already left through Exit Sub.
            subSchreibenSettings()

            'Die Bestätigung über Veränderungen weitergeben (frmZR wird als Dialog geöffnet)
            If bolChanges = True Then
                ' Yes tells the opening form that rows were written at some point while this form
                ' was open, even if that happened during an earlier refused close.
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.No
            End If
        Catch ex As Exception
            Dim arrMessage(4) As String
            arrMessage(0) = Me.Name
            arrMessage(1) = "Form_Closing"
            arrMessage(2) = Err.Number
            arrMessage(3) = Err.Description
            arrMessage(4) = "Probleme beim Schließen der Form"
            modDialoge.fctShowMessageError(arrMessage, _
                                 "Form Schließen", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation, _
                                 MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the picker and the date text box in step: a picker change writes the value into the
    ''' text box and straight into the current row's ZRDatumVon.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged
        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        bsZR.Current("ZRDatumVon") = dtpGueltigVon.Value
    End Sub

    ''' <summary>
    ''' The same chain for the end date and ZRDatumBis.
    ''' </summary>
    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsZR.Current("ZRDatumBis") = dtpGueltigBis.Value
    End Sub

    ''' <summary>
    ''' When the text box holds a valid date on losing focus, the picker takes that value. If the
    ''' value differs, this raises the picker's ValueChanged, which writes the row as well. Invalid
    ''' or empty text leaves the picker unchanged.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigVon.LostFocus
        If IsDate(dtxbGueltigVon.Text) Then
            dtpGueltigVon.Value = dtxbGueltigVon.DBValue
        End If
    End Sub

    ''' <summary>
    ''' The same as for GueltigVon, applied to the end date.
    ''' </summary>
    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigBis.LostFocus
        If IsDate(dtxbGueltigBis.Text) Then
            dtpGueltigBis.Value = dtxbGueltigBis.DBValue
        End If
    End Sub

    ''' <summary>
    ''' Builds an UPDATE addressed by the primary key alone. Every other column is written from the
    ''' row's current values without being compared to the loaded ones. Because the WHERE clause
    ''' holds only the key, the adapter's concurrency exception can arise only when no row with that
    ''' key exists any more.
    ''' </summary>
    Function fctCreateUpdateCommand(con As SqlConnection) As SqlCommand
        ' Create the UpdateCommand.
        Dim cmd = New SqlCommand

        Try

            cmd.CommandText = "UPDATE tblAnwenderZugriffsrechte SET DelFlag = @DelFlag, " & _
                                            "AnwenderdetailsIdent = @AnwenderdetailsIdent, " & _
                                            "ZRKennung = @ZRKennung, Standardwahl = @Standardwahl, ZRRead = @ZRRead, " & _
                                            "ZRWrite = @ZRWrite, ZRNew = @ZRNew, ZRDelete = @ZRDelete, " & _
                                            "ZRExecute = @ZRExecute, ZRDatumVon = @ZRDatumVon, " & _
                                            "ZRDatumBis = @ZRDatumBis, Bemerkung = @Bemerkung, " & _
                                            "Sperre = @Sperre " & _
                                            "WHERE (AnwenderZRIdent = @AnwenderZRIdent)"

            cmd.Connection = con

            ' Each parameter names its source column, so daZR.Update fills it from each changed
            ' row in turn. The sizes match the column types: Bit 1, SmallInt 2, Date 3,
            ' VarChar(15), and -1 for VarChar(max).
            With cmd.Parameters
                .Add(New SqlParameter("@DelFlag", SqlDbType.Bit, 1, "DelFlag"))
                .Add(New SqlParameter("@AnwenderdetailsIdent", SqlDbType.SmallInt, 2, "AnwenderdetailsIdent"))
                .Add(New SqlParameter("@ZRKennung", SqlDbType.VarChar, 15, "ZRKennung"))
                .Add(New SqlParameter("@Standardwahl", SqlDbType.Bit, 1, "Standardwahl"))
                .Add(New SqlParameter("@ZRRead", SqlDbType.Bit, 1, "ZRRead"))
                .Add(New SqlParameter("@ZRWrite", SqlDbType.Bit, 1, "ZRWrite"))
                .Add(New SqlParameter("@ZRNew", SqlDbType.Bit, 1, "ZRNew"))
                .Add(New SqlParameter("@ZRDelete", SqlDbType.Bit, 1, "ZRDelete"))
                .Add(New SqlParameter("@ZRExecute", SqlDbType.Bit, 1, "ZRExecute"))
                .Add(New SqlParameter("@ZRDatumVon", SqlDbType.Date, 3, "ZRDatumVon"))
                .Add(New SqlParameter("@ZRDatumBis", SqlDbType.Date, 3, "ZRDatumBis"))
                .Add(New SqlParameter("@Bemerkung", SqlDbType.VarChar, -1, "Bemerkung"))
                .Add(New SqlParameter("@Sperre", SqlDbType.Bit, 1, "Sperre"))

                Dim parameter As SqlParameter = _
                      .Add(New SqlParameter("@AnwenderZRIdent", SqlDbType.Int, 4, "AnwenderZRIdent"))
                ' The key is taken from the Original version, so the row is found as it was
                ' loaded.
                parameter.SourceVersion = DataRowVersion.Original
            End With

            Return cmd
        Catch ex As Exception
            ' On an error the command built so far is returned, not Nothing.
            Return cmd
        End Try
    End Function
    ''' <summary>
    ''' Builds a DELETE addressed by the primary key alone.
    ''' </summary>
    Function fctCreateDeleteCommand(con As SqlConnection) As SqlCommand
        Dim cmd = New SqlCommand()

        Try
            cmd.CommandText = "DELETE FROM tblAnwenderZugriffsrechte " & _
                               "WHERE (AnwenderZRIdent = @AnwenderZRIdent)"

            cmd.Connection = con

            With cmd.Parameters
                Dim parameter As SqlParameter =
                    .Add(New SqlParameter("@AnwenderZRIdent",
                    SqlDbType.Int, 4, "AnwenderZRIdent"))
                ' The Original version is required here, because a row marked Deleted has no
                ' Current version to read the key from.
                parameter.SourceVersion = DataRowVersion.Original
            End With

            Return cmd

        Catch ex As Exception
            Return cmd
        End Try
    End Function

End Class
