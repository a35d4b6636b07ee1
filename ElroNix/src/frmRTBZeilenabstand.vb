' Lets the user pick one of four line-spacing values for a rich text box. The caller sets
' RTBZeilenabstand before showing the dialog and reads it back afterward. When the dialog is
' shown, the current value selects the matching combo box entry, and OK maps the selected index
' back to a value. The result is OK only when the value changed, otherwise No. The window position
' is restored on load and saved on closing.
Imports ElroNix.modStyleAndEvents
Imports ElroNix.modSettings
Imports ElroNix.modDialoge

Public Class frmRTBZeilenabstand

    Private _RTBZeilenabstand As Integer
    Public Property RTBZeilenabstand As Integer
        Get
            Return _RTBZeilenabstand
        End Get
        Set(ByVal Value As Integer)
            _RTBZeilenabstand = Value
        End Set
    End Property
    Private Sub frmRTBZeilenabstand_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        subLesenSettings()
        subControlStyle(Me, False, False)
        Me.Icon = My.Resources.Zeilenabstand
        cbZeilenabstand.Focus()
    End Sub
    Private Sub frmRTBZeilenabstand_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        subSchreibenSettings()
    End Sub
    Public Sub subLesenSettings()
        Try
            Me.Location = fctReadPoint("frmRTBZeilenabstand_Location", "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Public Sub subSchreibenSettings()
        Try
            subWritePoint("frmRTBZeilenabstand_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmRTBZeilenabstand_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' A value of 0 is treated like 240, so an unset value shows the first entry; any other
        ' unlisted value leaves the selection untouched.
        Select Case RTBZeilenabstand
            Case 0, 240
                cbZeilenabstand.SelectedIndex = 0
            Case 276
                cbZeilenabstand.SelectedIndex = 1
            Case 360
                cbZeilenabstand.SelectedIndex = 2
            Case 480
                cbZeilenabstand.SelectedIndex = 3
        End Select
        cbZeilenabstand.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With no entry selected the value stays 0, which counts as a change unless the stored
        ' value was already 0.
        Dim iRTBZeilenabstand As Integer = 0
        Select Case cbZeilenabstand.SelectedIndex
            Case 0
                iRTBZeilenabstand = 240
            Case 1
                iRTBZeilenabstand = 276
            Case 2
                iRTBZeilenabstand = 360
            Case 3
                iRTBZeilenabstand = 480
        End Select
        ' For example, a stored 0 with index 0 gives 240, so the property becomes 240 and the
        ' result is OK.
        If RTBZeilenabstand <> iRTBZeilenabstand Then
            RTBZeilenabstand = iRTBZeilenabstand
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        ' Cancel returns No, the same result as OK with an unchanged value, so the caller cannot
        ' tell the two apart.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
