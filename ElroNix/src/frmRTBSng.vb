' Runs a rich-text editor dialog on a copy of a RichTextBox that the caller passes in through RTB.
' On Shown, that box's RTF is copied into rtbGD. OK or the transfer button writes rtbGD's RTF back
' into the caller's box, and Cancel leaves it as it is. A hidden RichTextBox1 shows rtbGD's raw
' RTF as plain text, and focus handlers decide which of the two boxes updates the other. The
' paragraph commands read the current paragraph's values through fctFormatRead, edit them in a
' dialog, rewrite the RTF string with fctRTBFormatierung and fctResetBC, and then reload it.
' Option Compare Text makes every = and Select Case string test here case-insensitive.
Option Compare Text
Imports System.Drawing.Color
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.ComponentModel

''' <summary>
''' RTB, and optionally RTBIntern and RTBAktion, must be set before the form is shown, because Load
''' reads RTBAktion and RTBIntern and Shown reads RTB.Rtf. The caller reads DialogResult afterwards:
''' OK means RTB received the edited text, and No means it was left alone.
''' </summary>
Public Class frmRTBSng
    ''' <summary>
    ''' Copied from RTBAktion at Load, before subControlStyle uses it to decide its third argument.
    ''' </summary>
    Private strAktion As String
    ''' <summary>
    ''' btnOK sets this to OK and btnAbbrechen sets it to CANCEL, so closing the form in any other
    ''' way keeps the initial CANCEL.
    ''' </summary>
    Private strClose As String = "CANCEL"  ' sonst OK oder CANCEL
    ''' <summary>
    ''' Set only when reading the window settings failed. While it is True, subSchreibenSettings
    ''' skips writing, so the zero size that was just stored stays in place for the next start.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' Becomes True on every TextChanged of rtbGD, which programmatic Rtf assignments also raise.
    ''' btnOK uses it to decide whether to copy the text back, and both buttons use it for the
    ''' unsaved-external-file prompt.
    ''' </summary>
    Private bolChanges As Boolean = False
    Private bolLoadExtFile As Boolean = False

    Private _RTBIntern As Boolean
    Private _RTBAsText As String
    Private _RTBAsRtf As String

    Private _RTBAktion As String
    Private _RTB As RichTextBox
    Private _FRM As Form
    Private OpenFileDialog1 As OpenFileDialog
    Private ColorDialog1 As ColorDialog
    Private SaveFileDialog1 As FileDialog
    Private FontDialog1 As FontDialog
    ''' <summary>
    ''' Both are set to 17 at Load. RTB_SelectionIndent is the step that the list commands add or
    ''' remove per nesting level.
    ''' </summary>
    Dim RTB_BulletIndet As Integer = 0
    Dim RTB_SelectionIndent As Integer = 0

    ''' <summary>
    ''' Colour that marks the active state on the alignment and super/subscript toolbar buttons. It
    ''' is set to LightYellow at Load, and inactive buttons get tsDialog's BackColor.
    ''' </summary>
    Dim BackColorHighlight As Color
    ''' <summary>
    ''' Path of the last opened or saved file. It starts as Nothing, which VB treats as equal to "",
    ''' so the first Sichern falls through to Sichern als.
    ''' </summary>
    Private currentFile As String
    Private checkPrint As Integer

    ''' <summary>
    ''' True means the text came from the caller's box. False means it came from an external file:
    ''' then Load disables OK, Cancel and transfer, and the unsaved-change prompts use the
    ''' external-file wording. OpenFile sets it to False but does not disable those buttons again.
    ''' </summary>
    Public Property RTBIntern As Boolean
        Get
            Return _RTBIntern
        End Get
        Set(value As Boolean)
            _RTBIntern = value
        End Set
    End Property

    ''' <summary>
    ''' The value DEL disables the format menu and makes subControlStyle get True. It is read only
    ''' at Load, so it must be set before the form is shown.
    ''' </summary>
    Public Property RTBAktion As String
        Get
            Return _RTBAktion
        End Get
        Set(value As String)
            _RTBAktion = value
        End Set
    End Property
    Public Property RTBAsText As String
        Get
            Return _RTBAsText
        End Get
        Set(value As String)
            _RTBAsText = value
        End Set
    End Property


    Public Property RTBAsRtf As String
        Get
            Return _RTBAsRtf
        End Get
        Set(value As String)
            _RTBAsRtf = value
        End Set
    End Property

    ''' <summary>
    ''' The caller's box. Shown reads its Rtf, while btnOK (only when bolChanges is set) and
    ''' btnUebertragen overwrite it. A Nothing value makes Shown throw.
    ''' </summary>
    Public Property RTB() As RichTextBox
        Get
            Return _RTB
        End Get
        Set(ByVal value As RichTextBox)
            _RTB = value
        End Set
    End Property

    Public Property FRM() As Form
        Get
            Return _FRM
        End Get
        Set(ByVal value As Form)
            _FRM = value
        End Set
    End Property




    ''' <summary>
    ''' Load prepares only settings and styling. Copying the text is left to Shown, so the caller's
    ''' box is read after the form is on screen.
    ''' </summary>
    Private Sub frmRTBSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must come before subControlStyle, which checks strAktion instead of the property.
        Me.strAktion = Me.RTBAktion

        'Determin frmRTB Settings
        Call Me.subLesenSettings()
        ' Because of Option Compare Text, any casing of DEL also yields True here.
        Call modStyleAndEvents.subControlStyle(Me, False, IIf(Me.strAktion = "DEL", True, False))
 
        Me.Icon = My.Resources.Window
        ' With text from an external file there is no caller box to return to, so the three
        ' buttons that end or transfer the edit are switched off.
        If Me.RTBIntern = False Then
            Me.btnOK.Enabled = False
            Me.btnAbbrechen.Enabled = False
            Me.btnUebertragen.Enabled = False
        End If
        If Me.RTBAktion = "DEL" Then
            Me.msFormatieren.Enabled = False
        End If
        ' Twelve is not used here: both indents use the same 17-unit step, so one list level
        ' equals one bullet indent.
        Me.RTB_BulletIndet = 17
        Me.RTB_SelectionIndent = 17

        Me.BackColorHighlight = System.Drawing.Color.LightYellow
        ' RichTextBox1 only carries the RTF source view. Hidden, it cannot take focus, so its
        ' focus-driven copy back into rtbGD stays detached.
        Me.RichTextBox1.Visible = False

    End Sub
    ''' <summary>
    ''' Ends the edit with OK. DialogResult is set first, then the window settings are saved, then
    ''' the text is copied back if anything changed, and finally the form closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Answering Yes to "save the external file first?" leaves the handler and keeps the
            ' editor open so the user can save. No goes on to close.
            If (Me.bolChanges = True) And (Me.RTBIntern = False) Then
                Dim strBuffer As String = "Der aktuelle Text stammt aus einer externen" & vbNewLine & "Datei und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie die ext. Datei zunächst sichern?"

                If MessageBox.Show(strBuffer, "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            Me.strClose = "OK"
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Call Me.subSchreibenSettings()

            ' Without a TextChanged since the form opened, the caller's RTF is not touched at all.
            If bolChanges Then
                Me.RTB.Rtf = rtbGD.Rtf

            End If

            Me.Close()

        Catch objError As Exception
            ' If copying or closing throws, only a message appears and the form stays open.
            MessageBox.Show("Probleme beim Sichern der Daten", "Übertragungsfehler")

        End Try
    End Sub

    ''' <summary>
    ''' Cancels the edit. Setting DialogResult on a modal form closes it, and the caller's RTB keeps
    ''' its text unless btnUebertragen already pushed changes into it.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnAbbrechen.Click

        Try
            If (Me.bolChanges = True) And (Me.RTBIntern = False) Then
                Dim strBuffer As String = "Der aktuelle Text stammt aus einer externen" & vbNewLine & "Datei und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie die ext. Datei zunächst sichern?"

                If MessageBox.Show(strBuffer, "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If


            Me.strClose = "CANCEL"
            Me.DialogResult = Windows.Forms.DialogResult.No
            Call Me.subSchreibenSettings()
        Catch objError As Exception
            MessageBox.Show("Probleme beim Abbrechen des Editors", "Übertragungsfehler")

        End Try

    End Sub


    ''' <summary>
    ''' Restores the size and location that the settings module stored. A stored empty size, such as
    ''' the 0x0 written after a failure, counts as "nothing stored", so the designer size and
    ''' position stay.
    ''' </summary>
    Public Sub subLesenSettings()
        '///////////////////////////////////////////////////////////////////////////////////////////
        'Beschreibung:   diese Sub Prozedur liest die Einstellungen für das FRAME aus MySettings.xlm
        'Parameter   :   Kein Übergabeparameter
        'Rückgabewerte : Kein Rückgabewert
        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
        Try
            ' The size is read twice, once for the test and once for the value. The location is
            ' applied only when a size is stored, so position and size are always restored
            ' together.
            If Not modSettings.fctReadSize("frmRTBSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmRTBSng_Size", "A"c, Nothing)

                Me.Location = modSettings.fctReadPoint("frmRTBSng_Location", "A"c, Nothing)

            End If
        Catch objError As Exception
            Dim arrStrErrMessages() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            Call modDialoge.fctShowMessageError(arrStrErrMessages, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            '      Falls Datei nicht vorhanden ist wird auf jeden Fall ein Eintrag erstellt
            modSettings.subWriteSize("frmRTBSng_Size", New Size(0, 0), "A"c, Nothing)
            ' Example: the first start fails to read, writes 0x0 and sets this flag, so closing
            ' does not overwrite the 0x0. The next start reads an empty size, keeps the defaults,
            ' and saves normally on close.
            Me.bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current size and location when OK or Cancel is clicked. It is skipped after a
    ''' failed read in this session, as bolSizeReset explains.
    ''' </summary>
    Public Sub subSchreibenSettings()
        '///////////////////////////////////////////////////////////////////////////////////////////
        'Beschreibung:   diese Sub Prozedur schreibt die Einstellungen für das FRAME nach MySettings.xlm
        'Parameter   :   Kein Übergabeparameter
        'Rückgabewerte : Kein Rückgabewert
        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
        Try
            If (Me.bolSizeReset) Then
                Exit Sub
            End If
            Call modSettings.subWriteSize("frmRTBSng_Size", Me.Size, "A"c, Nothing)

            modSettings.subWritePoint("frmRTBSng_Location", Me.Location, "A"c, Nothing)

        Catch objError As Exception
            Dim arrStrErrMessages() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            Call modDialoge.fctShowMessageError(arrStrErrMessages, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub frmRTBSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Taking the caller's RTF here instead of in Load means RTB is read only once the form is
        ' visible.
        Me.rtbGD.Rtf = Me.RTB.Rtf


        Me.rtbGD.Focus()
        ' Modified is reset so the copy does not count as a user edit. The Neu and Oeffnen prompts
        ' test Modified, not bolChanges.
        Me.rtbGD.Modified = False

        ' Growing the height by one pixel after showing forces a resize pass on the visible form.
        Me.Height = Me.Size.Height + 1
        ' Fills the RTF source view with the text that was just loaded.
        Me.RichTextBox1.Text = Me.rtbGD.Rtf
    End Sub


    Private Sub rtbGD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbGD.KeyUp

        If e.KeyCode = Keys.Enter Then
 
        End If
 
    End Sub

    Private Sub rtbGD_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbGD.TextChanged
        Me.bolChanges = True
    End Sub

    ''' <summary>
    ''' Sets the alignment of the selected paragraphs and lights up the matching toolbar button
    ''' while resetting the other two. Mittig and Rechts follow the same pattern, and
    ''' rtbGD_SelectionChanged repeats it when the caret moves.
    ''' </summary>
    Private Sub tsAusrichtung_msLinks_Click(sender As Object, e As EventArgs) Handles tsAusrichtung_msLinks.Click

        Try
            Me.rtbGD.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Left
            Me.tsbTextAlignLeft.BackColor = Me.BackColorHighlight
            Me.tsbTextAlignCenter.BackColor = Me.tsDialog.BackColor
            Me.tsbTextAlignRight.BackColor = Me.tsDialog.BackColor
        Catch objError As Exception
            MessageBox.Show("Absatz linksbündig ausrichten nicht möglich!", "Editor-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub tsAusrichtung_msMittig_Click(sender As Object, e As EventArgs) Handles tsAusrichtung_msMittig.Click

        Try
            Me.rtbGD.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.tsbTextAlignLeft.BackColor = Me.tsDialog.BackColor
            Me.tsbTextAlignCenter.BackColor = Me.BackColorHighlight
            Me.tsbTextAlignRight.BackColor = Me.tsDialog.BackColor
        Catch objError As Exception
            MessageBox.Show("Absatz mittig ausrichten nicht möglich!", "Editor-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub tsAusrichtung_msRechts_Click(sender As Object, e As EventArgs) Handles tsAusrichtung_msRechts.Click

        Try
            Me.rtbGD.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Right
            Me.tsbTextAlignLeft.BackColor = Me.tsDialog.BackColor
            Me.tsbTextAlignCenter.BackColor = Me.tsDialog.BackColor
            Me.tsbTextAlignRight.BackColor = Me.BackColorHighlight

        Catch objError As Exception
            MessageBox.Show("Absatz rechtsbündig ausrichten nicht möglich!", "Editor-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Each toolbar button forwards to its menu handler, so menu and toolbar share one
    ''' implementation and one set of error messages.
    ''' </summary>
    Private Sub tsbTextAlignLeft_Click(sender As Object, e As EventArgs) Handles tsbTextAlignLeft.Click
        Call Me.tsAusrichtung_msLinks_Click(Me, e)
    End Sub

    Private Sub tsbTextAlignRight_Click(sender As Object, e As EventArgs) Handles tsbTextAlignRight.Click
        Call Me.tsAusrichtung_msRechts_Click(Me, e)
    End Sub

    Private Sub tsbTextAlignCenter_Click(sender As Object, e As EventArgs) Handles tsbTextAlignCenter.Click
        Call Me.tsAusrichtung_msMittig_Click(Me, e)
    End Sub


    ''' <summary>
    ''' Hands the selection's tab stops to frmRTBTabs. They are applied only on OK, and Cancel
    ''' leaves the tabs unchanged.
    ''' </summary>
    Private Sub tsAbsatz_miTabs_Click(sender As Object, e As EventArgs) Handles tsAbsatz_miTabs.Click

        Dim objTabs As New frmRTBTabs

        objTabs.RTBTabs = rtbGD.SelectionTabs

        If objTabs.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbGD.SelectionTabs = objTabs.RTBTabs

        End If

    End Sub

    ''' <summary>
    ''' Indent dialog. fctFormatRead reads the current paragraph's \li, \ri and \fi values. The
    ''' dialog shows them through fctTwipsToMillimeter. On OK the three values are rewritten in the
    ''' RTF string and reloaded. Whatever the dialog result, fctResetBC runs on the text and the
    ''' caret is put back.
    ''' </summary>
    Private Sub tsAbsatz_miEinzug_Click(sender As Object, e As EventArgs) Handles tsAbsatz_miEinzug.Click

        Dim objAbsatzEinzug As New frmRTBEinzug
        ' These snapshots are restored right after fctFormatRead, so whatever that call does to
        ' rtbGD does not count as an edit by itself.
        Dim bolChangesSave As Boolean = Me.bolChanges
        Dim bolModifiedSave As Boolean = Me.rtbGD.Modified

        Dim strAbsatzName As String = Nothing
        Dim strAbsatzID As String = Nothing
        Dim strAbsatzText As String = Nothing
        Dim arrIntSelectionBegin As Integer = 0
        Dim arrIntSelectionLength As Integer = 0
        ' Each small array is filled by fctFormatRead. Index 0 is read with CInt and passed on as
        ' a position, and index 1 holds the value text, which is taken as 0 when empty. arrAbs
        ' supplies five arguments to every fctRTBFormatierung call.
        Dim arrAbs(4) As Object '\pard\plain
        Dim arrDxy(3) As Object   ' (\Depth, Depth, \Position, Position)
        Dim arrSb(1) As Object   ' (\sb, Wert)
        Dim arrSa(1) As Object  ' (\sa, Wert)
        Dim arrFi(1) As Object
        Dim arrLi(1) As Object
        Dim arrRi(1) As Object


        ' When the paragraph cannot be read, the handler stops before any dialog and nothing is
        ' changed.
        If fctFormatRead(rtbGD, strAbsatzName, strAbsatzID, arrIntSelectionBegin, arrIntSelectionLength, arrAbs, arrDxy, arrSb, arrSa, arrFi, arrLi, arrRi) = False Then
            Exit Sub

        End If

        If bolChangesSave <> Me.bolChanges Then Me.bolChanges = bolChangesSave
        If bolModifiedSave <> Me.rtbGD.Modified Then Me.rtbGD.Modified = bolModifiedSave

        ' IIf evaluates both branches and CInt converts the chosen one. Example: an empty arrLi(1)
        ' gives 0, and "567" gives 567. Either value then goes through fctTwipsToMillimeter into
        ' the dialog.
        objAbsatzEinzug.RTBEinzugLinks = fctTwipsToMillimeter(CInt(IIf(String.IsNullOrEmpty(arrLi(1)), 0, (arrLi(1)))))
        objAbsatzEinzug.RTBEinzugRechts = fctTwipsToMillimeter(CInt(IIf(String.IsNullOrEmpty(arrRi(1)), 0, arrRi(1))))
        objAbsatzEinzug.RTBEinzugZeile1 = fctTwipsToMillimeter(CInt(IIf(String.IsNullOrEmpty(arrFi(1)), 0, arrFi(1))))

        If objAbsatzEinzug.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                ' The whole RTF text is edited as a string. Each fctRTBFormatierung call receives
                ' the builder and returns the one that the next call works on, so \li, \ri and \fi
                ' are applied in that order to the same text.
                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                'Setzen und Einfügen der neuen Absatz-Zeile

                Dim bolSuccess As Boolean = False
                Try

                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                ' bolSuccess goes into every call, so it is reset before each one to hold only
                ' that call's outcome.
                bolSuccess = False
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\li", CInt(arrLi(0)), objAbsatzEinzug.RTBEinzugLinks, arrLi(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)
                bolSuccess = False
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\ri", CInt(arrRi(0)), objAbsatzEinzug.RTBEinzugRechts, arrRi(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)
                bolSuccess = False
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\fi", CInt(arrFi(0)), objAbsatzEinzug.RTBEinzugZeile1, arrFi(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)

                Try
                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                ' Loading the text into rtbGD raises TextChanged, so bolChanges becomes True again
                ' here.
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString
                'Zurücksetzen und Einfügen Absatz/Zeichenabstände

                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)

                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString

                ' Replacing Rtf loses the selection, so the caret goes back to where the read
                ' selection started. The selection length is not restored.
                rtbGD.SelectionStart = arrIntSelectionBegin

            Catch objError As Exception
                MessageBox.Show(objError.Message)

            End Try


        Else
            ' On Cancel fctResetBC still runs and the text is reloaded, so this branch also raises
            ' TextChanged.
            Try

                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString

                rtbGD.SelectionStart = arrIntSelectionBegin

            Catch objError As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Spacing dialog. It follows the same read, edit and rewrite path as the indent dialog, but
    ''' for \sb (space before) and \sa (space after).
    ''' </summary>
    Private Sub tsAbsatz_miAbstand_Click(sender As Object, e As EventArgs) Handles tsAbsatz_miAbstand.Click

        Dim objAbsatzAbstand As New frmRTBAbstand
        Dim bolChangesSave As Boolean = Me.bolChanges
        Dim bolModifiedSave As Boolean = Me.rtbGD.Modified

        Dim strAbsatzName As String = Nothing
        Dim strAbsatzID As String = Nothing
        Dim strAbsatzText As String = Nothing
        Dim arrIntSelectionBegin As Integer = 0
        Dim arrIntSelectionLength As Integer = 0
        Dim arrAbs(4) As Object '\pard\plain
        Dim arrDxy(3) As Object   ' (\Depth, Depth, \Position, Position)
        Dim arrSb(1) As Object   ' (\sb, Wert)
        Dim arrSa(1) As Object  ' (\sa, Wert)
        Dim arrFi(1) As Object
        Dim arrLi(1) As Object
        Dim arrRi(1) As Object


        If fctFormatRead(rtbGD, strAbsatzName, strAbsatzID, arrIntSelectionBegin, arrIntSelectionLength, arrAbs, arrDxy, arrSb, arrSa, arrFi, arrLi, arrRi) = False Then
            Exit Sub

        End If

        If bolChangesSave <> Me.bolChanges Then Me.bolChanges = bolChangesSave
        If bolModifiedSave <> Me.rtbGD.Modified Then Me.rtbGD.Modified = bolModifiedSave

   

        ' The dialog receives the positions from fctFormatRead and can change them. On OK, the
        ' dialog's positions go to fctRTBFormatierung, not arrSb(0) or arrSa(0).
        objAbsatzAbstand.RTBsbPosition = CInt(arrSb(0))
        ' The value is converted through fctTwipsToMillimeter and passed as a string, because the
        ' dialog's value properties take text. Example: an empty arrSb(1) becomes CStr of the
        ' converted 0.
        objAbsatzAbstand.RTBsbWert = CStr(fctTwipsToMillimeter(CInt(IIf(String.IsNullOrEmpty(arrSb(1)), 0, (arrSb(1))))))


        objAbsatzAbstand.RTBsaPosition = CInt(arrSa(0))
        objAbsatzAbstand.RTBsaWert = CStr(fctTwipsToMillimeter(CInt(IIf(String.IsNullOrEmpty(arrSa(1)), 0, (arrSa(1))))))

        If objAbsatzAbstand.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                'Setzen und Einfügen der neuen Absatz-Zeile

                Dim bolSuccess As Boolean = False
                Try

                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                bolSuccess = False
                ' The new value is passed in the dialog's format, followed by the old value text
                ' from arrSb(1).
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\sb", objAbsatzAbstand.RTBsbPosition, objAbsatzAbstand.RTBsbWert, arrSb(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)
                bolSuccess = False
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\sa", objAbsatzAbstand.RTBsaPosition, objAbsatzAbstand.RTBsaWert, arrSa(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)

                Try
                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString
                'Zurücksetzen und Einfügen Absatz/Zeichenabstände

                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)

                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString
                ' After the second reload the caret returns to the start of the read selection.
                rtbGD.SelectionStart = arrIntSelectionBegin

            Catch objError As Exception
                MessageBox.Show(objError.Message)

            End Try

        Else
            Try

                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString

                rtbGD.SelectionStart = arrIntSelectionBegin


            Catch objError As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Line spacing dialog. It follows the same path for the single control word \sl, with
    ''' arrDxy(0) as its position and arrDxy(1) as its value.
    ''' </summary>
    Private Sub tsAbsatz_miZeilenabstand_Click(sender As Object, e As EventArgs) Handles tsAbsatz_miZeilenabstand.Click

        Dim objAbsatzZeilenabstand As New frmRTBZeilenabstand
        Dim bolChangesSave As Boolean = Me.bolChanges
        Dim bolModifiedSave As Boolean = Me.rtbGD.Modified

        Dim strAbsatzName As String = Nothing
        Dim strAbsatzID As String = Nothing
        Dim strAbsatzText As String = Nothing
        Dim arrIntSelectionBegin As Integer = 0
        Dim arrIntSelectionLength As Integer = 0
        Dim arrAbs(4) As Object '\pard\plain
        Dim arrDxy(3) As Object   ' (\Depth, Depth, \Position, Position)
        Dim arrSb(1) As Object   ' (\sb, Wert)
        Dim arrSa(1) As Object  ' (\sa, Wert)
        Dim arrFi(1) As Object
        Dim arrLi(1) As Object
        Dim arrRi(1) As Object


        If fctFormatRead(rtbGD, strAbsatzName, strAbsatzID, arrIntSelectionBegin, arrIntSelectionLength, arrAbs, arrDxy, arrSb, arrSa, arrFi, arrLi, arrRi) = False Then
            Exit Sub

        End If

        If bolChangesSave <> Me.bolChanges Then Me.bolChanges = bolChangesSave
        If bolModifiedSave <> Me.rtbGD.Modified Then Me.rtbGD.Modified = bolModifiedSave

        ' Unlike indent and spacing, the line spacing value goes to the dialog as the raw number,
        ' without fctTwipsToMillimeter. Empty gives 0.
        objAbsatzZeilenabstand.RTBZeilenabstand = CInt(IIf(String.IsNullOrEmpty(arrDxy(1)), 0, (arrDxy(1))))

        If objAbsatzZeilenabstand.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                'Setzen und Einfügen der neuen Absatz-Zeile

                Dim bolSuccess As Boolean = False
                Try

                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                bolSuccess = False
                ' The dialog's RTBZeilenabstand is passed back without any conversion.
                objStringBuilder = fctRTBFormatierung(objStringBuilder, "\sl", CInt(arrDxy(0)), objAbsatzZeilenabstand.RTBZeilenabstand, arrDxy(1), CInt(arrAbs(0)), arrAbs(1), CInt(arrAbs(2)), arrAbs(3), CInt(arrAbs(4)), bolSuccess)

                Try
                Catch objError As Exception
                    MessageBox.Show(objError.Message)
                End Try
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString
                'Zurücksetzen und Einfügen Absatz/Zeichenabstände

                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)

                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString
                rtbGD.SelectionStart = arrIntSelectionBegin

            Catch objError As Exception
                MessageBox.Show(objError.Message)

            End Try

        Else
            Try

                Dim objStringBuilder As New StringBuilder(rtbGD.Rtf)
                Call fctResetBC(CInt(arrAbs(0)), arrIntSelectionLength, objStringBuilder)
                rtbGD.Rtf = objStringBuilder.ToString
                RichTextBox1.Text = objStringBuilder.ToString

                rtbGD.SelectionStart = arrIntSelectionBegin


            Catch objError As Exception

            End Try

        End If

    End Sub

    Private Sub tsbTabs_Click(sender As Object, e As EventArgs) Handles tsbTabs.Click
        Call Me.tsAbsatz_miTabs_Click(Me, e)
    End Sub

    Private Sub tsbEinzug_Click(sender As Object, e As EventArgs) Handles tsbEinzug.Click
        Call Me.tsAbsatz_miEinzug_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Clears the editor. With unsaved edits (Modified), the wording depends on RTBIntern. Yes
    ''' clears the text, No keeps it, and both end the handler. Clearing currentFile makes the next
    ''' Sichern ask for a name.
    ''' </summary>
    Private Sub msDatei_miNeu_Click(sender As Object, e As EventArgs) Handles msDatei_miNeu.Click

        Try
            If Me.rtbGD.Modified = True Then
                If (Me.RTBIntern = True) Then
                    If MessageBox.Show("Der aktuelle Text stammt aus einem formatierbaren" & vbNewLine & "Text-Feld und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherter Text", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        Me.rtbGD.Text = ""
                        Me.currentFile = ""
                    End If

                Else
                    If MessageBox.Show("Das aktuelle Text stammt aus einer externen Datei" & vbNewLine & "und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherte Datei", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        Me.rtbGD.Text = ""
                        Me.currentFile = ""
                    End If
                End If
                Exit Sub

            End If

            Me.rtbGD.Text = ""
            Me.currentFile = ""
        Catch objError As Exception
            MessageBox.Show("Fehler aufgetreten beim Dialog - Datei Neu -", "Dialog-Fehler")
        End Try

 

    End Sub


    ''' <summary>
    ''' Same guard as Neu: with unsaved edits, OpenFile runs only after a Yes.
    ''' </summary>
    Private Sub tsDatei_miOeffnen_Click(sender As Object, e As EventArgs) Handles msDatei_miOeffnen.Click

        Try
            If Me.rtbGD.Modified = True Then
                If (Me.RTBIntern = True) Then
                    If MessageBox.Show("Der aktuelle Text stammt aus einem formatierbaren" & vbNewLine & "Text-Feld und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherter Text", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        Call OpenFile()
                    End If

                Else
                    If MessageBox.Show("Das aktuelle Text stammt aus einer externen Datei" & vbNewLine & "und wurde noch nicht gesichert!" & vbNewLine & vbNewLine _
                                        & "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherte Datei", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        Call OpenFile()
                    End If
                End If
                Exit Sub

            End If

            Call OpenFile()

        Catch objError As Exception
            MessageBox.Show("Fehler aufgetreten beim Dialog - Datei öffnen -", "Dialog-Fehler")
        End Try
    End Sub
 
    ''' <summary>
    ''' Shows an open dialog and loads the chosen file. The dialog result is not checked: a
    ''' cancelled dialog leaves FileName empty, which ends the method.
    ''' </summary>
    Private Sub OpenFile()
        Try

 
            Dim OpenFileDialog1 As OpenFileDialog = New OpenFileDialog
            OpenFileDialog1.Title = "Datei öffnen"
            OpenFileDialog1.DefaultExt = "rtf"
            OpenFileDialog1.Filter = "RichText Datei|*.rtf|Text Datei|*.txt|HTML Datei|*.htm|Alle Dateien|*.*"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName = "" Then
                Exit Sub
            End If
            Dim strExt As String
            strExt = System.IO.Path.GetExtension(OpenFileDialog1.FileName)
            strExt = strExt.ToUpper
            ' The extension is upper-cased, so "notes.Rtf" gives ".RTF" and loads as rich text.
            ' Every other extension, including .htm, is read as plain text, and any markup appears
            ' literally.
            Select Case strExt
                Case ".RTF"
                    rtbGD.LoadFile(OpenFileDialog1.FileName, RichTextBoxStreamType.RichText)
                Case Else 'older files
                    ' StreamReader uses its default encoding, UTF-8 with byte-order-mark
                    ' detection.
                    Dim objStreamReader As New System.IO.StreamReader(OpenFileDialog1.FileName)
                    rtbGD.Text = objStreamReader.ReadToEnd
                    objStreamReader.Close()
                    objStreamReader = Nothing
                    rtbGD.SelectionStart = 0
                    rtbGD.SelectionLength = 0
            End Select
            ' After a successful load the text counts as external: RTBIntern becomes False,
            ' Modified is reset, and the title shows the path. Later prompts and btnOK then warn
            ' about the unsaved file.
            currentFile = OpenFileDialog1.FileName
            rtbGD.Modified = False
            Me.Text = "Editor: " + currentFile.ToString
            Me.RTBIntern = False


  
     
        Catch
            MessageBox.Show("Fehler beim Öffnen der Datei aufgetreten!", "Dialog - Datei öffnen -")
        End Try

    End Sub


    ''' <summary>
    ''' Saves to currentFile, or falls through to Sichern als when no file is set. Like the open
    ''' path, it splits by extension into RTF and plain text.
    ''' </summary>
    Private Sub tsDatei_miSichern_Click(sender As Object, e As EventArgs) Handles msDatei_miSichern.Click

        Try
            If currentFile = "" Then
                Call tsDatei_miSichernAls_Click(Me, e)
                Exit Sub
            End If


            Dim strExt As String
            strExt = System.IO.Path.GetExtension(currentFile)
            strExt = strExt.ToUpper
            Select Case strExt
                Case ".RTF"
                    ' The single-argument SaveFile writes RTF format.
                    rtbGD.SaveFile(currentFile)
                Case Else 'older files
                    ' StreamWriter(path) overwrites the file and writes rtbGD.Text, so all
                    ' formatting is lost for non-RTF extensions.
                    Dim objStreamWriter As New System.IO.StreamWriter(currentFile)
                    objStreamWriter.Write(rtbGD.Text)
                    objStreamWriter.Close()
                    objStreamWriter = Nothing
                    rtbGD.SelectionStart = 0
                    rtbGD.SelectionLength = 0
                    rtbGD.Modified = False
            End Select
            Me.Text = "Editor: " + currentFile.ToString

      
        Catch
            MessageBox.Show("Fehler aufgetreten beim Speichern", "Speicherproblem")
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a target file and writes in the same way as Sichern. Only on OK does it update
    ''' currentFile, Modified and the title. RTBIntern is left unchanged.
    ''' </summary>
    Private Sub tsDatei_miSichernAls_Click(sender As Object, e As EventArgs) Handles msDatei_miSichernAls.Click

        Try




            Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog
            SaveFileDialog1.Title = "Datei sichern"
            SaveFileDialog1.DefaultExt = "rtf"
            SaveFileDialog1.Filter = "RichText Datei|*.rtf|Text Datei|*.txt|HTML Datei|*.htm|Alle Dateien|*.*"
            SaveFileDialog1.FilterIndex = 1
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If SaveFileDialog1.FileName = "" Then
                    MessageBox.Show("Es wurde kein Dateinamen vorgegeben!", "Fehlender Dateiname")

                    Exit Sub
                End If
                Dim strExt As String
                ' As in OpenFile, only .RTF keeps formatting, and every other extension is written
                ' as plain text.
                strExt = System.IO.Path.GetExtension(SaveFileDialog1.FileName)
                strExt = strExt.ToUpper
                Select Case strExt
                    Case ".RTF"
                        rtbGD.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                    Case Else 'older files
                        Dim objStreamWriter As New System.IO.StreamWriter(SaveFileDialog1.FileName)
                        objStreamWriter.Write(rtbGD.Text)
                        objStreamWriter.Close()
                        objStreamWriter = Nothing
                        rtbGD.SelectionStart = 0
                        rtbGD.SelectionLength = 0
                End Select
                currentFile = SaveFileDialog1.FileName
                rtbGD.Modified = False
                Me.Text = "Editor: " + currentFile.ToString
            End If
  
        Catch
            MessageBox.Show("Fehler aufgetreten beim Speichern", "Speicherproblem")
        End Try
    End Sub

    ''' <summary>
    ''' Both the new and the open toolbar button run the open handler, including its unsaved-change
    ''' prompt.
    ''' </summary>
    Private Sub tsbNeu_Oeffnen_Dokument_Click(sender As Object, e As EventArgs) Handles tsbOeffnenDokument.Click, tsbNeu.Click
        Call Me.tsDatei_miOeffnen_Click(Me, e)
    End Sub
    
    Private Sub tsbSichern_Click(sender As Object, e As EventArgs) Handles tsbSichern.Click
        Call Me.tsDatei_miSichern_Click(Me, e)
    End Sub

    Private Sub tsbSichernAls_Click(sender As Object, e As EventArgs) Handles tsbSichernAls.Click
        Call Me.tsDatei_miSichernAls_Click(Me, e)
    End Sub

    Private Sub tsBearbeiten_miRedo_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miRedo.Click
        If rtbGD.CanRedo Then rtbGD.Redo()
    End Sub

    Private Sub tsBearbeiten_miUndo_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miUndo.Click
        If rtbGD.CanUndo Then rtbGD.Undo()
    End Sub

    Private Sub tsBearbeiten_miKopieren_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miKopieren.Click
        rtbGD.Copy()
    End Sub

    Private Sub tsBearbeiten_miEinfuegen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miEinfuegen.Click
        rtbGD.Paste()
    End Sub

    Private Sub tsBearbeiten_miAllesAuswaehlen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miAllesAuswaehlen.Click
        Try
            rtbGD.SelectAll()
        Catch objError As Exception
            MessageBox.Show("Nicht möglich den kompletten Text auszuwählen!", "Editor-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' The search form is modeless and works directly on rtbGD. Every click opens another instance.
    ''' </summary>
    Private Sub tsBearbeiten_miSuchen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miFinden.Click
        'SEARCH
        Dim objSearch As New frmRTBSuchen
        'Wählt im RichTextBox den gesuchten Text aus

        objSearch.RTB = rtbGD
        objSearch.Show()

    End Sub

    Private Sub tsBearbeiten_miSuchenErsetzen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miSuchenErsetzen.Click
        'SEARCH AND REPLACE
        Dim objSearchReplace As New frmRTBSuchenErsetzen

        objSearchReplace.RTB = rtbGD
        objSearchReplace.Show()

    End Sub

    Private Sub tsBearbeiten_miAusschneiden_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miAusschneiden.Click
        rtbGD.Cut()
    End Sub

    ''' <summary>
    ''' Removes the selection without placing it on the clipboard, unlike Cut.
    ''' </summary>
    Private Sub tsBearbeiten_miLoeschen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miLoeschen.Click
        rtbGD.SelectedText = ""
    End Sub

    ''' <summary>
    ''' Inserts an image by placing it on the clipboard and pasting it as a bitmap. The clipboard
    ''' keeps the image afterwards, replacing whatever the user had copied.
    ''' </summary>
    Private Sub tsBearbeiten_miBildEinfuegen_Click(sender As Object, e As EventArgs) Handles tsBearbeiten_miBildEinfuegen.Click

        Try
            Dim OpenFileDialog1 As OpenFileDialog = New OpenFileDialog
            OpenFileDialog1.Title = "Bild einfügen"
            OpenFileDialog1.DefaultExt = "rtf"
            OpenFileDialog1.Filter = "Bitmap Files|*.bmp|JPEG Files|*.jpg|GIF Files|*.gif|PNG Files|*.png"
            OpenFileDialog1.FilterIndex = 1


            OpenFileDialog1.ShowDialog()


            ' A cancelled dialog leaves FileName empty, and the method ends here.
            If OpenFileDialog1.FileName = "" Then
                Exit Sub
            End If

            Try
                Dim openedImage As Image
                openedImage = Image.FromFile(OpenFileDialog1.FileName)

                ' Store the image in the Clipboard.

                Clipboard.SetDataObject(openedImage)

                Dim myFormat As DataFormats.Format
                myFormat = DataFormats.GetFormat(DataFormats.Bitmap)

                ' The paste happens only if rtbGD accepts the bitmap format. Otherwise nothing is
                ' inserted and no message appears.
                If rtbGD.CanPaste(myFormat) Then
                    rtbGD.Paste(myFormat)
                End If
 
            Catch ex As Exception
  

            End Try


        Catch objError As Exception
            MessageBox.Show(objError.Message)
        End Try


    End Sub

    Private Sub tsbEinfuegen_Click(sender As Object, e As EventArgs) Handles tsbEinfuegen.Click
        Call Me.tsBearbeiten_miEinfuegen_Click(Me, e)
    End Sub

    Private Sub tsbSuchen_Click(sender As Object, e As EventArgs) Handles tsbSuchen.Click
        Call Me.tsBearbeiten_miSuchen_Click(Me, e)
    End Sub

    Private Sub tsbSucherErsetzen_Click(sender As Object, e As EventArgs) Handles tsbSucherErsetzen.Click
        Call Me.tsBearbeiten_miSuchenErsetzen_Click(Me, e)
    End Sub

    Private Sub tsbAllesAuswaehlen_Click(sender As Object, e As EventArgs) Handles tsbAllesAuswaehlen.Click
        Call Me.tsBearbeiten_miAllesAuswaehlen_Click(Me, e)
    End Sub

    Private Sub tsbKopieren_Click(sender As Object, e As EventArgs) Handles tsbKopieren.Click
        Call Me.tsBearbeiten_miKopieren_Click(Me, e)
    End Sub

    Private Sub tsbAusschneiden_Click(sender As Object, e As EventArgs) Handles tsbAusschneiden.Click
        Call Me.tsBearbeiten_miAusschneiden_Click(Me, e)
    End Sub

    Private Sub tsbLoeschen_Click(sender As Object, e As EventArgs) Handles tsbLoeschen.Click
        Call Me.tsBearbeiten_miLoeschen_Click(Me, e)
    End Sub

    Private Sub tsbUndo_Click(sender As Object, e As EventArgs) Handles tsbUndo.Click
        Call Me.tsBearbeiten_miUndo_Click(Me, e)
    End Sub

    ''' <summary>
    ''' SelectionFont is Nothing when the selection mixes fonts, and the dialog then opens with its
    ''' default font. The chosen font applies to the whole selection.
    ''' </summary>
    Private Sub tsFont_miSchrift_Click(sender As Object, e As EventArgs) Handles tsFont_miSchrift.Click
        Dim FontDialog1 As FontDialog = New FontDialog
        FontDialog1.Font = rtbGD.SelectionFont
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbGD.SelectionFont = FontDialog1.Font
        End If
    End Sub

    ''' <summary>
    ''' The colour dialog starts with the selection's current colour, and Cancel changes nothing.
    ''' </summary>
    Private Sub tsFont_miFarbe_Click(sender As Object, e As EventArgs) Handles tsFont_miFarbe.Click

        'Textfarbe setzten
        Dim ColorDialog1 As ColorDialog = New ColorDialog
        ColorDialog1.Color = rtbGD.SelectionColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbGD.SelectionColor = ColorDialog1.Color
        End If
    End Sub


    Private Sub tsFont_miHintergrundfarbe_Click(sender As Object, e As EventArgs) Handles tsFont_miHintergrundfarbe.Click

        Dim ColorDialog1 As ColorDialog = New ColorDialog


        ' Toggle. A selection whose background equals rtbGD's back colour gets a chosen colour.
        ' Any other is set back to rtbGD's back colour, which removes the highlight.
        If rtbGD.SelectionBackColor = rtbGD.BackColor Then
            ColorDialog1.Color = rtbGD.SelectionBackColor
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                rtbGD.SelectionBackColor = ColorDialog1.Color
            End If
        Else
            rtbGD.SelectionBackColor = rtbGD.BackColor

        End If

   
    End Sub

    Private Sub tsbFont_Click(sender As Object, e As EventArgs) Handles tsbFont.Click
        Call Me.tsFont_miSchrift_Click(Me, e)
    End Sub

    Private Sub tsbFontFarbe_Click(sender As Object, e As EventArgs) Handles tsbFontFarbe.Click
        Call Me.tsFont_miFarbe_Click(Me, e)
    End Sub

    Private Sub tsFont_Hochstellen_Click(sender As Object, e As EventArgs) Handles tsFont_Hochstellen.Click
        tsbHochstellen_Click(Me, e)
    End Sub

    Private Sub tsFont_Tiefstellen_Click(sender As Object, e As EventArgs) Handles tsFont_Tiefstellen.Click
        Call tsbTiefstellen_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The first click turns bullets on with one step of indent. Each further click on a bulleted
    ''' paragraph adds one step. Example: 17, then 34, then 51.
    ''' </summary>
    Private Sub tsListe_miSetzen_Click(sender As Object, e As EventArgs) Handles tsListe_miSetzen.Click
        'AUFZÄHLUNG
        If rtbGD.SelectionBullet = False Then
            rtbGD.SelectionBullet = True
            rtbGD.BulletIndent = RTB_BulletIndet
            rtbGD.SelectionIndent = RTB_SelectionIndent

        Else

            rtbGD.SelectionIndent = rtbGD.SelectionIndent + RTB_SelectionIndent

        End If
    End Sub


    ''' <summary>
    ''' Undoes one nesting step while the indent is more than one step. At one step or less it
    ''' removes the bullet and sets the indent to 0. Example: 51, then 34, then 17, then no bullet.
    ''' </summary>
    Private Sub tsListe_miEntfernen_Click(sender As Object, e As EventArgs) Handles tsListe_miEntfernen.Click

        If rtbGD.SelectionIndent > RTB_SelectionIndent Then

            rtbGD.SelectionIndent = rtbGD.SelectionIndent - RTB_SelectionIndent

        Else

            rtbGD.SelectionBullet = False
            rtbGD.SelectionIndent = 0

        End If

    End Sub

    ''' <summary>
    ''' Pushes the current text into the caller's box without closing. A later Cancel does not take
    ''' it back.
    ''' </summary>
    Private Sub btnUebertragen_Click(sender As Object, e As EventArgs) Handles btnUebertragen.Click
        Try
            Me.RTB.Rtf = rtbGD.Rtf

        Catch objError As Exception
            MessageBox.Show("Die Daten im Editor konnten nicht übertragen werden", "Übertragungsfehler")

        End Try

    End Sub

    Private Sub aaa_Click(sender As Object, e As EventArgs)
        MessageBox.Show(Me.rtbGD.Rtf.ToString)
    End Sub


    ''' <summary>
    ''' Keeps the toolbar in step with the caret: the alignment button and the super/subscript
    ''' buttons show the selection's state. The RTF source view is refreshed as well.
    ''' </summary>
    Private Sub rtbGD_SelectionChanged(sender As Object, e As EventArgs) Handles rtbGD.SelectionChanged

        Select Case Me.rtbGD.SelectionAlignment

            Case HorizontalAlignment.Left
                Me.tsbTextAlignLeft.BackColor = Me.BackColorHighlight
                Me.tsbTextAlignCenter.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignRight.BackColor = Me.tsDialog.BackColor
            Case HorizontalAlignment.Center
                Me.tsbTextAlignLeft.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignCenter.BackColor = Me.BackColorHighlight
                Me.tsbTextAlignRight.BackColor = Me.tsDialog.BackColor
            Case HorizontalAlignment.Right
                Me.tsbTextAlignLeft.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignCenter.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignRight.BackColor = Me.BackColorHighlight
            Case Else
                Me.tsbTextAlignLeft.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignCenter.BackColor = Me.tsDialog.BackColor
                Me.tsbTextAlignRight.BackColor = Me.tsDialog.BackColor
 
        End Select
 
        ' A positive character offset counts as superscript, a negative one as subscript, and 0 as
        ' neither.
        If rtbGD.SelectionCharOffset = 0 Then
            Me.tsbHochstellen.BackColor = tsDialog.BackColor
            Me.tsbTiefstellen.BackColor = tsDialog.BackColor
        ElseIf rtbGD.SelectionCharOffset > 0 Then
            Me.tsbHochstellen.BackColor = BackColorHighlight
            Me.tsbTiefstellen.BackColor = tsDialog.BackColor
        ElseIf rtbGD.SelectionCharOffset < 0 Then
            Me.tsbHochstellen.BackColor = tsDialog.BackColor
            Me.tsbTiefstellen.BackColor = BackColorHighlight
        End If


        ' This refresh runs on every selection change, whether or not subRtfInQuelltext is
        ' attached.
        Me.RichTextBox1.Text = Me.rtbGD.Rtf

    End Sub
    Private Sub test_Click(sender As Object, e As EventArgs)

        MessageBox.Show(Me.rtbGD.SelectedRtf.ToString)

    End Sub
    ''' <summary>
    ''' Toggles superscript. An offset of 0 or below (normal or subscript) becomes +5 pixels, and
    ''' anything above 0 becomes 0. Example: a subscript at -5 becomes a superscript in one click.
    ''' </summary>
    Private Sub tsbHochstellen_Click(sender As Object, e As EventArgs) Handles tsbHochstellen.Click

        If rtbGD.SelectionCharOffset <= 0 Then
            rtbGD.SelectionCharOffset = 5
            Me.tsbHochstellen.BackColor = BackColorHighlight
            Me.tsbTiefstellen.BackColor = tsDialog.BackColor
        Else
            rtbGD.SelectionCharOffset = 0
            Me.tsbHochstellen.BackColor = tsDialog.BackColor
            Me.tsbTiefstellen.BackColor = tsDialog.BackColor
        End If
    End Sub

    ''' <summary>
    ''' The mirror image of superscript: an offset of 0 or above becomes -5, and a negative one
    ''' returns to 0.
    ''' </summary>
    Private Sub tsbTiefstellen_Click(sender As Object, e As EventArgs) Handles tsbTiefstellen.Click
        If rtbGD.SelectionCharOffset >= 0 Then
            rtbGD.SelectionCharOffset = -5
            Me.tsbHochstellen.BackColor = tsDialog.BackColor
            Me.tsbTiefstellen.BackColor = BackColorHighlight
        Else
            rtbGD.SelectionCharOffset = 0
            Me.tsbHochstellen.BackColor = tsDialog.BackColor
            Me.tsbTiefstellen.BackColor = tsDialog.BackColor
        End If

    End Sub

 
    ''' <summary>
    ''' Only one copy direction is attached at a time. subRtfInQuelltext pushes rtbGD into RichTextBox1 while
    ''' rtbGD has focus, and subQuelltextInRtf pushes back while RichTextBox1 has focus, so the two boxes never
    ''' trigger each other in a loop.
    ''' </summary>
    Private Sub rtbGD_GotFocus(sender As Object, e As EventArgs) Handles rtbGD.GotFocus

        AddHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext
        RemoveHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf
    End Sub

    ''' <summary>
    ''' Wired to Leave, not LostFocus, so the copy handler is detached when focus moves to another
    ''' control of the form.
    ''' </summary>
    Private Sub rtbGD_LostFocus(sender As Object, e As EventArgs) Handles rtbGD.Leave

        RemoveHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext
 
    End Sub

    ''' <summary>
    ''' Attached only while rtbGD has focus. It writes the RTF source of rtbGD into RichTextBox1 as
    ''' plain text.
    ''' </summary>
    Sub subRtfInQuelltext(sender As Object, e As EventArgs)       ' Definieren Sie den Ereignishandler 
        Me.RichTextBox1.Text = Me.rtbGD.Rtf

    End Sub
    ''' <summary>
    ''' As long as RichTextBox1 stays hidden it cannot take focus, so this direction stays detached.
    ''' </summary>
    Private Sub RTB_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus

        AddHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf
        RemoveHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext
    End Sub

    Private Sub RTB_LostFocus(sender As Object, e As EventArgs) Handles RichTextBox1.Leave

        RemoveHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf
    End Sub

    ''' <summary>
    ''' RichTextBox1's text must be valid RTF. Otherwise the Rtf assignment throws an
    ''' ArgumentException.
    ''' </summary>
    Sub subQuelltextInRtf(sender As Object, e As EventArgs)       ' Definieren Sie den Ereignishandler 
        Me.rtbGD.Rtf = Me.RichTextBox1.Text
    End Sub

    Private Sub tsAbsatz_miAbstand_Click_alt(sender As Object, e As EventArgs)
  
    End Sub

    ''' <summary>
    ''' Reads the token that starts at intStart and ends just before the next space or backslash, or
    ''' at the end of the text. Example: in "\li567\ri0" with intStart 3, the scan stops at the
    ''' backslash at index 6 and returns "567". With bolNumerisch, a token that is not numeric, or
    ''' an empty one, gives "". intStart must lie between 0 and the text length, or Substring
    ''' throws.
    ''' </summary>
    Public Function fctFormatWert(strText As String, intStart As Integer, Optional bolNumerisch As Boolean = True) As String

        Dim strBuffer As String = ""
        Dim intPos As Integer
        Dim intEnd As Integer = 0
        intPos = 0
        ' When no delimiter follows, the loop ends with intPos equal to the text length, so the
        ' token runs to the end of the text.
        For intPos = intStart To strText.Length - 1
            If strText.Substring(intPos, 1) = " " Then
                intEnd = intPos
                Exit For
            ElseIf strText.Substring(intPos, 1) = "\" Then
                intEnd = intPos
                Exit For
            End If
        Next
        If bolNumerisch Then
            ' IsNumeric also accepts signs and decimal separators, so tokens such as "-5" pass
            ' unchanged.
            If IsNumeric(strText.Substring(intStart, intPos - intStart)) Then
                Return strText.Substring(intStart, intPos - intStart)
            End If
        Else
            Return strText.Substring(intStart, intPos - intStart)
        End If

        Return ""

    End Function


End Class
