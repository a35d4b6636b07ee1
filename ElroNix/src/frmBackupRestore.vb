' Backs up or restores the ElroNix SQL Server database, with the mode fixed by the Backup property
' before the form loads. On load, the form restores its saved size and position and the last used
' backup path, then locks the radio buttons to match the mode. OK checks the path and then either
' hands it to modDBZugriffe.fctDBBackup or runs a restore batch directly on master. The caller
' learns the outcome from DialogResult: Yes after success and No on cancel, while a failed check
' or an error leaves the form open. Window geometry is written back on closing unless reading it
' failed, which bolSizeReset records.
Option Compare Text

Imports System.ComponentModel
Imports System.IO

Public Class frmBackupRestore

    Dim da As SqlClient.SqlDataAdapter
    Dim dsOriginalTabellen As DataSet
    Dim dsCopyTabellen As DataSet
    Dim cmd As SqlClient.SqlCommand
    Dim con As SqlClient.SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlClient.SqlCommandBuilder

    Private NewArtikelIdent As Integer
    Private NewArtikelNummer As String

    Dim bolStart As Boolean = False
    Dim strAktion = "EDIT"
    Dim bolAktionOK As Boolean = False

    Dim drResult As DialogResult
    ''' <summary>
    ''' Set only when reading the stored geometry failed; subSchreibenSettings then skips writing,
    ''' so the 0×0 size stored during that failure stays in place for the next start.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

#Region "Properties"
    Private _Backup As Boolean
    ''' <summary>
    ''' True selects backup and False selects restore. It must be set before the form is shown,
    ''' because Form_Load uses it to set the title and radio buttons once, and btnOK_Click branches
    ''' on it directly.
    ''' </summary>
    Public Property Backup() As Boolean
        Get
            Return _Backup
        End Get
        Set(ByVal value As Boolean)
            _Backup = value
        End Set
    End Property
#End Region

#Region "FORM EVENTS"


    ''' <summary>
    ''' Geometry and the saved path are read before the mode is applied. The mode shown always
    ''' follows Backup, never the user's choice.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles Me.Load

        modDB.MakeDatenPool(False)
        subLesenSettings()
        modStyleAndEvents.subControlStyle(Me, False, False)

        ' With Option Compare Text in effect, this compares case-insensitively. With no stored
        ' path, the default is C:\ plus ElroNix_ and the date as yyyyMMdd, with eight zero-padded
        ' digits, so the files sort by date.
        If modSettings.fctReadString("frmBackupRestore_Pfad", "A"c, Nothing) = "" Then
            txbDateiname.Text = "C:\ElroNix_" & Date.Now.ToString("yyyyMMdd") & ".bak"
        Else
            txbDateiname.Text = modSettings.fctReadString("frmBackupRestore_Pfad", "A"c, Nothing)
        End If

        ' rbRestore.Checked ends up equal to Not Backup. btnPfadZuweisen_Click relies on this to
        ' choose between the file picker and the folder picker.
        If Backup Then
            rbBackup.Checked = True
            rbRestore.Checked = False
            Me.Text = "Datenbank ElroNix sichern"
        Else
            rbBackup.Checked = False
            rbRestore.Checked = True
            Me.Text = "Datenbank ElroNix wiederherstellen"
        End If

        ' Both radio buttons are disabled, so the mode cannot change while the dialog is open.
        rbBackup.Enabled = False
        rbRestore.Enabled = False
        bolStart = True

    End Sub 'Form_Load

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            ' No tells the caller that nothing was backed up or restored.
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close()
        Catch ex As Exception
            Dim strTitel = "Abbrechen"
            Dim strError() As String = {Me.Name, _
                                           "btnAbbrechen_Click", _
                                           CStr(Err.Number), _
                                           Err.Description, _
                                           "Probleme beim Abbrechen"}
            modDialoge.fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Backup mode checks, in order, that the text is non-empty, that a file name part and a
    ''' directory part can be extracted, that the directory part is non-empty and that it exists.
    ''' Each failure puts focus back in the text box and leaves the form open so the user can
    ''' correct it.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try   'Backup

            If Backup Then
                If txbDateiname.Text.Length < 1 Then

                    Dim strTitel As String = "Kein Pfad/Dateiname"
                    Dim strMessage As String = "Der Pad und/oder Dateiname ist leer!" & vbNewLine & vbNewLine &
                        "Bitte tragen Sie Pfad und/oder Dateinamen ein"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    txbDateiname.Focus()

                    Exit Sub
                End If

                'Variabler Teil vom Pfadname
                Dim strFilePath = modIO.fctGetFileName(txbDateiname.Text)
                ' A Nothing result from modIO ends the click here without a message from this
                ' method.
                If IsNothing(strFilePath) Then
                    txbDateiname.Focus()
                    Exit Sub
                End If

                'Verzeichnis Name vom Pfadname
                Dim strDirectory = modIO.fctGetDirectoryName(txbDateiname.Text)
                If IsNothing(strDirectory) Then
                    txbDateiname.Focus()
                    Exit Sub
                End If

                'Ist Directory vorhanden?
                If strDirectory.Length < 1 Then
                    Dim strTitel As String = "Kein Pfad-Angabe"
                    Dim strMessage As String = "Der Datei-Pfad fehlt!" & vbNewLine & vbNewLine &
                        "Bitte kontrollieren Sie die Pfad-Angabe"
                    Dim drResult = MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    txbDateiname.Focus()

                    'Abbruch, wenn kein Pfad vorhanden
                    Exit Sub
                End If

                'Verzeichnis existiert?
                If IO.Directory.Exists(strDirectory) = False Then
                    Dim strTitel As String = "Falscher Pfadname"
                    Dim strMessage As String = "Das vorgegebene Verzeichnis ist nicht vorhanden!" & vbNewLine & vbNewLine &
                            "Bitte die Daten korrigieren oder Pfad anlegen"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    txbDateiname.Focus()
                    Exit Sub
                End If

                ' Return codes: 0 means success, and only then is the path stored as the next
                ' default. 1 is reported as a server failure, for example missing rights or an
                ' unusable drive. Any other value is reported as a bad file name.
                Dim intRtn = modDBZugriffe.fctDBBackup(txbDateiname.Text)
                If intRtn = 0 Then
                    Dim strTitel As String = "Sicherung OK"
                    Dim strMessage As String = "Datenbank ElroNix wurde gesichert!"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.None)
                    modSettings.subWriteString("frmBackupRestore_Pfad", txbDateiname.Text, "A"c, Nothing)
                ElseIf intRtn = 1 Then
                    Dim strTitel As String = "Allgemeiner Fehler"
                    Dim strMessage As String = "Der Server konnte kein Backup erstellen!" & vbNewLine &
                        "Haben Sie die notwendigen Rechte?" & vbNewLine &
                        "Evtl. Laufwerk und/oder  Verzeichnis wechseln? " & vbNewLine & vbNewLine &
                        "Bitte wenden Sie sich an den Systemadministrator"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txbDateiname.Focus()
                    Exit Sub
                Else
                    Dim strTitel As String = "Falscher Dateiname"
                    Dim strMessage As String = "Das Backup der Datenbank ElroNix" & vbNewLine &
                            "konnte nicht gespeichert werden!" & vbNewLine & vbNewLine &
                            "Bitte kontrollieren Sie den Datei-Namen"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txbDateiname.Focus()
                    Exit Sub
                End If
            Else
                ' Restore needs only an existing file. The backup-mode checks on the name and
                ' directory are not repeated here.
                If IO.File.Exists(txbDateiname.Text) Then

                    Using sConn As New SqlClient.SqlConnection
                        Using sCmd As New SqlClient.SqlCommand
                            Try
                                Dim strSQL As String = Nothing

                                'Restore und Datenbank einbinden
                                strSQL = "USE master; " &
                                             "ALTER DATABASE ElroNix " &
                                             "SET SINGLE_USER WITH ROLLBACK IMMEDIATE " &
                                             "RESTORE DATABASE ElroNix FROM DISK = @Pfad WITH RECOVERY;" & _
                                        "ALTER DATABASE ElroNix SET MULTI_USER"
                                sConn.ConnectionString = strConnectionString
                                sCmd.Connection = sConn
                                sCmd.CommandType = CommandType.Text
                                sCmd.CommandText = strSQL
                                With sCmd.Parameters
                                    .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                                    ' The path is sent as a parameter rather than spliced into the
                                    ' SQL text, so characters such as quotes in it do not change
                                    ' the statement.
                                    .Add("@Pfad", SqlDbType.NVarChar).Value = txbDateiname.Text
                                End With

                                If sConn.State = ConnectionState.Closed Then
                                    sConn.Open()
                                End If
                                ' A SQL error here throws. The Finally below closes the
                                ' connection, then the outer Catch reports the error and the form
                                ' stays open without setting DialogResult.
                                sCmd.ExecuteNonQuery()

                                ' Get result
                                Dim intRtn As Integer = If(IsDBNull(sCmd.Parameters("@RetValue").Value), -1, CInt(sCmd.Parameters("@RetValue").Value))

                                Dim strTitel As String = "Daten eingespielt"
                                Dim strMessage As String = "Die Daten für die DB ElroNix" & vbNewLine &
                                        "wurden erfolgreich eingespielt!" & vbNewLine & vbNewLine &
                                        "Bitte ElroNix neu starten!"
                                ' The single-user switch ended every other session of this program
                                ' on ElroNix, so the user is told to restart.
                                MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK)
                            Finally
                                ' Runs whether the batch succeeds or throws, so the connection is
                                ' released in both cases.
                                sConn.Close()
                            End Try
                        End Using
                    End Using
                Else
                    Dim strTitel As String = "Falscher Dateiname"
                    Dim strMessage As String = "Dateiname ist nicht vorhanden!" & vbNewLine & vbNewLine &
                        "Bitte den Datei-Namen überprüfen"
                    MessageBox.Show(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txbDateiname.Focus()
                    Exit Sub
                End If
            End If

            ' Reached only after a successful backup or restore, since every failure path exits or
            ' throws before this point.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        Catch ex As Exception

            Dim strTitel As String = "Datenbankzugriff"
            ' The array holds form name, method name, error number, description and a user-facing
            ' hint, in the order modDialoge.fctShowMessageError receives it. The same layout is
            ' used in every Catch of this form.
            Dim strError() As String = {Me.Name,
                                           "btnOK_Click",
                                           CStr(Err.Number),
                                           Err.Description,
                                           "Fehler beim Backup / Restore"}

            modDialoge.fctShowMessageError(strError, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
        End Try

    End Sub

#Region "Einstellungen"

    ''' <summary>
    ''' Called from Form_Load before styling. The position is restored only together with a
    ''' non-empty size, so after a reset, or with nothing valid stored, the designer's size and
    ''' default location apply.
    ''' </summary>
    Public Sub subLesenSettings()

        Try
            Dim myDefaultSize As Size
            myDefaultSize = modSettings.fctReadSize("frmBackupRestore_Size", "A"c, Nothing)
            If Not myDefaultSize.IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmBackupRestore_Size", "A"c, Nothing)
                Me.Location = modSettings.fctReadPoint("frmBackupRestore_Location", "A"c, Nothing)
            End If

        Catch ex As Exception
            Dim strError() As String = {Me.Name,
                                        "subLesenSettings",
                                        CStr(Err.Number),
                                        Err.Description,
                                        "Fehler beim Lesen der Einstellungen"}

            Dim strTitle As String = "Lesen Einstellungen"
            modDialoge.fctShowMessageError(strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            'Falsche/fehlende Einstellungen löschen!
            modSettings.subWriteSize("frmBackupRestore_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Called on every close, whether through OK, Cancel or the window frame, and stores the
    ''' current size and position for the next load.
    ''' </summary>
    Public Sub subSchreibenSettings()

        Try

            ' Wenn es keine oder defekte Einstellungen beim Laden gab,
            ' dann beim Beenden die Finger davon lassen!
            If bolSizeReset = True Then Exit Sub

            modSettings.subWriteSize("frmBackupRestore_Size", Me.Size, "A"c, Nothing)
            modSettings.subWritePoint("frmBackupRestore_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            Dim strError() As String = {Me.Name,
                                         "subSchreibenSettings",
                                         CStr(Err.Number),
                                         Err.Description,
                                         "Fehler beim Schreiben der Einstellungen"}

            Dim strTitle As String = "Schreiben Einstellungen"
            modDialoge.fctShowMessageError(strError, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    Private Sub frmBackupRestore_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' subSchreibenSettings already catches its own errors, so this Catch only sees
            ' failures around the call itself.
            subSchreibenSettings()
        Catch ex As Exception
            Dim strError() As String = {Me.Name, _
                                           "Form_Closing", _
                                           CStr(Err.Number), _
                                           Err.Description, _
                                           "Probleme beim Schließen der Form"}
            modDialoge.fctShowMessageError(strError, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' A restore picks an existing file. A backup picks only a folder, and the file name is built
    ''' from ElroNix_ and today's date.
    ''' </summary>
    Private Sub btnPfadZuweisen_Click(sender As Object, e As EventArgs) Handles btnPfadZuweisen.Click
        ' Because rbRestore is locked to Not Backup, Backup is False in this branch, so the If
        ' expressions always pick the restore title and filter.
        If rbRestore.Checked = True Then
            Dim frmDlg As OpenFileDialog = New OpenFileDialog()
            ' The file picker starts in the Program Files folder, not in the folder of the current
            ' text.
            frmDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            frmDlg.Title = If(Backup, "Backup-Datei zum Speichern von ElroNix", "Restore-Datei zum Wiederherstellen von SolriMex")
            frmDlg.Filter = If(Backup, "Alle Backupdateien|*.bak", "Alle Restoredateien|*.bak")
            If frmDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                txbDateiname.Text = frmDlg.FileName
            End If
        Else
            Dim frmDlg As FolderBrowserDialog = New FolderBrowserDialog()
            frmDlg.Description = "Auswahl des Verzeichnisses für das Backup (Sicherung)"
            ' The folder picker always starts at C:\ rather than at the directory currently typed
            ' in the text box.
            frmDlg.SelectedPath = "C:\"

            Dim result As DialogResult = frmDlg.ShowDialog(Me)

            If result = System.Windows.Forms.DialogResult.OK Then
                ' A trailing backslash is present for a drive root such as C:\, so one is appended
                ' only otherwise. For example, C:\ gives C:\ElroNix_yyyyMMdd.bak, and D:\Sich
                ' gives D:\Sich\ElroNix_yyyyMMdd.bak.
                If frmDlg.SelectedPath.Substring(frmDlg.SelectedPath.Length - 1) = "\" Then
                    ' The date uses the same yyyyMMdd pattern as the default in Form_Load, so the
                    ' names stay sortable.
                    txbDateiname.Text = frmDlg.SelectedPath & "ElroNix_" & Date.Now.ToString("yyyyMMdd") & ".bak"
                Else
                    txbDateiname.Text = frmDlg.SelectedPath & "\ElroNix_" & Date.Now.ToString("yyyyMMdd") & ".bak"
                End If
            End If
        End If
    End Sub

#End Region

End Class
