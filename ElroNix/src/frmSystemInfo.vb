''' <summary>
''' Shows a read-only snapshot of program, operating system, keyboard and mouse details in four
''' two-column grids, and remembers the window's size, position and each grid's column order and
''' widths between openings. On Load, subLesenSettings restores the stored layout; on Shown, the
''' grids are filled; on FormClosing, subSchreibenSettings serialises the layout again. Both
''' settings methods share one text format per grid, so a change to one must be mirrored in the
''' other. The flag bolSizeReset links them: a failed restore blocks saving for the rest of that
''' session.
''' </summary>
Public Class frmSystemInfo

#Region "Globale Variablen für die Klasse"

    Private conTest As SqlClient.SqlConnection

    'Variablen für die Beurteilung der Lizenz
    Private LizenzRecord As Boolean = False
    Private KeyArt As Char = vbNullChar

    '-- Behandlung PW nach einem Reset
    Private NewPWAfterResetOK As Boolean = False

    Private bolDemo As Boolean = False
    Private dateDemodatum As Date = Nothing
    Private AnwenderName As String
    Private drResult As DialogResult

    ''' <summary>
    ''' Set only when restoring the layout fails; it stops subSchreibenSettings from overwriting the
    ''' zero size written in that failure path, so the next opening falls back to the designer
    ''' layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#End Region

#Region "externe Zuweisungen"

    Private _Aussensteuerung As Boolean
    Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property
#End Region

#Region "Form-Handling "

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Restores the stored size, position and column layout before the form is first displayed
        ' and before the controls are styled.
        subLesenSettings()

        subControlStyle(Me, False, False)

    End Sub

    Private Sub frmSystemInfo_Shown(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                               Handles MyBase.Shown

        ' Any exception here skips the remaining rows with no message; rows added before the
        ' failure stay in their grids.
        Try

            '-- ElroNix
            dgvElroNix.Rows.Clear()
            With dgvElroNix.Rows
                ' Each Add passes two cell values, matching the grid's two columns: a label and
                ' its value.
                .Add("Version", fctReadString("SysDBVersion", "S"c, Nothing))
                ' The multi-user state comes from My.Settings.CSA, not from the database.
                .Add("Mehrbenutzer-System", If(My.Settings.CSA, "Ja", "Nein"))
            End With

            '-- OS / System
            dgvOS.Rows.Clear()
            With dgvOS.Rows
                .Add("Computer-Name", My.Computer.Name.ToString)
                .Add("Version", My.Computer.Info.OSVersion.ToString)
                .Add("Plattform", My.Computer.Info.OSPlatform.ToString)
                .Add("Name", My.Computer.Info.OSFullName.ToString)
                .Add("System-Verzeichnis", System.Environment.SystemDirectory.ToString)
                .Add("Aktuelles Arbeits-Verzeichnis", System.Environment.CurrentDirectory.ToString)
                .Add("Freier physikalischer Speicher", My.Computer.Info.AvailablePhysicalMemory.ToString("N0") & " Bytes")
                .Add("Freier virtueller Speicher", My.Computer.Info.AvailableVirtualMemory.ToString("N0") & " Bytes")
                .Add("Gesamter physikalischer Speicher", My.Computer.Info.TotalPhysicalMemory.ToString("N0") & " Bytes")
                .Add("Gesamter virtueller Speicher", My.Computer.Info.TotalVirtualMemory.ToString("N0") & " Bytes")
                .Add("Benutzer-Name", System.Environment.UserName.ToString)
                .Add("64bit-System", If(System.Environment.Is64BitOperatingSystem.ToString, "Ja", "Nein"))
                .Add("Anzahl Prozessoren", System.Environment.ProcessorCount.ToString("N0"))
            End With

            '-- Tastatur
            dgvTastatur.Rows.Clear()
            With dgvTastatur.Rows
                ' Key states are read once when the form appears and do not refresh while the
                ' dialog stays open.
                .Add("ALT-TASTE gedrückt", If(My.Computer.Keyboard.AltKeyDown, "Ja", "Nein"))
                .Add("FESTSTELL-TASTE gedrückt", If(My.Computer.Keyboard.CapsLock, "Ja", "Nein"))
                .Add("STRG-TASTE gedrückt", If(My.Computer.Keyboard.CtrlKeyDown, "Ja", "Nein"))
                .Add("NUM-TASTE gedrückt", If(My.Computer.Keyboard.NumLock, "Ja", "Nein"))
                .Add("ROLLEN-TASTE gedrückt", If(My.Computer.Keyboard.ScrollLock, "Ja", "Nein"))
                .Add("UMSCHALT-TASTE gedrückt", If(My.Computer.Keyboard.ShiftKeyDown, "Ja", "Nein"))

            End With

            '-- Maus
            dgvMaus.Rows.Clear()
            With dgvMaus.Rows
                .Add("Mausrad vorhanden", If(My.Computer.Mouse.WheelExists, "Ja", "Nein"))
                .Add("Links/Rechts vertauscht", If(My.Computer.Mouse.ButtonsSwapped, "Ja", "Nein"))
                .Add("Umfang des Bildlaufs pro Kerbe", My.Computer.Mouse.WheelScrollLines.ToString("N0"))
            End With

        Catch ex As Exception

        End Try

    End Sub

    Public Sub subLesenSettings()

        Try

            ' A stored size that is empty, such as 0,0, means nothing usable was saved; then no
            ' part of the layout is restored and the designer layout stays.
            If Not fctReadSize("frmSystemInfo_Size", "A"c, Nothing).IsEmpty Then
                Size = fctReadSize("frmSystemInfo_Size", "A"c, Nothing)
                Location = fctReadPoint("frmSystemInfo_Location", "A"c, Nothing)


                If Not String.IsNullOrEmpty(fctReadString("frmSystemInfo_dgvElroNix_SI", "A"c, Nothing)) Then
                    ' The stored layout has one "Name:DisplayIndex:Width" entry per column, joined
                    ' by ";". An example is
                    ' "ElroNixKomponentenname:0:100;ElroNixWert:1:615".
                    Dim part() As String = fctReadString("frmSystemInfo_dgvElroNix_SI", "A"c, Nothing).Split(";"c)
                    Dim part1() As String
                    For Each Ele As String In part
                        part1 = Ele.Split(":"c)
                        ' Columns are matched by the stored name. A name that no longer exists
                        ' yields no column, so the With block throws and the catch below resets
                        ' the saved size. Text in the index or width part that CInt cannot convert
                        ' leads to the same reset.
                        With dgvElroNix.Columns(part1(0))
                            ' The entry "ElroNixWert:1:615" moves that column to display position
                            ' 1 and, if it is not auto-sized, sets its width to 615 pixels.
                            .DisplayIndex = CInt(part1(1))
                            ' The width is applied only to columns without an automatic size mode,
                            ' because an auto-sized column recalculates its own width.
                            If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                .Width = CInt(part1(2))
                            End If
                        End With
                    Next
                End If

                ' The other three grids use the same format and rules under their own keys.
                If Not String.IsNullOrEmpty(fctReadString("frmSystemInfo_dgvOS_SI", "A"c, Nothing)) Then
                    Dim part() As String = fctReadString("frmSystemInfo_dgvOS_SI", "A"c, Nothing).Split(";"c)
                    Dim part1() As String
                    For Each Ele As String In part
                        part1 = Ele.Split(":"c)
                        With dgvOS.Columns(part1(0))
                            .DisplayIndex = CInt(part1(1))
                            If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                .Width = CInt(part1(2))
                            End If
                        End With
                    Next
                End If

                If Not String.IsNullOrEmpty(fctReadString("frmSystemInfo_dgvTastatur_SI", "A"c, Nothing)) Then
                    Dim part() As String = fctReadString("frmSystemInfo_dgvTastatur_SI", "A"c, Nothing).Split(";"c)
                    Dim part1() As String
                    For Each Ele As String In part
                        part1 = Ele.Split(":"c)
                        With dgvTastatur.Columns(part1(0))
                            .DisplayIndex = CInt(part1(1))
                            If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                .Width = CInt(part1(2))
                            End If
                        End With
                    Next
                End If

                If Not String.IsNullOrEmpty(fctReadString("frmSystemInfo_dgvMaus_SI", "A"c, Nothing)) Then
                    Dim part() As String = fctReadString("frmSystemInfo_dgvMaus_SI", "A"c, Nothing).Split(";"c)
                    Dim part1() As String
                    For Each Ele As String In part
                        part1 = Ele.Split(":"c)
                        With dgvMaus.Columns(part1(0))
                            .DisplayIndex = CInt(part1(1))
                            If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                .Width = CInt(part1(2))
                            End If
                        End With
                    Next
                End If

            End If

        Catch ex As Exception

            Dim sTitel As String = "Lesen Einstellungen"
            Dim sText() As String =
                {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description,
                "Fehler beim Lesen der Einstellungen"}
            ' The text array carries the form name, the method name, the error number and
            ' description, and a readable message for the user.
            fctShowMessageError(sText, sTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' Writing a zero size makes the next load skip the whole restore, because a 0,0 Size
            ' is empty.
            subWriteSize("frmSystemInfo_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True

        End Try

    End Sub

    Public Sub subSchreibenSettings()

        Try

            If bolSizeReset Then Exit Sub

            subWriteSize("frmSystemInfo_Size", Size, "A"c, Nothing)
            subWritePoint("frmSystemInfo_Location", Location, "A"c, Nothing)

            Dim sbSettings As New System.Text.StringBuilder(2000)

            ' c counts columns so a separator goes before every entry but the first. Two columns
            ' give "ElroNixKomponentenname:0:100;ElroNixWert:1:615", which subLesenSettings splits
            ' back on ";" and ":".
            Dim c As Integer = 0
            For Each clm As DataGridViewColumn In dgvElroNix.Columns
                c += 1
                If c <> 1 Then sbSettings.Append(";")
                ' DisplayIndex is stored rather than the collection position, so columns the user
                ' dragged keep their new order. The loop itself walks the collection order.
                sbSettings.Append(clm.Name.ToString & ":" & clm.DisplayIndex.ToString & ":" & clm.Width.ToString)
            Next
            subWriteString("frmSystemInfo_dgvElroNix_SI", sbSettings.ToString, "A"c, Nothing)
            ' The single builder is reused, so without this Clear each grid's string would also
            ' carry the entries of the grids before it.
            sbSettings.Clear()

            c = 0
            For Each clm As DataGridViewColumn In dgvOS.Columns
                c += 1
                If c <> 1 Then sbSettings.Append(";")
                sbSettings.Append(clm.Name.ToString & ":" & clm.DisplayIndex.ToString & ":" & clm.Width.ToString)
            Next
            subWriteString("frmSystemInfo_dgvOS_SI", sbSettings.ToString, "A"c, Nothing)
            sbSettings.Clear()

            c = 0
            For Each clm As DataGridViewColumn In dgvTastatur.Columns
                c += 1
                If c <> 1 Then sbSettings.Append(";")
                sbSettings.Append(clm.Name.ToString & ":" & clm.DisplayIndex.ToString & ":" & clm.Width.ToString)
            Next
            subWriteString("frmSystemInfo_dgvTastatur_SI", sbSettings.ToString, "A"c, Nothing)
            sbSettings.Clear()

            c = 0
            For Each clm As DataGridViewColumn In dgvMaus.Columns
                c += 1
                If c <> 1 Then sbSettings.Append(";")
                sbSettings.Append(clm.Name.ToString & ":" & clm.DisplayIndex.ToString & ":" & clm.Width.ToString)
            Next
            subWriteString("frmSystemInfo_dgvMaus_SI", sbSettings.ToString, "A"c, Nothing)

        Catch ex As Exception

            Dim sTitel As String = "Schreiben Einstellungen"
            Dim sText() As String =
                {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description,
                "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(sText, sTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub


#End Region

#Region "Button-Handling"

    Private Sub btnOK_Click(sender As Object, _
                            e As EventArgs) _
                        Handles btnOK.Click

        ' Close raises FormClosing, so the layout is saved on this path as well.
        Me.Close()

    End Sub

#End Region

#Region "Control-Handling"

    Private Sub frmSystemInfo_FormClosing(sender As Object,
                                          e As FormClosingEventArgs) _
                                      Handles Me.FormClosing

        ' This handler runs on every way the dialog closes, whether by the OK button or the
        ' window's close box, so the layout is saved in each case.
        subSchreibenSettings()

    End Sub

#End Region

End Class
