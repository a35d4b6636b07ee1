' Loads user detail records through a stored procedure into a form-level DataSet and exposes them
' through a BindingSource that hides rows with DelFlag set. The grid, text boxes, check boxes and
' lookup combo boxes of frmAnwender are then bound to that source. subDBZugriff must run first,
' because subDatenBindung and subAdminEinstellung both read bs, and subAdminEinstellung also
' expects dvDetails, which only the binding pass creates. subDatenBindung either binds everything
' or, when given a field key, rebinds a single lookup combo box. Option Compare Text makes every =
' string comparison here case-insensitive, so column names and field keys match regardless of
' case.
Option Compare Text

Partial Public Class frmAnwender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call rebuilds the connection, command, adapter, command builder and binding source,
    ''' replacing the previous form-level objects. Any failure, including the constraint check after
    ''' loading, ends in the error message rather than an exception passed to the caller.
    ''' </summary>
    Public Sub subDBZugriff()
        Call subAktuelleDatenbank()
        Dim myRows As Integer = 0

        Try
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString

            ds = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAnwenderDetailsKomplex"
            ' The adapter opens and closes the connection itself during Fill, so con is never
            ' opened explicitly here.
            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey adds the primary key and column constraints from the result schema, such
            ' as non-null and length, to the table it creates.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while rows are loaded and are checked all at once when switched
            ' back on. If any loaded row breaks them, setting True throws and the Catch reports
            ' it.
            ds.EnforceConstraints = False
            myRows = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            ' The builder attaches to da and generates insert, update and delete commands from its
            ' select, so a later update through da can write changes to this table. It needs da to
            ' exist, so it comes after the adapter.
            cb = New SqlClient.SqlCommandBuilder(da)

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Rows whose DelFlag is nonzero stay in the table but are hidden from the grid and
            ' from every control bound to bs.
            bs.Filter = "DelFlag = 0"

            ' AddWithKey can mark a key column read-only, as it does for identity columns.
            ' Clearing the flag lets code assign AnwenderdetailsIdent on rows. The name test is
            ' case-insensitive under Option Compare Text.
            For Each DC As DataColumn In ds.Tables(strTabelle).Columns
                If DC.ColumnName = "AnwenderdetailsIdent" Then
                    DC.ReadOnly = False
                End If
            Next

        Catch ex As Exception
            Dim strMessageBoxText As String = "Datenbankzugriff"
            ' The array carries the form name, method name, error number, error description and a
            ' fixed text, in that order. The number is turned into a string implicitly.
            Dim strMessage() As String = New String() {Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            Call fctShowMessageError(strMessage, strMessageBoxText, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current row of bs, so bs must be positioned on a row. For ident 1 the delete,
    ''' lock, access-rights and reference controls are disabled; for any other ident they are
    ''' enabled and the reference list is narrowed.
    ''' </summary>
    Public Sub subAdminEinstellung()
        'Admin Benutzer nur Eigene Werte ansprechbar
        If bs.Current("AnwenderdetailsIdent") = 1 Then
            btnDelete.Enabled = False
            chbSperre.Enabled = False
            btnZR.Enabled = False
            chbZRUmkehr.Enabled = False
            cbAnwenderVerweis.Enabled = False
            ' Unchecking goes through the checkbox binding to LogInSperre, so the current row's
            ' login lock is cleared once the binding writes the value back.
            If chbLoginSperre.Checked = True Then chbLoginSperre.Checked = False
            chbLoginSperre.Enabled = False
        Else
            btnDelete.Enabled = True
            chbSperre.Enabled = True
            btnZR.Enabled = True
            chbZRUmkehr.Enabled = True
            cbAnwenderVerweis.Enabled = True
            chbLoginSperre.Enabled = True
            ' Replaces the filter set in subDatenBindung so the current user cannot be picked as
            ' their own reference. For ident 7 the filter becomes "(DelFlag = False AND Sperre =
            ' False) AND AnwenderdetailsIdent <> 7", which no longer has the < 255 bound. For
            ' ident 1 the earlier filter is left unchanged.
            dvDetails.RowFilter = "(DelFlag = False AND Sperre = False) AND AnwenderdetailsIdent <> " & bs.Current("AnwenderdetailsIdent")
        End If
    End Sub

    ''' <summary>
    ''' An empty or unknown strFeldname binds the whole form. A known key rebinds only the matching
    ''' lookup combo box and then returns. The key is matched case-insensitively, first through
    ''' ToUpper in the Select and then through Option Compare Text in the exit checks.
    ''' </summary>
    Public Sub subDatenBindung(Optional ByVal strFeldname As String = "")
        Try
            ' New column objects are created on every call, but they are added to the grid only on
            ' the first call (see the Contains check). On later calls they are simply discarded.
            Dim dgtbcAnwenderID As New DataGridViewTextBoxColumn
            Dim dgchbcDelFlag As New DataGridViewCheckBoxColumn
            Dim dgtbcLogInName As New DataGridViewTextBoxColumn
            Dim dgtbcNachname As New DataGridViewTextBoxColumn
            Dim dgtbcVorname As New DataGridViewTextBoxColumn
            Dim dgtbcAbteilung As New DataGridViewTextBoxColumn
            Dim dgtbcTelefon As New DataGridViewTextBoxColumn
            Dim dgtbcTelefonDW As New DataGridViewTextBoxColumn
            Dim dgtbceMailAdresse As New DataGridViewTextBoxColumn
            Dim dgtbcUnterschrift As New DataGridViewTextBoxColumn
            Dim dgtbcFAX As New DataGridViewTextBoxColumn
            Dim dgtbcFAXDW As New DataGridViewTextBoxColumn
            Dim dgtbcPasswort As New DataGridViewTextBoxColumn
            Dim dgtbcNewPWAfterReset As New DataGridViewTextBoxColumn
            Dim dgtbcMultiLogIn As New DataGridViewTextBoxColumn
            Dim dgtbcLogInAktiv As New DataGridViewTextBoxColumn
            Dim dgtbcLogInSperre As New DataGridViewTextBoxColumn
            Dim dgtbcLetzterLogIn As New DataGridViewTextBoxColumn
            Dim dgtbcZugriffsrechteUmkehr As New DataGridViewTextBoxColumn
            Dim dgtbcSperre As New DataGridViewTextBoxColumn
            Dim dgtbcZRAnwenderVerweis As New DataGridViewTextBoxColumn

            Dim dgtbcAnredeIdent As New DataGridViewTextBoxColumn
            Dim dgtbcBerufsbezeichnungsIdent As New DataGridViewTextBoxColumn
            Dim dgtbcTitelIdent As New DataGridViewTextBoxColumn

            Dim dgtbcBemerkung As New DataGridViewTextBoxColumn


            '2011-12-14
            'NEU Erweiterung Tabelle Anwender
            Dim dgtbcDruckenAbteilung As New DataGridViewTextBoxColumn
            Dim dgtbcPosition As New DataGridViewTextBoxColumn
            Dim dgtbcFunktion As New DataGridViewTextBoxColumn
            Dim dgtbcTelefon2 As New DataGridViewTextBoxColumn
            Dim dgtbcTelefon2DW As New DataGridViewTextBoxColumn
            Dim dgtbcMobilTelefon As New DataGridViewTextBoxColumn
            Dim dgtbcBriefanredeIdent As New DataGridViewTextBoxColumn
            Dim dgtbcBriefgrussIdent As New DataGridViewTextBoxColumn

            Dim dgtbcGeburtstag As New DataGridViewTextBoxColumn

            ' Every table field gets its own column, most of them hidden. When the grid generates
            ' columns automatically, a field without a column of matching DataPropertyName would
            ' appear as an extra visible column.
            With dgtbcPasswort
                .DataPropertyName = "Passwort"
                .Visible = False
            End With
            With dgtbcNewPWAfterReset
                .DataPropertyName = "NewPWAfterReset"
                .Visible = False
            End With
            With dgtbcMultiLogIn
                .DataPropertyName = "MultiLogIn"
                .Visible = False
            End With
            With dgtbcLogInAktiv
                .DataPropertyName = "LogInAktiv"
                .Visible = False
            End With
            With dgtbcLogInSperre
                .DataPropertyName = "LogInSperre"
                .Visible = False
            End With
            With dgtbcLetzterLogIn
                .DataPropertyName = "LetzterLogIn"
                .Visible = False
            End With
            With dgtbcZugriffsrechteUmkehr
                .DataPropertyName = "ZugriffsrechteUmkehr"
                .Visible = False
            End With
            With dgtbcSperre
                .DataPropertyName = "Sperre"
                .Visible = False
            End With
            With dgtbcZRAnwenderVerweis
                .DataPropertyName = "ZRAnwenderVerweis"
                .Visible = False
            End With
            With dgtbcAnredeIdent
                .DataPropertyName = "AnredeIdent"
                .Visible = False
            End With
            With dgtbcBerufsbezeichnungsIdent
                .DataPropertyName = "BerufsbezeichnungsIdent"
                .Visible = False
            End With
            With dgtbcTitelIdent
                .DataPropertyName = "TitelIdent"
                .Visible = False
            End With

            With dgtbcDruckenAbteilung
                .DataPropertyName = "DruckenAbteilung"
                .Visible = False
            End With
            With dgtbcPosition
                .DataPropertyName = "Position"
                .Visible = False
            End With
            With dgtbcFunktion
                .DataPropertyName = "Funktion"
                .Visible = False
            End With
            With dgtbcTelefon2
                .DataPropertyName = "Telefon2"
                .Visible = False
            End With
            With dgtbcTelefon2DW
                .DataPropertyName = "Telefon2DW"
                .Visible = False
            End With
            With dgtbcMobilTelefon
                .DataPropertyName = "MobilTelefon"
                .Visible = False
            End With
            With dgtbcFAX
                .DataPropertyName = "FAX"
                .Visible = False
            End With
            With dgtbcFAXDW
                .DataPropertyName = "FAXDW"
                .Visible = False
            End With
            With dgtbcBriefanredeIdent
                .DataPropertyName = "BriefanredeIdent"
                .Visible = False
            End With
            With dgtbcBriefgrussIdent
                .DataPropertyName = "BriefgrussIdent"
                .Visible = False
            End With
            With dgtbcGeburtstag
                .DataPropertyName = "Geburtstag"
                .Visible = False
            End With
            With dgtbcUnterschrift
                .DataPropertyName = "Unterschrift"
                .HeaderText = "Unterschrift"
                .Name = "Unterschrift"
                .Visible = False
            End With


            With dgtbcBemerkung
                .DataPropertyName = "Bemerkung"
                .Visible = False
            End With

            'Anwenderdetails
            With dgtbcAnwenderID
                .DataPropertyName = "AnwenderdetailsIdent"
                .HeaderText = "AnwenderdetailsIdent"
                .Name = "AnwenderdetailsIdent"
                .Visible = False
            End With
            With dgchbcDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With dgtbcLogInName
                .DataPropertyName = "LogInName"
                .HeaderText = "Anmelde Name"
                .Name = "LogInName"
                .Visible = True
            End With
            With dgtbcNachname
                .DataPropertyName = "Nachname"
                .HeaderText = "Nachname"
                .Name = "Nachname"
                .Visible = True
            End With
            With dgtbcVorname
                .DataPropertyName = "Vorname"
                .HeaderText = "Vorname"
                .Name = "Vorname"
                .Visible = True
            End With
            With dgtbcAbteilung
                .DataPropertyName = "Abteilung"
                .HeaderText = "Abteilung"
                .Name = "Abteilung"
                .Visible = True
            End With
            With dgtbcTelefon
                .DataPropertyName = "Telefon"
                .HeaderText = "Telefon"
                .Name = "Telefon"
                .Visible = True
            End With
            With dgtbcTelefonDW
                .DataPropertyName = "TelefonDW"
                .HeaderText = "Tel. Durchw."
                .Name = "TelefonDW"
                .Visible = True
            End With
            With dgtbceMailAdresse
                .DataPropertyName = "eMailAdresse"
                .HeaderText = "eMailAdresse"
                .Name = "eMailAdresse"
                .Visible = True
            End With
            With dgtbcUnterschrift
                .DataPropertyName = "Unterschrift"
                .HeaderText = "Unterschrift"
                .Name = "Unterschrift"
                .Visible = False
            End With

            ' The ident column serves as the marker that the columns are already present. This
            ' keeps repeated calls, such as rebinding one combo box, from duplicating the whole
            ' column set.
            If Not dgvDatenAnzeige.Columns.Contains("AnwenderdetailsIdent") Then
            With dgvDatenAnzeige
                .Columns.Add(dgtbcAnwenderID)
                .Columns.Add(dgchbcDelFlag)

                .Columns.Add(dgtbcLogInName)
                .Columns.Add(dgtbcNachname)
                .Columns.Add(dgtbcVorname)
                .Columns.Add(dgtbcAbteilung)

                .Columns.Add(dgtbcTelefon)
                .Columns.Add(dgtbcTelefonDW)
                .Columns.Add(dgtbceMailAdresse)

                .Columns.Add(dgtbcPasswort)
                .Columns.Add(dgtbcNewPWAfterReset)
                .Columns.Add(dgtbcMultiLogIn)
                .Columns.Add(dgtbcLogInAktiv)
                .Columns.Add(dgtbcLogInSperre)
                .Columns.Add(dgtbcLetzterLogIn)

                .Columns.Add(dgtbcZugriffsrechteUmkehr)
                .Columns.Add(dgtbcSperre)
                .Columns.Add(dgtbcZRAnwenderVerweis)

                .Columns.Add(dgtbcAnredeIdent)
                .Columns.Add(dgtbcBerufsbezeichnungsIdent)
                .Columns.Add(dgtbcTitelIdent)

                .Columns.Add(dgtbcDruckenAbteilung)
                .Columns.Add(dgtbcPosition)

                .Columns.Add(dgtbcFunktion)
                .Columns.Add(dgtbcTelefon2)
                .Columns.Add(dgtbcTelefon2DW)
                .Columns.Add(dgtbcMobilTelefon)
                .Columns.Add(dgtbcFAX)
                .Columns.Add(dgtbcFAXDW)

                .Columns.Add(dgtbcBriefanredeIdent)
                .Columns.Add(dgtbcBriefgrussIdent)
                .Columns.Add(dgtbcGeburtstag)
                .Columns.Add(dgtbcUnterschrift)
                .Columns.Add(dgtbcBemerkung)
            End With
            End If

            With dgvDatenAnzeige
                ' Binding the grid to bs makes it share one position with every other control
                ' bound to bs. Selecting a grid row therefore moves all detail fields to that
                ' record.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Jumps into the label chain below to rebind just one lookup box. Sections run top to
            ' bottom, and each ends with an exit test on its own key. For example, "Titel" becomes
            ' "TITEL", jumps to lblTitel, binds cbTitel and leaves at the TITEL test. ADRESSART
            ' lands on a section that only exits.
            Select Case strFeldname.ToUpper
                Case "ADRESSART"
                    GoTo lblAdressart
                Case "ANREDE"
                    GoTo lblAnrede
                Case "BB"
                    GoTo lblBB
                Case "TITEL"
                    GoTo lblTitel
                Case "BRIEFANREDE"
                    GoTo lblBriefanrede
                Case "BRIEFGRUSS"
                    GoTo lblBriefgruss
                ' VERWEIS has no jump. It leaves the Select, runs the reference box section that
                ' follows and exits right after it.
                Case "VERWEIS"

            End Select

            ' A separate DataView over the cross-reference users lets the choices be filtered
            ' without touching bs or the grid. It excludes deleted and locked users and any ident
            ' of 255 or more.
            dvDetails = New DataView(dsCrossRefZusatz.Tables("AnwenderDetails"))
            dvDetails.RowFilter = "(DelFlag = False AND Sperre = False) AND AnwenderdetailsIdent < 255 "


            ' BeginUpdate and EndUpdate suppress redrawing while display, value and source are
            ' set. Clearing DataBindings before Add lets this section run again without adding a
            ' second SelectedValue binding, which would throw.
            With cbAnwenderVerweis
                .BeginUpdate()
                .DisplayMember = "LogInName"
                .ValueMember = "AnwenderdetailsIdent"
                .DataSource = dvDetails
                .EndUpdate()
                .DataBindings.Clear()
                ' SelectedValue is bound to the current row's ZRAnwenderVerweis, so the ident of
                ' the chosen user is written into that column.
                .DataBindings.Add("SelectedValue", bs, "ZRAnwenderVerweis")
            End With
            ' When the row's value matches no list entry, the box shows nothing, so the first
            ' entry is selected instead, and the binding can carry it back into the row. An empty
            ' list makes index 0 out of range, and the Catch reports it.
            If cbAnwenderVerweis.SelectedIndex = -1 Then cbAnwenderVerweis.SelectedIndex = 0
            If strFeldname = "VERWEIS" Then Exit Sub

lblAdressart:
            If strFeldname = "ADRESSART" Then Exit Sub

lblAnrede:
            With cbAnrede
                .BeginUpdate()

                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("AnredenAPP")
                .EndUpdate()
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", bs, "AnredeIdent")
            End With
            ' This uses the same fallback as the reference box: a value with no match selects the
            ' first Anrede entry.
            If cbAnrede.SelectedIndex = -1 Then cbAnrede.SelectedIndex = 0
            If strFeldname = "ANREDE" Then Exit Sub

lblBB:
            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dsCrossRefAdressen.Tables("Berufsbezeichnungen")
                .EndUpdate()
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", bs, "BerufsbezeichnungsIdent")
            End With
            If cbBB.SelectedIndex = -1 Then cbBB.SelectedIndex = 0
            If strFeldname = "BB" Then Exit Sub

lblTitel:
            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dsCrossRefAdressen.Tables("Titel")
                .EndUpdate()
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", bs, "TitelIdent")
            End With
            If cbTitel.SelectedIndex = -1 Then cbTitel.SelectedIndex = 0
            If strFeldname = "TITEL" Then Exit Sub

            ' These plain bindings are added without clearing first, and they run only on a full
            ' pass. Every keyed jump either exits before this point or lands after it.
            txbLogInName.DataBindings.Add("Text", bs, "LogInName")
            ' Passing True turns on the binding's formatting, so the column value is converted to
            ' and from the Boolean Checked property.
            chbNewPWAfterReset.DataBindings.Add("Checked", bs, "NewPWAfterReset", True)
            chbMultiLogin.DataBindings.Add("Checked", bs, "MultiLogin", True)
            chbLoginAktiv.DataBindings.Add("Checked", bs, "LoginAktiv", True)
            '2011-12-27
            chbLoginSperre.DataBindings.Add("Checked", bs, "LogInSperre", True)

            ' Shown only: the box holds the date without the time, and the login writes this column
            dtxbLetzterLogin.DataBindings.Add("Value", bs, "LetzterLogIn", True, DataSourceUpdateMode.Never)
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

            chbZRUmkehr.DataBindings.Add("Checked", bs, "ZugriffsrechteUmkehr", True)

            txbNachname.DataBindings.Add("Text", bs, "Nachname")
            txbVorname.DataBindings.Add("Text", bs, "Vorname")
            txbAbteilung.DataBindings.Add("Text", bs, "Abteilung")
            chbDruckenAbteilung.DataBindings.Add("Checked", bs, "DruckenAbteilung", True)
            txbPosition.DataBindings.Add("Text", bs, "Position")
            txbFunktion.DataBindings.Add("Text", bs, "Funktion")
            txbTelefon.DataBindings.Add("Text", bs, "Telefon")
            txbTelefonDW.DataBindings.Add("Text", bs, "TelefonDW")
            txbTelefon2.DataBindings.Add("Text", bs, "Telefon2")
            txbTelefon2DW.DataBindings.Add("Text", bs, "Telefon2DW")
            txbMobilTelefon.DataBindings.Add("Text", bs, "MobilTelefon")
            txbFAX.DataBindings.Add("Text", bs, "FAX")
            txbFAXDW.DataBindings.Add("Text", bs, "FAXDW")
            txbeMailAdresse.DataBindings.Add("Text", bs, "eMailAdresse")

lblBriefanrede:
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanredenAPP")
                .EndUpdate()
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", bs, "BriefanredeIdent")
            End With
            ' If no entry matches, the first letter salutation is selected, as with the other
            ' lookup boxes.
            If cbBriefanrede.SelectedIndex = -1 Then cbBriefanrede.SelectedIndex = 0
            If strFeldname = "BRIEFANREDE" Then Exit Sub

lblBriefgruss:
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesseAPP")
                .EndUpdate()
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", bs, "BriefgrussIdent")
            End With

            If cbBriefgruss.SelectedIndex = -1 Then cbBriefgruss.SelectedIndex = 0
            If strFeldname = "BRIEFGRUSS" Then Exit Sub

            ' The Rtf property is bound, so the column is read and written as rich-text markup.
            ' Unterschrift and Bemerkung are bound only on a full pass, because the BRIEFGRUSS key
            ' exits just before them.
            rtbUnterschrift.DataBindings.Add("Rtf", bs, "Unterschrift")

            _10txbBemerkung.DataBindings.Add("Text", bs, "Bemerkung")

        Catch ex As Exception
            ' An exception at any step stops the remaining steps, and the bindings made before it
            ' stay in place.
            Dim strMessageBoxText As String = "Datenbindung"
            Dim strMessage() As String = New String() {Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            Call fctShowMessageError(strMessage, strMessageBoxText, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
