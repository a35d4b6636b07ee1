' Runs the sign-in step before the main form opens. Shown reads the single licence row in
' dsAnwenderPool and sets the dialog to one of three modes: demo, key entry, or user name and
' password. The Start button checks the demo period, a 12-character key built from three text
' boxes, or the user's credentials. On success, subStartDo marks the user as logged in and writes
' both pool tables back. It then calls subStart, which opens frmDataCenter modally, and afterwards
' logs the user off and closes this form. projAnwenderIdent and the shared pool adapters carry the
' state between these steps.
Option Compare Text

Imports System.Data.SqlClient

Public Class frmAnmeldung
    ''' <summary>
    ''' Used only by subStart, which opens it to test strConnectionString before the main form runs
    ''' and closes it in Finally.
    ''' </summary>
    Dim conTest As SqlConnection

    ''' <summary>
    ''' Set by Shown: True when the AnwenderLizenzen table held a row at that moment.
    ''' </summary>
    Dim LizenzRecord As Boolean = False
    ''' <summary>
    ''' Set by KeyTextChanged to "D" or "L" once a complete 12-character key has been recognised.
    ''' </summary>
    Dim KeyArt As Char = ""
    Dim NewPWAfterResetOK As Boolean = False

    ''' <summary>
    ''' Both are set only in the demo branch of Programmstart and are handed to frmDataCenter in
    ''' subStart. On every other path bolDemo stays False.
    ''' </summary>
    Dim bolDemo As Boolean = False
    Dim dateDemodatum As Date = Nothing
    Dim AnwenderName As String
    Dim drResult As DialogResult
    Dim bolSizeReset As Boolean = False

    Public Property Aussensteuerung As Boolean

    Dim arrDatengruppen() As String = {"Alle", "Adressen", "Artikel", "AlternativAdressen", "Ansprechpartner", "Notizen", _
                                       "Lieferanten", "Rechnungen", "Gutschriften", "Angebote", "AuftBest", "Lieferscheine", "Bestellungen", "OffenePosten", "Mahnungen", "Wiedervorlagen"}

    Public htLastDGUpdateTimeSec As New Hashtable

    ' Passwortrücksetzung bei doppelt unbekanntem Kennwort
    Private Sub Passwortruecksetzung(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData holds the whole combination, so only exactly Ctrl+Alt+J matches, with no other
        ' modifier. The form receives keys typed into its controls only while KeyPreview is on.
        If e.KeyData = (Keys.Control Or Keys.J Or Keys.Alt) Then
            ' Stops the J from reaching the control that has focus.
            e.SuppressKeyPress = True
            ' The reset is offered only when the first licence row holds a stored key of exactly
            ' 12 characters and the key check returns "L" in element 0. A demo installation, or
            ' one with no key, gets no prompt.
            Dim dvAPLizenzen As New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))
            Dim strLizenzKey As String = Nothing
            If dvAPLizenzen.Count > 0 Then
                strLizenzKey = dvAPLizenzen(0)("KeyInformation")
            End If
            If strLizenzKey IsNot Nothing AndAlso strLizenzKey.Length = 12 Then
                Dim arrKey As Object = fctCheckAnwenderKey(strLizenzKey)
                If arrKey(0) = "L" Then
                    Select Case MessageBox.Show("Möchten Sie das Kennwort des Admin zurücksetzen?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                "Sie können danach sofort ein neues Kennwort vorgeben!", _
                                "Kennwort zurücksetzen", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            ' The reset form runs modally as an admin reset for projAnwenderIdent,
                            ' which Form_Load sets to 1 unless a later step changed it.
                            Dim frmPWReset As New frmAnmeldungResetPW
                            frmPWReset.IsAdminReset = True
                            frmPWReset.AWIdent = projAnwenderIdent
                            frmPWReset.ShowDialog(Me)

                    End Select
                End If
            End If
        End If
    End Sub

    'Eventhandler FormLoad
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' An empty assembly title falls back to the assembly name without extension.
            If My.Application.Info.Title <> "" Then
                _lblTitel.Text = My.Application.Info.Title
            Else
                _lblTitel.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            lblVersion.Text = "Version " + Application.ProductVersion.ToString
            lblCopyright.Text = My.Application.Info.Copyright
            subControlStyle(Me, False, False)
            lblSystemmeldungen.Visible = False

            ' DropDownList lets only names from the bound pool be chosen. KeyTextChanged switches
            ' the style to Simple once a licence key is recognised.
            cbAnwenderName.DropDownStyle = ComboBoxStyle.DropDownList

            ' All three inputs start disabled. Shown or a recognised key in KeyTextChanged enables
            ' the ones its mode needs.
            cbAnwenderName.Enabled = False
            txbPasswort.Enabled = False
            txbPasswort2.Enabled = False

            fctCheckLogInAktivCurrentTime()

            ' Init-Wert, damit Ersteinstieg möglich wird
            projAnwenderIdent = 1

            ' Shown runs after Load and reads the AnwenderLizenzen and AnwenderDetails tables of
            ' dsAnwenderPool, so those tables must be filled by this point.
            MakeDatenPool(False)
            lblSystemmeldungen.Visible = False
        Catch ex As Exception
            ' An error is reported, but the form still opens, and Shown then works with whatever
            ' the pool holds.
            Dim strMethode As String() = {Me.Name, "Load", CStr(Err.Number), Err.Description, "Probleme beim Programmstart"}
            fctShowMessageError(strMethode, "Anmeldung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmAnmeldung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Any error here, for example a DBNull in one of the three licence columns being read,
        ' lands in the empty Catch. The form then keeps the disabled state that Load left.
        Try
            Dim intDemoExtension As Integer = 0
            Dim StrKeyInfo As String = ""
            Dim intResetNr As Integer = 0

            ' Demo- oder Lizenzzeitraum prüfen
            Dim dvAPLizenzen As New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))
            ' Only row 0 is read, so the table is treated as holding one licence row at most.
            If dvAPLizenzen.Count > 0 Then
                intDemoExtension = dvAPLizenzen(0)("DemoExtension")
                StrKeyInfo = dvAPLizenzen(0)("KeyInformation")
                intResetNr = dvAPLizenzen(0)("ResetNr")
                LizenzRecord = True
            Else
                LizenzRecord = False
            End If

            ' With a row there are three cases. A 12-character key is checked. A non-empty key of
            ' another length is wiped. An empty key changes nothing here, and all inputs stay
            ' disabled until a radio button is clicked.
            If LizenzRecord = True Then
                Dim arrKeyArt As Object() = Nothing
                ' Anwender aktiviert ?
                If StrKeyInfo.Trim.Length = 12 Then
                    arrKeyArt = fctCheckAnwenderKey(StrKeyInfo)
                    ' The stored key is used only when element 5 of the check result is 0 and
                    ' element 0 is "L". Any other result, such as "D", leaves the form as Load set
                    ' it.
                    If arrKeyArt(5) = 0 Then
                        Select Case arrKeyArt(0)
                            Case Is = "L"
                                ' User anpassen
                                rbDemo.Checked = False
                                rbDemo.Visible = False
                                rbAnmeldung.Checked = True
                                rbAnmeldung.Visible = False
                                txbOne.Visible = False
                                txbTwo.Visible = False
                                txbThree.Visible = False
                                cbAnwenderName.Enabled = True
                                txbPasswort.Enabled = True


                                Dim dvAPDetails As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                                ' Lists only users who are not deleted, not blocked and not
                                ' login-locked, and whose ident is above 0.
                                dvAPDetails.RowFilter = "(DelFlag = False AND Sperre = False AND LogInSperre = False) AND AnwenderdetailsIdent > 0"
                                With cbAnwenderName

                                    ' DisplayMember and ValueMember are set before DataSource, so
                                    ' the list binds once with the right columns. BeginUpdate
                                    ' holds back repainting until EndUpdate.
                                    .BeginUpdate()
                                    .DisplayMember = "LogInName"
                                    .ValueMember = "AnwenderdetailsIdent"
                                    .DataSource = dvAPDetails

                                    .EndUpdate()
                                End With

                                txbPasswort2.Visible = False
                                lblPasswort2.Visible = False

                                txbPasswort.Focus()


                        End Select
                    End If
                ElseIf StrKeyInfo.Trim.Length > 0 Then
                    ' A stored key of the wrong length is blanked and written back at once below,
                    ' so the next start finds an empty key and asks for a new one.
                    dvAPLizenzen(0).BeginEdit()
                    dvAPLizenzen(0)("KeyInformation") = ""
                    dvAPLizenzen(0).EndEdit()
                    MessageBox.Show("Der im System hinterlegte Schlüssel ist defekt!" & Chr(13) & Chr(10) & _
                                    "Der Schlüssel wird komplett zurückgesetzt" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte den vom Hersteller gelieferten Code" & Chr(13) & Chr(10) & _
                                    "erneut eingeben" & Chr(13) & Chr(10) & _
                                    "Bei Fragen wenden Sie sich bitte an den Hersteller", "Schlüssel defekt", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    rbDemo.Checked = False
                    rbAnmeldung.Checked = True
                    rbDemo.Visible = True
                    rbAnmeldung.Visible = True
                    txbOne.Visible = True
                    txbOne.Enabled = True
                    txbTwo.Visible = True
                    txbTwo.Enabled = True
                    txbThree.Visible = True
                    txbThree.Enabled = True
                    cbAnwenderName.Enabled = False
                    txbPasswort.Visible = True
                    txbPasswort.Enabled = False
                    lblPasswort.Visible = True
                    txbPasswort2.Visible = True
                    lblPasswort2.Visible = True
                    txbPasswort2.Enabled = False

                    ' HasChanges looks at the whole dataset, but this Update writes only the
                    ' licence table.
                    If dsAnwenderPool.HasChanges Then
                        daAPLizenzen.Update(dsAnwenderPool, "AnwenderLizenzen")
                    End If
                    txbOne.Focus()
                End If
            Else
                ' With no licence row, demo is preselected. The row itself is created only when
                ' Start is pressed.
                rbDemo.Checked = True
                rbAnmeldung.Checked = False
                Exit Sub
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

#Region "Starten des Programmes"
    Private Sub Programmstart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim intRow As Integer

        ' Stops timStart so that its Tick cannot run subStart while this start is in progress.
        timStart.Enabled = False

        ' Prüfen, ob Demo noch zugelassen ist !
        Dim dvAPLizenzen As New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))
        ' Drops the time of day by formatting and reparsing the date, so the demo end computed
        ' from it falls at midnight, for example today plus 30 days.
        Dim dateToDay As Date = CDate(Date.Now.ToString("yyyy.MM.dd"))
        If rbDemo.Checked Then
            ' This is the first demo start. The new licence row exists only in the dataset until
            ' subStartDo writes it. This path skips the login-count check below, which subStartDo
            ' repeats.
            If dvAPLizenzen.Count <= 0 Then
                ' Anwender wird als Demoanwender eingesetzt
                ' Es kann nur 1 Anwender eingerichtet werden!
                Dim DVdrNewRow As DataRowView
                DVdrNewRow = dvAPLizenzen.AddNew
                DVdrNewRow("InstallationsDatum") = Date.Now.ToString("yyyy.MM.dd")
                DVdrNewRow("DemoEndedatum") = dateToDay.AddDays(30)
                DVdrNewRow("DemoExtension") = 0
                DVdrNewRow("ResetNr") = 0
                DVdrNewRow("KeyInformation") = ""
                DVdrNewRow.EndEdit()

                bolDemo = True
                dateDemodatum = dateToDay.AddDays(30)

                ' Demo sessions always run as user ident 1.
                projAnwenderIdent = 1

            Else
                Dim dateEndeDemo As Date = CDate(dvAPLizenzen.Item(0)("DemoEndedatum"))
                ' DateDiff counts the day boundaries from now to the end date at midnight. On the
                ' end day it gives 0, so the demo still starts. From the next day on it gives -1
                ' and the start stops. Values from 0 to 3 show the warning and then continue.
                Dim intEndeTage As Integer = DateDiff(DateInterval.Day, Date.Now, dateEndeDemo)
                If intEndeTage < 0 Then
                    ' Meldung Demo ist abgelaufen
                    MessageBox.Show("Der Demo-Zeitraum ist abgelaufen!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Sie haben folgende Möglichkeiten:" & Chr(13) & Chr(10) & _
                                    " - Verlängern des Demo-Zeitraumes mit einem Demo-Schlüssel" & Chr(13) & Chr(10) & _
                                    " - Aktivieren des Programmes mit einem Lizenz-Schlüssel" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte wenden Sie sich an den Hersteller!", "Ablauf des Demo-Zeitraumes", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    Exit Sub
                ElseIf intEndeTage < 4 Then
                    MessageBox.Show("Der Demo-Zeitraum läuft in Kürze ab!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte setzen Sie sich zwecks Demo-Verlängerung" & Chr(13) & Chr(10) & _
                                    "oder Erwerb eines Lizenz-Schlüssels mit" & Chr(13) & Chr(10) & _
                                    "dem Hersteller in Verbindung!", "Ablauf des Demo-Zeitraumes", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                End If
                bolDemo = True
                dateDemodatum = dateEndeDemo

                projAnwenderIdent = 1
                ' Abfragen der angemeldeten Anwender und Prüfung zur USer Anzahl
                Dim arrAktiveAnwender As Object() = Nothing
                ' The comparison treats element 0 as the allowed number of sessions and element 1
                ' as the number of active ones. With 3 allowed and 3 active, 3 + 1 > 3 refuses the
                ' start.
                arrAktiveAnwender = fctCheckAnwenderLogin()

                If arrAktiveAnwender(1) + 1 > arrAktiveAnwender(0) Then
                    ' Es sind bereits alle zulässigen Anwender angemeldet
                    MessageBox.Show("Die Anzahl der Anmeldungen wurde" & Chr(13) & Chr(10) & _
                                    "für die Demo bzw. Lizenz überschritten!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte wenden Sie sich an den Systemadministrator", "Anmeldelimit erreicht", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        Else
            ' Anmeldung
            Dim drNewRow As DataRowView
            Dim dateEndeLizenz As Date
            Dim intDemoExtLizenz As Integer = 0
            Dim strLizenzInfo As String = ""

            ' drNewRow is assigned only when no licence row existed. The later drNewRow?.Delete
            ' calls therefore remove just this new row and do nothing otherwise.
            If dvAPLizenzen.Count > 0 Then
                dateEndeLizenz = CDate(dvAPLizenzen.Item(0)("DemoEndedatum"))
                intDemoExtLizenz = CInt(dvAPLizenzen.Item(0)("DemoExtension"))
                strLizenzInfo = If(IsDBNull(dvAPLizenzen.Item(0)("KeyInformation")), "", dvAPLizenzen.Item(0)("KeyInformation"))
            Else
                drNewRow = dvAPLizenzen.AddNew
                drNewRow("InstallationsDatum") = Date.Now.ToString("yyyy.MM.dd")
                ' A row created on the key path gets no demo days: the end date is today.
                drNewRow("DemoEndedatum") = dateToDay.AddDays(0)
                drNewRow("DemoExtension") = 0
                drNewRow("ResetNr") = 0
                drNewRow("KeyInformation") = ""
                drNewRow.EndEdit()
            End If

            ' There are three cases. With no stored key, the typed key is checked. A stored key
            ' shorter than 12 characters is wiped. Anything else proceeds to the normal user and
            ' password check.
            If strLizenzInfo.Trim.Length = 0 Then
                ' Neue Lizenzeinrichtung
                If txbOne.Text.Length > 0 And txbTwo.Text.Length > 0 And txbThree.Text.Length > 0 Then
                    Dim strSchlussel As String = txbOne.Text & txbTwo.Text & txbThree.Text
                    Dim arrKeyArt As Object = Nothing
                    arrKeyArt = fctCheckAnwenderKey(strSchlussel)
                    Select Case arrKeyArt(0)
                        Case Is = "D"
                            ' Verlängerung der Demo oder Vollversion des Programms
                            ' Anwenderdaten und letzte Verlängerung prüfen
                            If (CInt(arrKeyArt(2)) - intDemoExtLizenz) <> 1 Then
                                rbAnmeldung.Focus()
                                MessageBox.Show("Der Verlängerungs-Schlüssel passt nicht" & Chr(13) & Chr(10) & _
                                                "zur aktuellen Demo-Nummer!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                "Bitte setzen Sie sich mit dem Hersteller in Verbindung", "Demo-Verlängerung", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub

                            Else
                                dvAPLizenzen(0).BeginEdit()
                                dvAPLizenzen(0)("DemoEndedatum") = dvAPLizenzen(0)("DemoEndedatum").AddDays(arrKeyArt(3))
                                dvAPLizenzen(0)("DemoExtension") = arrKeyArt(2)
                                dvAPLizenzen(0).EndEdit()
                            End If

                        ' A licence key is saved only together with a password for the chosen
                        ' user, and both password entries must match after trimming.
                        Case Is = "L"
                            ' Anmeldung für Anwender, dieser setzt oder ändert sein
                            ' Kennwrt selbst und bestätigt dieses nochmals
                            If cbAnwenderName.Text.Trim.Length > 0 Then
                                If txbPasswort.Text.Trim.Length > 0 And txbPasswort2.Text.Trim.Length > 0 Then
                                    If txbPasswort.Text.Trim = txbPasswort2.Text.Trim Then
                                        ' Kennworteinrichtung
                                        Dim dvAnwDetail As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                                        ' DataView.Find searches the sort column, so the sort must
                                        ' be set before Find.
                                        dvAnwDetail.Sort = "AnwenderdetailsIdent"
                                        intRow = dvAnwDetail.Find(cbAnwenderName.SelectedValue)
                                        If intRow <> -1 Then

                                            ' Kennwort setzen:
                                            dvAnwDetail(intRow).BeginEdit()
                                            dvAnwDetail(intRow)("Passwort") = fctDBMakePWWithMD5(txbPasswort.Text.Trim)
                                            dvAnwDetail(intRow).EndEdit()

                                            Dim dvAPLizenzenNew As New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))

                                            ' A second view reads the licence row again. By now a
                                            ' row exists, because one was either read or added
                                            ' above.
                                            If dvAPLizenzenNew.Count > 0 Then
                                                dvAPLizenzenNew(0).BeginEdit()
                                                dvAPLizenzenNew(0)("KeyInformation") = strSchlussel
                                                dvAPLizenzenNew(0).EndEdit()
                                            End If


                                            projAnwenderIdent = cbAnwenderName.SelectedValue
                                        End If

                                    Else
                                        txbPasswort.Focus()
                                        MessageBox.Show("Kennwort und Kennwort-Bestätigung" & Chr(13) & Chr(10) & _
                                                        "stimmen nicht überein!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                        "Bitte die Kennworte anpassen", "Kennworte unterschiedlich", _
                                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        txbPasswort.Focus()
                                        Exit Sub
                                    End If
                                Else
                                    txbPasswort.Focus()
                                    MessageBox.Show("Kennwort und die Kennwort-Bestätigung müssen gefüllt sein!", _
                                                    "Kennwort-Eingaben", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    txbPasswort.Focus()
                                    Exit Sub
                                End If
                            Else
                                cbAnwenderName.Focus()
                                MessageBox.Show("Es wurde kein Anmeldenamen ausgewählt!", "Login-Name", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                cbAnwenderName.Focus()
                                Exit Sub
                            End If
                        Case Else
                            ' An unknown key removes the licence row that was just added, so
                            ' nothing about it is written.
                            drNewRow?.Delete()
                            rbAnmeldung.Focus()
                            MessageBox.Show("Der eingegebene Lizenz-Schlüssel ist ungültig" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Bitte wenden Sie sich an den Hersteller", "Ungültiger Schlüssel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                            Exit Sub

                    End Select
                Else
                    drNewRow?.Delete()
                    txbOne.Focus()
                    MessageBox.Show("Bitte den 12-stelligen Lizenz-Schlüssel eingeben!", "Lizenz-Schlüssel", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If

            ElseIf strLizenzInfo.Length < 12 Then
                ' The cleared key stays in the dataset only and is written by the next Update that
                ' runs. The form switches to key entry with demo hidden.
                dvAPLizenzen(0).BeginEdit()
                dvAPLizenzen(0)("KeyInformation") = ""
                dvAPLizenzen(0).EndEdit()
                MessageBox.Show("Der im System hinterlegte Schlüssel ist defekt!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                "Bitte den vom Hersteller gelieferten Code" & Chr(13) & Chr(10) & "erneut eingeben" & Chr(13) & Chr(10) & _
                                "Bei Fragen wenden Sie sich bitte an den Hersteller", "Schlüssel defekt", MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                rbDemo.Checked = False
                rbAnmeldung.Checked = True
                rbDemo.Visible = False
                rbAnmeldung.Visible = True
                txbOne.Visible = True
                txbTwo.Visible = True
                txbThree.Visible = True
                cbAnwenderName.Enabled = False
                txbPasswort.Enabled = False
                txbPasswort.Visible = False
                lblPasswort.Visible = False
                txbPasswort2.Visible = False
                lblPasswort2.Visible = False
                txbOne.Focus()
                Exit Sub

            Else
                ' Anmeldung

                ' Anwenderdatensatz gefunden ?
                Dim bolNewPWAfterReset As Boolean = False

                ' The row is found by the ident from the combo box, then checked a second time by
                ' comparing the name with the combo text. Option Compare Text makes both string
                ' comparisons here ignore case.
                Dim dvAnwDetail As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
                dvAnwDetail.Sort = "AnwenderdetailsIdent"
                intRow = dvAnwDetail.Find(cbAnwenderName.SelectedValue)
                If intRow <> -1 Then
                    ' Read before the password check and used only after a successful login.
                    bolNewPWAfterReset = CBool(dvAnwDetail(intRow)("NewPWAfterReset"))
                    If CBool((dvAnwDetail(intRow)("LogInName") = cbAnwenderName.Text) And _
                            (dvAnwDetail(intRow)("Passwort") = fctDBMakePWWithMD5(If(IsDBNull(txbPasswort.Text.Trim), "", txbPasswort.Text.Trim)))) Then

                        ' Anmeldename und Passwort sind richtig, auf Loginsperre prüfen
                        If Not dvAnwDetail(intRow)("LogInSperre") = True Then
                            ' Kein Loginsperre, Anwendr damit kann System betreten werden
                            projAnwenderIdent = cbAnwenderName.SelectedValue
                            ' If the user answers Yes, the reset form runs and start stops, so the
                            ' user logs in again with the new password. If the user answers No,
                            ' start continues with the current password.
                            If bolNewPWAfterReset Then
                                ' Abfrage für neues Kennwort

                                Select Case MessageBox.Show("Ihr Kennwort wurde vom Admin zurückgesetzt" & Chr(13) & Chr(10) & _
                                                            "bzw. es handelt sich um das 1. Login" & Chr(13) & Chr(10) & _
                                                            "für diesen Anwender" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                            "Möchten Sie jetzt ein neues Kennwort vergeben?", "Neues Kennwort setzen", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                                    Case Is = Windows.Forms.DialogResult.Yes
                                        Dim frmPWReset As New frmAnmeldungResetPW
                                        frmPWReset.IsAdminReset = False
                                        frmPWReset.AWIdent = projAnwenderIdent
                                        frmPWReset.ShowDialog(Me)

                                        txbPasswort.Text = ""
                                        txbPasswort.Focus()

                                        Exit Sub


                                End Select


                            End If
                        Else
                            txbPasswort.Text = ""
                            txbPasswort.Focus()
                            MessageBox.Show("Aus Sicherheitsgründen wurde der Zugang gesperrt!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Bitte wenden Sie sich an den System-Administrator!", "Login-Sperre gesetzt", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    Else
                        txbPasswort.Focus()
                        MessageBox.Show("Konstellation Anmeldename/Kennwort ist falsch!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                        "Sollten Sie das Kennwort nicht mehr zur Hand haben," & Chr(13) & Chr(10) & _
                                        "dann wenden Sie sich bitte an den Systemadministrator!", "Anmeldedaten ungültig", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txbPasswort.Text = ""
                        Exit Sub
                    End If
                Else
                    txbPasswort.Focus()
                    MessageBox.Show("Der Anwender ist unbekannt!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte wenden Sie sich an den Systemadministrator!", "Anwender unbekannt", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If

            End If

        End If

        ' Every branch that did not leave through Exit Sub ends here, including both demo paths
        ' and a successful key setup.
        subStartDo()

    End Sub

    ''' <summary>
    ''' Marks the user as active and writes both pool tables. It then runs the main form through
    ''' subStart, which blocks until that form closes, and afterwards marks the user as inactive
    ''' again.
    ''' </summary>
    Public Sub subStartDo()
        Try
            ' Setzen des Anwenders als aktiv

            Dim intRow As Integer = -1
            Dim dvAnwDetail As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
            dvAnwDetail.Sort = "AnwenderdetailsIdent"
            ' If no row matches projAnwenderIdent, the active mark and the session limit check are
            ' both skipped, but the writes and the start still go ahead.
            intRow = dvAnwDetail.Find(projAnwenderIdent)

            ' Eintragung der Login-Daten
            If intRow <> -1 Then

                Dim drArraySperre As Object() = Nothing
                drArraySperre = fctCheckAnwenderLogin()

                ' Abfragen der angemeldeten Anwender und Prüfung zur User Anzahl
                If drArraySperre(1) + 1 > drArraySperre(0) Then
                    ' Es sind bereits alle zulässigen Anwender angemeldet
                    MessageBox.Show("Die Anzahl der gleichzeitigen Anmeldungen" & Chr(13) & Chr(10) & _
                                    "wurde für die Demo bzw. Lizenz überschritten!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte wenden Sie sich an den Systemadministrator", "Anmeldelimit erreicht", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' LogInAktiv and LetzterLogIn record this session before the main form opens.
                dvAnwDetail(intRow).BeginEdit()
                dvAnwDetail(intRow)("LogInAktiv") = True
                dvAnwDetail(intRow)("LetzterLogIn") = Date.Now
                dvAnwDetail(intRow).EndEdit()
                Dim strNachname As String = If(IsDBNull(dvAnwDetail(intRow)("Nachname")), "", dvAnwDetail(intRow)("Nachname"))
                Dim strVorname As String = If(IsDBNull(dvAnwDetail(intRow)("Vorname")), "", dvAnwDetail(intRow)("Vorname"))
                ' The display name is "Nachname Vorname". A missing part becomes an empty string,
                ' which leaves a stray space.
                projAnwenderName = strNachname & " " & strVorname
                projAnwenderLogInName = If(IsDBNull(dvAnwDetail(intRow)("LogInName")), "Leer", dvAnwDetail(intRow)("LogInName"))
                projAnwenderZugangscode = "Im Moment leer"
            End If


            ' Setzten der lizenz-anfordernden Anwenderdaten

            Dim sdLizenz As New SqlCommandBuilder(daAPLizenzen)
            sdLizenz.ConflictOption = ConflictOption.OverwriteChanges

            ' Licence rows are written first, then user rows. HasChanges covers the whole dataset,
            ' so either Update may run when only the other table changed.
            If dsAnwenderPool.HasChanges Then
                daAPLizenzen.Update(dsAnwenderPool, "AnwenderLizenzen")
            End If

            Dim sdAnwender As New SqlCommandBuilder(daAPDetails)
            sdAnwender.ConflictOption = ConflictOption.OverwriteChanges

            If dsAnwenderPool.HasChanges Then
                daAPDetails.Update(dsAnwenderPool, "AnwenderDetails")
            End If


            ' Returns only after frmDataCenter has closed, or right away if the connection test
            ' fails.
            subStart()

            ' subStart has loaded the pool anew, with a builder that compares every column: the log-off
            ' overwrites its two columns as above, also after the user's row was changed meanwhile.
            sdAnwender = New SqlCommandBuilder(daAPDetails)
            sdAnwender.ConflictOption = ConflictOption.OverwriteChanges

            Dim dvAnwender As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
            dvAnwender.Sort = "AnwenderdetailsIdent"

            ' Find returns -1 if the reloaded pool no longer holds this user. The access below
            ' then throws, the Catch shows the message, and the form stays open.
            Dim indexAnwender As Integer = dvAnwender.Find(projAnwenderIdent)

            ' Log-Off
            dvAnwender(indexAnwender).BeginEdit()
            dvAnwender(indexAnwender)("LogInAktiv") = False
            dvAnwender(indexAnwender)("LetzterLogIn") = Date.Now
            dvAnwender(indexAnwender).EndEdit()


            If dsAnwenderPool.HasChanges Then
                daAPDetails.Update(dsAnwenderPool, "AnwenderDetails")
            End If



            Me.Close()


        Catch ex As Exception
            ' Any failure shows only the exception text. The login form is not closed in that
            ' case.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub timStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timStart.Tick
        ' The timer is switched off first, so each enabling of it starts subStart once.
        timStart.Enabled = False
        subStart()
    End Sub

    Public Sub subStart()
        ' Runs before strConnectionString is read below.
        subAktuelleDatenbank()
        conTest = New SqlConnection
        Try

            conTest.ConnectionString = strConnectionString

            ' The filter on the first Catch applies only while the connection is not open, so it
            ' catches failures of Open itself. SQL errors after a successful Open go to the
            ' general Catch.
            If conTest.State = ConnectionState.Closed Then
                conTest.Open()
            End If

            ' Hidden first: Mono makes a new window for a shown form whose ShowInTaskbar changes and runs
            ' Form_Load again, whose check would clear this user's login mark (the seat).
            Me.Hide()

            Me.ShowInTaskbar = False

            subSettingPool()
            subAnwenderPool()
            ' Both reminder tables are emptied, so the refill by subDatenPool starts from no rows.
            dsDatenPool.Tables("Wiedervorlagen").Clear()
            dsDatenPool.Tables("WiedervorlagenMulti").Clear()
            subDatenPool("WIEDERVORLAGEN", True, False)

            Dim DataCenter As New frmDataCenter

            DataCenter.Visible = False
            DataCenter.Demo = bolDemo
            DataCenter.Demodatum = dateDemodatum
            DataCenter.Anwender = projAnwenderName

            ' ShowDialog blocks until the main form closes. Only then is it disposed and control
            ' returns to subStartDo.
            DataCenter.ShowDialog(Me)

            DataCenter.Dispose()


            Exit Sub


        Catch exec As SqlException When conTest.State <> ConnectionState.Open
            MessageBox.Show("Der Anwender ---> " & projAnwenderLogInName & " <--- ist auf" & Chr(13) & Chr(10) & _
                            "der Datenbank unbekannt. Der Zugriff wurde verweigert" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                            "Bitte wenden Sie sich an den Systemadministrator!", "Zugriff verweigert", MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        Catch exec As Exception
            Dim strMethode As String() = {Me.Name, "subStart", CStr(Err.Number), exec.Message, "Probleme beim Programmstart"}
            fctShowMessageError(strMethode, "Anmeldung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            ' Closes the test connection on every path, including the Exit Sub lines. After a
            ' successful start this happens only once the main form has closed.
            conTest.Close()
        End Try


    End Sub

#End Region

#Region "Validation Anmeldenamen und Passwort"
    ''' <summary>
    ''' The first key part accepts backspace, digits, upper-case letters and a fixed set of special
    ''' characters. Letters in the lower-case range are turned into upper case, for example "a"
    ''' becomes "A", and every other key is swallowed through Handled.
    ''' </summary>
    Private Sub txbOne_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txbOne.KeyPress
        Try
            Dim keyAscii As Integer
            keyAscii = Asc(e.KeyChar)
            Select Case keyAscii
                Case Keys.Back
                    Exit Sub
                Case 33, 35, 36, 37, 38, 40, 41, 43, 47, 60, 61, 62, 63
                    'Sonderzeichen zulässig
                Case 48 To 57
                    ' Ziffern zulässig
                Case 65 To 90
                    ' Großbuchstaben zulässig
                Case 97 To 121
                    ' Kleinbuchstaben als Großbuchstaben
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                Case Else
                    ' Alle anderen Eingaben verhindern
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The same filter as txbOne_KeyPress, but without special characters. Only the first key part
    ''' accepts those.
    ''' </summary>
    Private Sub txbTwo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txbTwo.KeyPress
        Try
            Dim keyAscii As Integer
            keyAscii = Asc(e.KeyChar)
            Select Case keyAscii
                Case Keys.Back
                    Exit Sub
                Case 48 To 57
                    ' Ziffern zulässig
                Case 65 To 90
                    ' Großbuchstaben zulässig
                Case 97 To 121
                    ' Kleinbuchstaben als Großbuchstaben
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                Case Else
                    ' Alle anderen Eingaben verhindern
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same filter as txbTwo_KeyPress for the third key part.
    ''' </summary>
    Private Sub txbThree_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txbThree.KeyPress
        Try
            Dim keyAscii As Integer
            keyAscii = Asc(e.KeyChar)
            Select Case keyAscii
                Case Keys.Back
                    Exit Sub
                Case 48 To 57
                    ' Ziffern zulässig
                Case 65 To 90
                    ' Großbuchstaben zulässig
                Case 97 To 121
                    ' Kleinbuchstaben als Großbuchstaben
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                Case Else
                    ' Alle anderen Eingaben verhindern
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each part must hold at least 4 characters after trimming, so that the three parts form the
    ''' 12-character key. A shorter part gets an error mark and takes the focus back. The box is
    ''' picked by the sender's name.
    ''' </summary>
    Private Sub txbOne_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbThree.Validated, txbTwo.Validated, _
        txbOne.Validated
        Try
            Dim strTextFeld = sender.name
            Select Case strTextFeld
                Case Is = "txbOne"
                    If txbOne.Text.Trim.Length < 4 Then
                        EPKey.SetError(txbOne, "4 Zeichen erforderlich")
                        txbOne.Focus()
                    Else
                        EPKey.SetError(txbOne, String.Empty)
                    End If
                Case Is = "txbTwo"
                    If txbTwo.Text.Trim.Length < 4 Then
                        EPKey.SetError(txbTwo, "4 Zeichen erforderlich")
                        txbTwo.Focus()
                    Else
                        EPKey.SetError(txbTwo, String.Empty)
                    End If
                Case Is = "txbThree"
                    If txbThree.Text.Trim.Length < 4 Then
                        EPKey.SetError(txbThree, "4 Zeichen erforderlich")
                        txbThree.Focus()
                    Else
                        EPKey.SetError(txbThree, String.Empty)
                    End If
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every change in any of the three boxes. The key is checked only when the joined,
    ''' trimmed text is 12 characters long, so typing the first 11 characters does nothing.
    ''' </summary>
    Private Sub KeyTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbOne.TextChanged, txbTwo.TextChanged, _
        txbThree.TextChanged
        Try
            Dim strSchlussel As String = txbOne.Text & txbTwo.Text & txbThree.Text
            ' Prüfen, ob Demozeitraum-Verlängerung oder Freischaltung
            If strSchlussel.Trim.Length = 12 Then
                Dim arrKeyArt As Object() = Nothing
                arrKeyArt = fctCheckAnwenderKey(strSchlussel)
                ' Here element 4 of the check result must be 0 for the key to be accepted.
                If arrKeyArt(4) = 0 Then
                    Select Case arrKeyArt(0)
                        Case Is = "D"
                            ' Verlängerung der Demo oder Vollversion des Programms
                            ' Anwenderdaten und letzte Verlängerung prüfen
                            KeyArt = "D"
                            ' After a recognised key, all three boxes become read-only, and
                            ' nothing shown here sets them back to editable.
                            txbOne.ReadOnly = True
                            txbTwo.ReadOnly = True
                            txbThree.ReadOnly = True
                            MessageBox.Show("Der Schlüssel für die " & Chr(13) & Chr(10) & _
                                            "Demozeitraum-Verlängerung ist richtig!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Weiter mit --> Starten <--", "Verlängerungs-Schlüssel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                            txbPasswort.Focus()
                        Case Is = "L"
                            KeyArt = "L"
                            txbOne.ReadOnly = True
                            txbTwo.ReadOnly = True
                            txbThree.ReadOnly = True
                            ' Anmeldung und Kennworteinrichtung oder nur Kennworteinrichtung
                            cbAnwenderName.DropDownStyle = ComboBoxStyle.Simple

                            cbAnwenderName.Enabled = False
                            txbPasswort.Enabled = True
                            txbPasswort2.Enabled = True
                            txbPasswort.Focus()
                            MessageBox.Show("Der Lizenz-Schlüssel ist richtig!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Bitte das Kennwort und die" & Chr(13) & Chr(10) & "Kennwort-Bestätigung eingeben!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Weiter mit --> Starten <--", "Lizenz-Schlüssel", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Dim dvAnwDetail As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))

                            ' Unlike the list in Shown, this filter keeps login-locked users, so a
                            ' password can also be set for them.
                            dvAnwDetail.RowFilter = "DelFlag = False AND Sperre = False"

                            With cbAnwenderName

                                .BeginUpdate()
                                .DisplayMember = "LogInName"
                                .ValueMember = "AnwenderdetailsIdent"
                                .DataSource = dvAnwDetail

                                .EndUpdate()
                            End With
                        Case Else
                            MessageBox.Show("Der 12-stellige Code ist weder gültig" & Chr(13) & Chr(10) & _
                                            "für eine Demozeitraum-Verlängerung, noch" & Chr(13) & Chr(10) & _
                                            "ist es eine gültige Lizenz-Nummer" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                            "Bitte den Schlüssel kontrollieren und anpassen!", "Falscher Schlüssel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                            txbOne.Focus()
                    End Select
                Else
                    MessageBox.Show("Der 12-stellige Code ist weder zulässig" & Chr(13) & Chr(10) & _
                                    "für eine Demozeitraum-Verlängerung, noch" & Chr(13) & Chr(10) & _
                                    "ist es eine gültige Lizenz-Nummer" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                    "Bitte den Schlüssel kontrollieren und anpassen!", "Falscher Schlüssel", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    txbOne.Focus()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

    Private Sub rbDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDemo.Click
        Try
            ' Clearing the boxes also fires KeyTextChanged, but the joined length is then below
            ' 12, so no key check runs.
            If rbDemo.Checked Then
                txbOne.Text = ""
                txbOne.Enabled = False
                txbTwo.Text = ""
                txbTwo.Enabled = False
                txbThree.Text = ""
                txbThree.Enabled = False
                EPKey.SetError(txbOne, String.Empty)
                EPKey.SetError(txbTwo, String.Empty)
                EPKey.SetError(txbThree, String.Empty)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub rbAnmeldung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAnmeldung.Click
        Try
            ' Only the key boxes are enabled here. Name and password stay as Shown or
            ' KeyTextChanged left them.
            If rbAnmeldung.Checked Then
                EPKey.SetError(txbOne, String.Empty)
                EPKey.SetError(txbTwo, String.Empty)
                EPKey.SetError(txbThree, String.Empty)
                txbOne.Enabled = True
                txbTwo.Enabled = True
                txbThree.Enabled = True
                txbOne.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub panFuss_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panFuss.Paint

    End Sub
End Class
