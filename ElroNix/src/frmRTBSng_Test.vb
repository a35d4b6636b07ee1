' A rich-text editor form that works on a copy of a caller's RichTextBox (RTB) in its own box
' rtbGD and writes the result back to RTB on OK or on the transfer button. When the form is shown,
' the caller's RTF is loaded into rtbGD, and a second box, RichTextBox1, shows rtbGD's raw RTF
' markup as plain text. Focus handlers attach a SelectionChanged handler only to the box that has
' focus, so edits flow one way: from the formatted view to the markup, or from the markup to the
' formatted view. The paragraph dialogs read the current formatting with fctFormatRead, rewrite
' the RTF string with fctRTBFormatierung and fctResetBC, and reload both boxes. The File menu
' loads and saves external files and marks the text as external through RTBIntern. Option Compare
' Text makes every string comparison with = in this file, such as the "DEL" check and the
' currentFile = "" test, ignore case.
Option Compare Text
Imports System.Text
Imports FktDruck.Rountines
''' <summary>
''' Callers set RTB, and usually RTBIntern and RTBAktion, before showing the form. btnOK ends with
''' DialogResult.OK, and btnAbbrechen ends with DialogResult.No.
''' </summary>
Public Class frmRTBSng_Test
    ''' <summary>
    ''' Copy of RTBAktion taken at Load. It is only compared with "DEL" there, to pick the third
    ''' argument of subControlStyle.
    ''' </summary>
    Dim strAktion As String
    ''' <summary>
    ''' btnOK sets this to "OK" and btnAbbrechen to "CANCEL". It starts as "CANCEL", so closing the
    ''' form any other way keeps that value.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when reading the saved size fails. subSchreibenSettings then skips writing, so the zero
    ''' size stored by the catch block survives this session, and the next load falls back to the
    ''' designer size.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' Set by every TextChanged of rtbGD. The paragraph dialogs only restore the value it had
    ''' before they ran. Nothing in this file sets it back to False, so saving a file leaves it
    ''' True. It decides whether OK copies the text back and whether OK and Cancel ask about saving.
    ''' </summary>
    Dim bolChanges As Boolean = False
    Dim bolLoadExtFile As Boolean = False
    Dim _RTBIntern As Boolean
    Dim _RTBAsText As String
    Dim _RTBAsRtf As String
    Dim _RTBAktion As String
    Dim _RTB As Windows.Forms.RichTextBox
    Dim _FRM As Windows.Forms.Form
    Dim OpenFileDialog1 As OpenFileDialog
    Dim ColorDialog1 As ColorDialog
    Dim SaveFileDialog1 As FileDialog
    Dim FontDialog1 As FontDialog
    ''' <summary>
    ''' Indent step in pixels, used by the bullet-list handlers. It is set to 17 in Load, not here.
    ''' </summary>
    Dim RTB_BulletIndet As Integer = 0
    Dim RTB_SelectionIndent As Integer = 0
    ''' <summary>
    ''' Colour that marks the active alignment or super/subscript toolbar button. Inactive buttons
    ''' get tsDialog.BackColor.
    ''' </summary>
    Dim BackColorHighlight As System.Drawing.Color
    ''' <summary>
    ''' Path of the external file last opened or saved. Empty means Save falls through to Save As.
    ''' The initial Nothing also counts as equal to "" in that test.
    ''' </summary>
    Dim currentFile As String
    Dim checkPrint As Integer

    ''' <summary>
    ''' True when the text came from the caller's box. When False at Load, OK, Cancel and transfer
    ''' are disabled, and OK and Cancel ask whether to save the external file first. OpenFile sets
    ''' it to False but does not change the buttons.
    ''' </summary>
    Public Property RTBIntern() As Boolean
        Get
            Return Me._RTBIntern
        End Get
        Set(ByVal value As Boolean)
            Me._RTBIntern = value
        End Set
    End Property
    ''' <summary>
    ''' "DEL" disables the Format menu and is passed as True to subControlStyle.
    ''' </summary>
    Public Property RTBAktion() As String
        Get
            Return Me._RTBAktion
        End Get
        Set(ByVal value As String)
            Me._RTBAktion = value
        End Set
    End Property
    Public Property RTBAsText() As String
        Get
            Return Me._RTBAsText
        End Get
        Set(ByVal value As String)
            Me._RTBAsText = value
        End Set
    End Property
    Public Property RTBAsRtf() As String
        Get
            Return Me._RTBAsRtf
        End Get
        Set(ByVal value As String)
            Me._RTBAsRtf = value
        End Set
    End Property
    ''' <summary>
    ''' The caller's box. It must be set before the form is shown, because Shown reads RTB.Rtf
    ''' directly. btnOK and btnUebertragen overwrite its whole content with rtbGD.Rtf.
    ''' </summary>
    Public Property RTB() As Windows.Forms.RichTextBox
        Get
            Return Me._RTB
        End Get
        Set(ByVal value As Windows.Forms.RichTextBox)
            Me._RTB = value
        End Set
    End Property
    Public Property FRM() As Windows.Forms.Form
        Get
            Return Me._FRM
        End Get
        Set(ByVal value As Windows.Forms.Form)
            Me._FRM = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the saved window geometry first, then styles the controls, then enables or disables
    ''' the buttons and menus according to RTBIntern and RTBAktion.
    ''' </summary>
    Private Sub frmRTBSng_Test_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        strAktion = RTBAktion
        subLesenSettings()
        ' IIf returns an Object, so True or False is passed boxed. Because of Option Compare Text,
        ' "del" also matches.
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        Me.Icon = My.Resources.Window
        If RTBIntern = False Then
            btnOK.Enabled = False
            btnAbbrechen.Enabled = False
            btnUebertragen.Enabled = False
        End If
        If RTBAktion = "DEL" Then
            msFormatieren.Enabled = False
        End If

        ' BulletIndent and SelectionIndent are in pixels, so each list level is 17 pixels wide.
        RTB_BulletIndet = 17
        RTB_SelectionIndent = 17
        BackColorHighlight = Drawing.Color.LightYellow

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Only external text with edits triggers the question. Answering Yes aborts OK so the
            ' user can save the file first; answering No continues and closes.
            If bolChanges = True And RTBIntern = False Then
                If MessageBox.Show("Der aktuelle Text stammt aus einer externen" & vbNewLine & _
                                                   "Datei und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                                   "Möchten Sie die ext. Datei zunächst sichern?", "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            strClose = "OK"
            ' DialogResult is set before the settings are written and before the copy-back, so the
            ' caller sees OK even though the following steps still run.
            DialogResult = Windows.Forms.DialogResult.OK
            subSchreibenSettings()
            If bolChanges = True Then
                ' Copies only when some TextChanged happened. If an external file was opened after
                ' Load while the buttons stayed enabled, that file's content is what lands in the
                ' caller's box.
                RTB.Rtf = rtbGD.Rtf
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Probleme beim Sichern der Daten", "Übertragungsfehler")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same external-file question as OK. Answering Yes keeps the editor open.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            If bolChanges = True And RTBIntern = False Then
                If MessageBox.Show("Der aktuelle Text stammt aus einer externen" & vbNewLine & _
                                                   "Datei und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                                   "Möchten Sie die ext. Datei zunächst sichern?", "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            strClose = "CANCEL"
            ' The result is DialogResult.No, not DialogResult.Cancel. On a modal form, assigning
            ' DialogResult is what closes it, because there is no Me.Close here.
            DialogResult = Windows.Forms.DialogResult.No
            subSchreibenSettings()
        Catch ex As Exception
            MessageBox.Show("Probleme beim Abbrechen des Editors", "Übertragungsfehler")
        End Try
    End Sub
    ''' <summary>
    ''' A stored size of (0,0) means no usable settings, so the designer size and location stay. The
    ''' location is applied only together with a non-zero size.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim strMessage(4) As String
        Try
            If fctReadSize("frmRTBSng_Size", "A"c, Nothing) <> New System.Drawing.Size(0, 0) Then
                Me.Size = fctReadSize("frmRTBSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmRTBSng_Location", "A"c, Nothing)
            End If
        Catch ex As Exception
            Dim strTitel As String = "Einstellungen"
            strMessage(0) = Me.Name
            strMessage(1) = "subLesenSettings"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            ' After reporting the error, it stores a zero size and sets bolSizeReset. For example,
            ' a corrupt entry gives default geometry now, nothing is written on close, and the
            ' next start reads (0,0), keeps the defaults, and saves normally again.
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            subWriteSize("frmRTBSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
    ''' <summary>
    ''' Called by OK and Cancel before the form closes. It stores the current size and location
    ''' under the same keys that subLesenSettings reads.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim strMessage(4) As String
        Try
            ' Leaving early keeps the zero size that subLesenSettings wrote after a read failure.
            If bolSizeReset = True Then Exit Sub
            subWriteSize("frmRTBSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmRTBSng_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            Dim strTitel As String = "Einstellungen"
            strMessage(0) = Me.Name
            strMessage(1) = "subSchreibenSettings"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Runs once the form is visible. It loads the caller's RTF into the editor and fills the
    ''' markup view.
    ''' </summary>
    Private Sub frmRTBSng_Test_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        rtbGD.Rtf = RTB.Rtf
        rtbGD.Focus()
        ' Cleared after the load, so the New and Open prompts only react to edits the user makes
        ' afterwards.
        rtbGD.Modified = False
        ' Changing Height makes the form go through its resize handling with the content already
        ' in place. It also grows the window by one pixel each time the form is shown.
        Me.Height = Me.Size.Height + 1
        ' The markup view shows the RTF source as plain text, not formatted.
        RichTextBox1.Text = rtbGD.Rtf
    End Sub
    ''' <summary>
    ''' Any change counts, including changes made by code, such as clearing the text in New.
    ''' </summary>
    Private Sub rtbGD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbGD.TextChanged
        bolChanges = True
    End Sub
    ''' <summary>
    ''' Sets the alignment of the paragraphs in the selection and highlights only the left button.
    ''' The highlight records the last button used and is not updated when the selection moves.
    ''' </summary>
    Private Sub tsAusrichtung_msLinks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAusrichtung_msLinks.Click
        Try
            rtbGD.SelectionAlignment = HorizontalAlignment.Left
            tsbTextAlignLeft.BackColor = BackColorHighlight
            tsbTextAlignCenter.BackColor = tsDialog.BackColor
            tsbTextAlignRight.BackColor = tsDialog.BackColor
        Catch ex As Exception
            MessageBox.Show("Absatz linksbündig ausrichten nicht möglich!", "Editor-Fehler", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the left handler: centre alignment, with only the centre button highlighted.
    ''' </summary>
    Private Sub tsAusrichtung_msMittig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAusrichtung_msMittig.Click
        Try
            rtbGD.SelectionAlignment = HorizontalAlignment.Center
            tsbTextAlignLeft.BackColor = tsDialog.BackColor
            tsbTextAlignCenter.BackColor = BackColorHighlight
            tsbTextAlignRight.BackColor = tsDialog.BackColor
        Catch ex As Exception
            MessageBox.Show("Absatz mittig ausrichten nicht möglich!", "Editor-Fehler", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again: right alignment, with only the right button highlighted.
    ''' </summary>
    Private Sub tsAusrichtung_msRechts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAusrichtung_msRechts.Click
        Try
            rtbGD.SelectionAlignment = HorizontalAlignment.Right
            tsbTextAlignLeft.BackColor = tsDialog.BackColor
            tsbTextAlignCenter.BackColor = tsDialog.BackColor
            tsbTextAlignRight.BackColor = BackColorHighlight
        Catch ex As Exception
            MessageBox.Show("Absatz rechtsbündig ausrichten nicht möglich!", "Editor-Fehler", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar buttons reuse the menu handlers and pass the form as sender.
    ''' </summary>
    Private Sub tsbTextAlignLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTextAlignLeft.Click
        tsAusrichtung_msLinks_Click(Me, e)
    End Sub
    Private Sub tsbTextAlignRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTextAlignRight.Click
        tsAusrichtung_msRechts_Click(Me, e)
    End Sub
    Private Sub tsbTextAlignCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTextAlignCenter.Click
        tsAusrichtung_msMittig_Click(Me, e)
    End Sub
    ''' <summary>
    ''' The dialog starts from the tab stops of the current selection. The new array is applied only
    ''' when the user confirms with OK.
    ''' </summary>
    Private Sub tsAbsatz_miTabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAbsatz_miTabs.Click
        Dim dlg As New frmRTBTabs
        dlg.RTBTabs = rtbGD.SelectionTabs
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            rtbGD.SelectionTabs = dlg.RTBTabs
        End If
    End Sub
    ''' <summary>
    ''' Edits the left, right and first-line indents by rewriting the RTF text directly instead of
    ''' using the box's selection properties.
    ''' </summary>
    Private Sub tsAbsatz_miEinzug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAbsatz_miEinzug.Click
        Dim dlg As New frmRTBEinzug
        ' Both change flags are saved before fctFormatRead and restored right after it, so
        ' anything that call does to rtbGD is not counted as a user edit.
        Dim bolChangesIst As Boolean = bolChanges
        Dim bolRTBChangesIst As Boolean = rtbGD.Modified

        Dim strSchrift As String = Nothing
        Dim strAusrichtung As String = Nothing
        Dim sngRTB As Integer = 0
        Dim intRTB As Integer = 0
        Dim strFont(4) As Object
        Dim sngTab(3) As Object
        Dim sngTabs(1) As Object
        Dim sngSa(1) As Object
        Dim sngFi(1) As Object

        Dim sngLi(1) As Object
        Dim sngRi(1) As Object
        ' Fills its arguments by reference. sngRTB is later used as the caret position; intRTB and
        ' strFont(0) go to fctResetBC. For each two-element array, index 0 is passed as the
        ' position argument and index 1 as the old value.
        Call fctFormatRead(rtbGD, strSchrift, strAusrichtung, sngRTB, intRTB, strFont, sngTab, sngTabs, sngSa, sngFi, sngLi, sngRi)
        If bolChangesIst <> bolChanges Then bolChanges = bolChangesIst
        If bolRTBChangesIst <> rtbGD.Modified Then rtbGD.Modified = bolRTBChangesIst

        ' An empty or missing old value becomes 0 before the conversion. For example, a paragraph
        ' with no left indent read shows CStr(fctTwipsToMillimeter(0)) in the dialog.
        dlg.RTBEinzugLinks = CStr(fctTwipsToMillimeter(If(String.IsNullOrEmpty(sngLi(1)), 0, sngLi(1))))
        dlg.RTBEinzugRechts = CStr(fctTwipsToMillimeter(If(String.IsNullOrEmpty(sngRi(1)), 0, sngRi(1))))
        dlg.RTBEinzugZeile1 = CStr(fctTwipsToMillimeter(If(String.IsNullOrEmpty(sngFi(1)), 0, sngFi(1))))
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The builder holds the whole document's RTF, not just the selection.
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                ' Reset to False before each call, so every call to fctRTBFormatierung starts from
                ' the same flag value.
                Dim AlignIst As Boolean = False
                ' \li, \ri and \fi are the RTF control words for left, right and first-line
                ' indent. The three calls are chained, each one taking the builder returned by the
                ' previous call, and the dialog values are passed as strings.
                strFormat = fctRTBFormatierung(strFormat, "\li", sngLi(0), dlg.RTBEinzugLinks, sngLi(1), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                AlignIst = False
                strFormat = fctRTBFormatierung(strFormat, "\ri", sngRi(0), dlg.RTBEinzugRechts, sngRi(1), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                AlignIst = False
                strFormat = fctRTBFormatierung(strFormat, "\fi", sngFi(0), dlg.RTBEinzugZeile1, sngFi(1), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                ' The edited RTF is loaded into the editor and the markup view both before and
                ' after fctResetBC, so both boxes end up showing the final text.
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                ' Replacing the whole Rtf moves the caret, so it is put back at the position
                ' fctFormatRead reported.
                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Edits the space before and after paragraphs. It follows the same read, restore flags,
    ''' rewrite and reload sequence as the indent dialog.
    ''' </summary>
    Private Sub tsAbsatz_miAbstand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAbsatz_miAbstand.Click
        Dim dlg As New frmRTBAbstand
        Dim bolChangesIst As Boolean = bolChanges
        Dim bolRTBChangesIst As Boolean = rtbGD.Modified

        Dim strSchrift As String = Nothing
        Dim strAusrichtung As String = Nothing
        Dim sngRTB As Integer = 0
        Dim intRTB As Integer = 0
        Dim strFont(4) As Object
        Dim sngTab(3) As Object
        Dim sngTabs(1) As Object
        Dim sngSa(1) As Object
        Dim sngFi(1) As Object

        Dim sngLi(1) As Object
        Dim sngRi(1) As Object
        Call fctFormatRead(rtbGD, strSchrift, strAusrichtung, sngRTB, intRTB, strFont, sngTab, sngTabs, sngSa, sngFi, sngLi, sngRi)
        If bolChangesIst <> bolChanges Then bolChanges = bolChangesIst
        If bolRTBChangesIst <> rtbGD.Modified Then rtbGD.Modified = bolRTBChangesIst

        ' Here sngTabs holds the space-before pair and sngSa the space-after pair. Only the values
        ' are converted before going into the dialog; the positions are passed as read.
        dlg.RTBsbPosition = sngTabs(0)
        dlg.RTBsbWert = fctTwipsToMillimeter(If(String.IsNullOrEmpty(sngTabs(1)), 0, sngTabs(1)))
        dlg.RTBsaPosition = sngSa(0)
        dlg.RTBsaWert = fctTwipsToMillimeter(If(String.IsNullOrEmpty(sngSa(1)), 0, sngSa(1)))
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                Dim AlignIst As Boolean = False
                ' \sb and \sa are the RTF words for space before and space after. The positions
                ' come back from the dialog, and the old values are passed unconverted as strings.
                strFormat = fctRTBFormatierung(strFormat, "\sb", dlg.RTBsbPosition, dlg.RTBsbWert, CStr(sngTabs(1)), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                AlignIst = False
                strFormat = fctRTBFormatierung(strFormat, "\sa", dlg.RTBsaPosition, dlg.RTBsaWert, CStr(sngSa(1)), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Edits the line spacing with the same read, rewrite and reload sequence. The pair read into
    ''' sngTab is rewritten with the RTF control word \sl.
    ''' </summary>
    Private Sub tsAbsatz_miZeilenabstand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAbsatz_miZeilenabstand.Click
        Dim dlg As New frmRTBZeilenabstand
        Dim bolChangesIst As Boolean = bolChanges
        Dim bolRTBChangesIst As Boolean = rtbGD.Modified

        Dim strSchrift As String = Nothing
        Dim strAusrichtung As String = Nothing
        Dim sngRTB As Integer = 0
        Dim intRTB As Integer = 0
        Dim strFont(4) As Object
        Dim sngTab(3) As Object
        Dim sngTabs(1) As Object
        Dim sngSa(1) As Object
        Dim sngFi(1) As Object

        Dim sngLi(1) As Object
        Dim sngRi(1) As Object
        Call fctFormatRead(rtbGD, strSchrift, strAusrichtung, sngRTB, intRTB, strFont, sngTab, sngTabs, sngSa, sngFi, sngLi, sngRi)
        If bolChangesIst <> bolChanges Then bolChanges = bolChangesIst
        If bolRTBChangesIst <> rtbGD.Modified Then rtbGD.Modified = bolRTBChangesIst

        ' Unlike the indent and spacing dialogs, the old value goes to the dialog without
        ' fctTwipsToMillimeter. An empty value becomes 0.
        dlg.RTBZeilenabstand = If(String.IsNullOrEmpty(sngTab(1)), 0, sngTab(1))
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                Dim AlignIst As Boolean = False
                ' Only one rewrite is needed, so AlignIst is not reset afterwards.
                strFormat = fctRTBFormatierung(strFormat, "\sl", sngTab(0), dlg.RTBZeilenabstand, CStr(sngTab(1)), strFont(0), strFont(1), strFont(2), strFont(3), strFont(4), AlignIst)
                Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString

                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim strFormat As StringBuilder = New System.Text.StringBuilder(rtbGD.Rtf)
                Call fctResetBC(strFont(0), intRTB, strFormat)
                rtbGD.Rtf = strFormat.ToString
                RichTextBox1.Text = strFormat.ToString
                rtbGD.SelectionStart = sngRTB
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub tsbTabs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTabs.Click
        tsAbsatz_miTabs_Click(Me, e)
    End Sub
    Private Sub tsbEinzug_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEinzug.Click
        tsAbsatz_miEinzug_Click(Me, e)
    End Sub
    ''' <summary>
    ''' With unsaved user edits, it asks first. Yes clears the text and currentFile; No leaves
    ''' everything unchanged. Without edits it clears straight away. The title and RTBIntern keep
    ''' their values.
    ''' </summary>
    Private Sub msDatei_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msDatei_miNeu.Click
        Try
            If rtbGD.Modified = True Then
                If RTBIntern = True Then
                    If MessageBox.Show("Der aktuelle Text stammt aus einem formatierbaren" & vbNewLine & _
                                       "Text-Feld und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                       "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherter Text", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        rtbGD.Text = ""
                        ' With currentFile empty, the next Save goes through Save As.
                        currentFile = ""
                    End If
                Else
                    If MessageBox.Show("Das aktuelle Text stammt aus einer externen Datei" & vbNewLine & _
                                       "und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                       "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        rtbGD.Text = ""
                        currentFile = ""
                    End If
                End If
                Exit Sub
            End If
            rtbGD.Text = ""
            currentFile = ""
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Dialog - Datei Neu -", "Dialog-Fehler")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same confirm-then-act pattern as New, but ends in OpenFile. Only the wording of the
    ''' question depends on RTBIntern.
    ''' </summary>
    Private Sub tsDatei_miOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msDatei_miOeffnen.Click
        Try
            If rtbGD.Modified = True Then
                If RTBIntern = True Then
                    If MessageBox.Show("Der aktuelle Text stammt aus einem formatierbaren" & vbNewLine & _
                                       "Text-Feld und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                       "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherter Text", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        OpenFile()
                    End If
                Else
                    If MessageBox.Show("Das aktuelle Text stammt aus einer externen Datei" & vbNewLine & _
                                       "und wurde noch nicht gesichert!" & vbNewLine & vbNewLine & _
                                       "Möchten Sie ohne Sicherung fortfahren?", "Ungesicherte Datei", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        OpenFile()
                    End If
                End If
                Exit Sub
            End If
            OpenFile()
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Dialog - Datei öffnen -", "Dialog-Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' The ShowDialog result is ignored; an empty FileName after the dialog is what detects a
    ''' cancel.
    ''' </summary>
    Private Sub OpenFile()
        Try
            Dim dialog As New OpenFileDialog
            Dim Extension As String
            dialog.Title = "Datei öffnen"
            dialog.DefaultExt = "rtf"
            dialog.Filter = "RichText Datei|*.rtf|Text Datei|*.txt|HTML Datei|*.htm|Alle Dateien|*.*"
            dialog.FilterIndex = 1
            dialog.ShowDialog()
            If dialog.FileName = "" Then
                Exit Sub
            End If
            Extension = System.IO.Path.GetExtension(dialog.FileName)
            ' Upper-cased so that, for example, "brief.Rtf" matches ".RTF". A name without an
            ' extension yields "" and goes to the plain-text branch.
            Extension = Extension.ToUpper
            Select Case Extension
                Case ".RTF"
                    ' Only .rtf files are loaded as rich text. If the file's content is not valid
                    ' RTF, LoadFile throws and the catch shows the open error.
                    rtbGD.LoadFile(dialog.FileName, RichTextBoxStreamType.RichText)
                Case Else
                    ' Every other extension, including .htm, is read as plain text, so HTML shows
                    ' its tags. StreamReader detects a byte-order mark and otherwise reads UTF-8.
                    Dim ReadText As System.IO.StreamReader = New System.IO.StreamReader(dialog.FileName)
                    rtbGD.Text = ReadText.ReadToEnd
                    ReadText.Close()
                    ReadText = Nothing
                    rtbGD.SelectionStart = 0
                    rtbGD.SelectionLength = 0
            End Select
            currentFile = dialog.FileName
            rtbGD.Modified = False
            Me.Text = "Editor: " + currentFile.ToString
            ' From here on, OK and Cancel treat the text as external and ask about saving. The
            ' buttons' enabled state set at Load does not change.
            RTBIntern = False
        Catch ex As Exception
            MessageBox.Show("Fehler beim Öffnen der Datei aufgetreten!", "Dialog - Datei öffnen -")
        End Try
    End Sub

    ''' <summary>
    ''' Without a current file, it delegates to Save As. Otherwise it writes to the same path,
    ''' choosing the format by the path's extension.
    ''' </summary>
    Private Sub tsDatei_miSichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msDatei_miSichern.Click
        Try
            If currentFile = "" Then
                tsDatei_miSichernAls_Click(Me, e)
                Exit Sub
            End If
            Dim Extension As String
            Extension = System.IO.Path.GetExtension(currentFile)
            Extension = Extension.ToUpper
            Select Case Extension
                Case ".RTF"
                    ' SaveFile with only a path writes rich text.
                    rtbGD.SaveFile(currentFile)
                Case Else
                    ' Other extensions get the plain text only, so all formatting is dropped.
                    ' StreamWriter writes UTF-8.
                    Dim ReadText As System.IO.StreamWriter = New System.IO.StreamWriter(currentFile)
                    ReadText.Write(rtbGD.Text)
                    ReadText.Close()
                    ReadText = Nothing
                    rtbGD.SelectionStart = 0
                    rtbGD.SelectionLength = 0
                    rtbGD.Modified = False
            End Select
            Me.Text = "Editor: " + currentFile.ToString
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Speichern", "Speicherproblem")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike OpenFile, this checks the dialog result, so a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub tsDatei_miSichernAls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msDatei_miSichernAls.Click
        Try
            Dim dialog As New SaveFileDialog
            Dim Extension As String
            dialog.Title = "Datei sichern"
            dialog.DefaultExt = "rtf"
            dialog.Filter = "RichText Datei|*.rtf|Text Datei|*.txt|HTML Datei|*.htm|Alle Dateien|*.*"
            dialog.FilterIndex = 1
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If dialog.FileName = "" Then
                    MessageBox.Show("Es wurde kein Dateinamen vorgegeben!", "Fehlender Dateiname")
                    Exit Sub
                End If
                Extension = System.IO.Path.GetExtension(dialog.FileName)
                Extension = Extension.ToUpper
                ' Uses the same extension rule as OpenFile: .rtf as rich text, everything else as
                ' plain text.
                Select Case Extension
                    Case ".RTF"
                        rtbGD.SaveFile(dialog.FileName, RichTextBoxStreamType.RichText)
                    Case Else
                        Dim ReadText As System.IO.StreamWriter = New System.IO.StreamWriter(dialog.FileName)
                        ReadText.Write(rtbGD.Text)
                        ReadText.Close()
                        ReadText = Nothing
                        rtbGD.SelectionStart = 0
                        rtbGD.SelectionLength = 0
                End Select
                ' The chosen path becomes the target of later Save calls and appears in the title.
                currentFile = dialog.FileName
                rtbGD.Modified = False
                Me.Text = "Editor: " + currentFile.ToString
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Speichern", "Speicherproblem")
        End Try
    End Sub

    ''' <summary>
    ''' Both the New and the Open toolbar buttons are wired here, so the New button opens a file
    ''' rather than clearing the text.
    ''' </summary>
    Private Sub tsbNeu_Oeffnen_Dokument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNeu.Click, tsbOeffnenDokument.Click
        tsDatei_miOeffnen_Click(Me, e)
    End Sub
    Private Sub tsbSichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSichern.Click
        tsDatei_miSichern_Click(Me, e)
    End Sub
    Private Sub tsbSichernAls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSichernAls.Click
        tsDatei_miSichernAls_Click(Me, e)
    End Sub

    ''' <summary>
    ''' CanRedo and CanUndo guard the calls, so pressing the item with nothing to redo or undo does
    ''' nothing.
    ''' </summary>
    Private Sub tsBearbeiten_miRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miRedo.Click
        If rtbGD.CanRedo Then rtbGD.Redo()
    End Sub
    Private Sub tsBearbeiten_miUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miUndo.Click
        If rtbGD.CanUndo Then rtbGD.Undo()
    End Sub
    Private Sub tsBearbeiten_miKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miKopieren.Click
        rtbGD.Copy()
    End Sub
    Private Sub tsBearbeiten_miEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miEinfuegen.Click
        ' Paste inserts the clipboard in whatever format the box accepts, including formatted text
        ' and images.
        rtbGD.Paste()
    End Sub
    Private Sub tsBearbeiten_miAllesAuswaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miAllesAuswaehlen.Click
        Try
            rtbGD.SelectAll()
        Catch ex As Exception
            MessageBox.Show("Nicht möglich den kompletten Text auszuwählen!", "Editor-Fehler", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Shown without blocking, and given the live rtbGD, so the search works directly on the
    ''' editor's content. Each click opens another instance.
    ''' </summary>
    Private Sub tsBearbeiten_miSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miFinden.Click
        Dim dlg As New frmRTBSuchen
        dlg.RTB = rtbGD
        dlg.Show()
    End Sub
    ''' <summary>
    ''' Same as search: the dialog is shown without blocking and gets the live rtbGD, so
    ''' replacements change the editor directly.
    ''' </summary>
    Private Sub tsBearbeiten_miSuchenErsetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miSuchenErsetzen.Click
        Dim dlg As New frmRTBSuchenErsetzen
        dlg.RTB = rtbGD
        dlg.Show()
    End Sub
    Private Sub tsBearbeiten_miAusschneiden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miAusschneiden.Click
        rtbGD.Cut()
    End Sub
    Private Sub tsBearbeiten_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miLoeschen.Click
        ' Removes the selected text. With an empty selection nothing is deleted.
        rtbGD.SelectedText = ""
    End Sub

    ''' <summary>
    ''' Inserts an image by way of the clipboard. The image replaces whatever the clipboard held
    ''' before, and it is pasted only if the box accepts the bitmap format.
    ''' </summary>
    Private Sub tsBearbeiten_miBildEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBearbeiten_miBildEinfuegen.Click
        Try
            Dim dialog As New OpenFileDialog
            dialog.Title = "Bild einfügen"
            dialog.DefaultExt = "rtf"
            dialog.Filter = "Bitmap Files|*.bmp|JPEG Files|*.jpg|GIF Files|*.gif|PNG Files|*.png"
            dialog.FilterIndex = 1
            dialog.ShowDialog()
            ' The ShowDialog result is not checked; an empty FileName is the cancel test.
            If dialog.FileName = "" Then
                Exit Sub
            End If
            Try
                Dim bmp As Image
                ' Load or paste failures are swallowed by the inner catch. Only errors from the
                ' dialog itself reach the message box.
                bmp = Image.FromFile(dialog.FileName)
                Clipboard.SetDataObject(bmp)

                Dim i As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
                If rtbGD.CanPaste(i) Then
                    rtbGD.Paste(i)
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbEinfuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEinfuegen.Click
        tsBearbeiten_miEinfuegen_Click(Me, e)
    End Sub
    Private Sub tsbSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSuchen.Click
        tsBearbeiten_miSuchen_Click(Me, e)
    End Sub
    Private Sub tsbSucherErsetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSucherErsetzen.Click
        tsBearbeiten_miSuchenErsetzen_Click(Me, e)
    End Sub
    Private Sub tsbAllesAuswaehlen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAllesAuswaehlen.Click
        tsBearbeiten_miAllesAuswaehlen_Click(Me, e)
    End Sub
    Private Sub tsbKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbKopieren.Click
        tsBearbeiten_miKopieren_Click(Me, e)
    End Sub
    Private Sub tsbAusschneiden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAusschneiden.Click
        tsBearbeiten_miAusschneiden_Click(Me, e)
    End Sub
    Private Sub tsbLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLoeschen.Click
        tsBearbeiten_miLoeschen_Click(Me, e)
    End Sub
    Private Sub tsbUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbUndo.Click
        tsBearbeiten_miUndo_Click(Me, e)
    End Sub

    Private Sub tsFont_miSchrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFont_miSchrift.Click
        Dim Dialog As New FontDialog
        ' SelectionFont is Nothing when the selection mixes several fonts.
        Dialog.Font = rtbGD.SelectionFont
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            rtbGD.SelectionFont = Dialog.Font
        End If
    End Sub

    Private Sub tsFont_miFarbe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFont_miFarbe.Click
        Dim dlg As New ColorDialog
        dlg.Color = rtbGD.SelectionColor
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' After the colour is applied, a message box reports the chosen colour and the box's
            ' background colour on every OK.
            rtbGD.SelectionColor = dlg.Color
            MessageBox.Show("Vom Dialog: " & dlg.Color.ToString & " Backcolor: " & rtbGD.BackColor.ToString)

        End If
    End Sub
    Private Sub tsFont_miHintergrundfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFont_miHintergrundfarbe.Click
        Dim dlg As New ColorDialog
        ' This is a toggle. With no highlight (the selection back colour equals the box colour) it
        ' asks for a colour; otherwise it resets to the box colour.
        If rtbGD.SelectionBackColor = rtbGD.BackColor Then
            dlg.Color = rtbGD.SelectionBackColor
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                rtbGD.SelectionBackColor = dlg.Color
            End If
        Else
            ' Resetting sets the selection's back colour to the box colour, which removes the
            ' highlight.
            rtbGD.SelectionBackColor = rtbGD.BackColor
        End If
    End Sub
    Private Sub tsbFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFont.Click
        tsFont_miSchrift_Click(Me, e)
    End Sub
    Private Sub tsbFontFarbe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFontFarbe.Click
        tsFont_miFarbe_Click(Me, e)
    End Sub

    ''' <summary>
    ''' This menu item and the next one call the toolbar handlers, the reverse of the other
    ''' delegating pairs.
    ''' </summary>
    Private Sub tsFont_Hochstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFont_Hochstellen.Click
        tsbHochstellen_Click(Me, e)
    End Sub

    Private Sub tsFont_Tiefstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFont_Tiefstellen.Click
        tsbTiefstellen_Click(Me, e)
    End Sub
    ''' <summary>
    ''' The first press turns on bullets with a 17-pixel indent. Each further press on a bulleted
    ''' selection adds 17 pixels, for example 17, then 34, then 51. BulletIndent belongs to the
    ''' whole box, not to the selection.
    ''' </summary>
    Private Sub tsListe_miSetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsListe_miSetzen.Click
        If rtbGD.SelectionBullet = False Then
            rtbGD.SelectionBullet = True
            rtbGD.BulletIndent = RTB_BulletIndet
            rtbGD.SelectionIndent = RTB_SelectionIndent
        Else
            rtbGD.SelectionIndent += RTB_SelectionIndent
        End If
    End Sub
    ''' <summary>
    ''' Steps back one level. For example, an indent of 51 goes to 34, then to 17. At 17 the check
    ''' fails, so the bullets are removed and the indent is set to 0.
    ''' </summary>
    Private Sub tsListe_miEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsListe_miEntfernen.Click
        If rtbGD.SelectionIndent > RTB_SelectionIndent Then
            rtbGD.SelectionIndent -= RTB_SelectionIndent
        Else
            rtbGD.SelectionBullet = False
            rtbGD.SelectionIndent = 0
        End If
    End Sub
    ''' <summary>
    ''' Copies the current text to the caller's box without closing and without checking bolChanges.
    ''' The editor stays open and bolChanges stays set.
    ''' </summary>
    Private Sub btnUebertragen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebertragen.Click
        Try
            RTB.Rtf = rtbGD.Rtf
        Catch ex As Exception
            MessageBox.Show("Die Daten im Editor konnten nicht übertragen werden", "Übertragungsfehler")
        End Try
    End Sub
    Private Sub aaa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show(rtbGD.Rtf.ToString)
    End Sub
    Private Sub test_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MessageBox.Show(rtbGD.SelectedRtf.ToString)
    End Sub

    ''' <summary>
    ''' Works as a toggle. An offset of 0 or below (normal or subscript) becomes +5 pixels, and any
    ''' raised text goes back to 0. Subscript text therefore jumps straight to superscript.
    ''' </summary>
    Private Sub tsbHochstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbHochstellen.Click
        If rtbGD.SelectionCharOffset <= 0 Then
            rtbGD.SelectionCharOffset = 5
            tsbHochstellen.BackColor = BackColorHighlight
            tsbTiefstellen.BackColor = tsDialog.BackColor
        Else
            rtbGD.SelectionCharOffset = 0
            tsbHochstellen.BackColor = tsDialog.BackColor
            tsbTiefstellen.BackColor = tsDialog.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the superscript toggle. An offset of 0 or above becomes -5 pixels, and lowered
    ''' text goes back to 0.
    ''' </summary>
    Private Sub tsbTiefstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTiefstellen.Click
        If rtbGD.SelectionCharOffset >= 0 Then
            rtbGD.SelectionCharOffset = -5
            tsbHochstellen.BackColor = tsDialog.BackColor
            tsbTiefstellen.BackColor = BackColorHighlight
        Else
            rtbGD.SelectionCharOffset = 0
            tsbHochstellen.BackColor = tsDialog.BackColor
            tsbTiefstellen.BackColor = tsDialog.BackColor
        End If
    End Sub

    ''' <summary>
    ''' While the editor has focus, every selection change there rewrites the markup view. The
    ''' markup view's own handler is removed so the two boxes do not feed each other. RemoveHandler
    ''' does nothing if the handler is not attached.
    ''' </summary>
    Private Sub rtbGD_GotFocus(sender As Object, e As System.EventArgs) Handles rtbGD.GotFocus
        AddHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext
        RemoveHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf

    End Sub
    ''' <summary>
    ''' Despite its name, this handles Leave. It stops the mirroring so edits in the markup view are
    ''' not overwritten.
    ''' </summary>
    Private Sub rtbGD_LostFocus(sender As Object, e As System.EventArgs) Handles rtbGD.Leave
        RemoveHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext

    End Sub
    ''' <summary>
    ''' Copies the complete RTF on every selection change, including plain caret moves.
    ''' </summary>
    Public Sub subRtfInQuelltext(sender As Object, e As System.EventArgs)
        RichTextBox1.Text = rtbGD.Rtf
    End Sub
    ''' <summary>
    ''' The reverse of the editor's focus handler: while the markup view has focus, its selection
    ''' changes reload the editor from the markup text.
    ''' </summary>
    Private Sub RTB_GotFocus(sender As Object, e As System.EventArgs) Handles RichTextBox1.GotFocus
        AddHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf
        RemoveHandler rtbGD.SelectionChanged, AddressOf subRtfInQuelltext
    End Sub
    Private Sub RTB_LostFocus(sender As Object, e As System.EventArgs) Handles RichTextBox1.Leave
        RemoveHandler RichTextBox1.SelectionChanged, AddressOf subQuelltextInRtf
    End Sub
    ''' <summary>
    ''' The markup text must be valid RTF, because the Rtf setter throws ArgumentException
    ''' otherwise. Any caret move inside the markup view reloads the whole editor.
    ''' </summary>
    Public Sub subQuelltextInRtf(sender As Object, e As System.EventArgs)
        rtbGD.Rtf = RichTextBox1.Text
    End Sub
    Private Sub tsAbsatz_miAbstand_Click_alt(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Returns the token that starts at intStart and ends just before the first space or backslash,
    ''' or at the end of the text. For example, "\fi-283\li0" with intStart 3 gives "-283". With
    ''' bolNumerisch True, a token that is not numeric (including an empty one) gives "". intStart
    ''' must not exceed the text length, or Substring throws.
    ''' </summary>
    Public Function fctFormatWert(strText As String, intStart As Integer, Optional bolNumerisch As Boolean = True) As String
        Dim strFormat As String = ""
        Dim i As Integer = 0
        Dim intErstesBlank As Integer = 0
        ' When no delimiter is found, the loop finishes with i equal to the length, so the token
        ' runs to the end of the text.
        For i = intStart To strText.Length() - 1
            If strText.Substring(i, 1) = " " Then
                intErstesBlank = i
                Exit For
            ElseIf strText.Substring(i, 1) = "\" Then
                intErstesBlank = i
                Exit For
            End If
        Next
        If bolNumerisch Then
            If IsNumeric(strText.Substring(intStart, (i - intStart))) Then
                Return strText.Substring(intStart, (i - intStart))
            Else
                Return ""
            End If
        Else
            Return strText.Substring(intStart, (i - intStart))
        End If
    End Function
End Class
