' Styles a form and every control nested in it, and wires up focus colouring and change-monitoring
' events. subControlStyle is the entry point. It refreshes the module's shared colours and, when
' asked, registers form-level Load, Shown and Closed handlers with modChangesMonitoring. It then
' walks the control tree and hands each control to subSetControlStyle, which picks fonts, colours,
' read-only state and handlers by runtime type name and by the first characters of the control's
' Name. bolNoChange makes editable controls read-only or disabled, and bolSetEvent decides whether
' the change-reporting handlers further down are attached. Option Compare Text makes the string
' comparisons below, including the name and type-name tests, case-insensitive.
Option Compare Text

Module modStyleAndEvents

    ''' <summary>
    ''' Shared with subSetControlStyle and reassigned on every subControlStyle call, so each
    ''' container pass gets its own empty menu that all of its combo boxes share.
    ''' </summary>
    Dim ContextMenuStripLeer As ContextMenuStrip
    Dim cmLeer As ContextMenu

    ''' <summary>
    ''' These colours are only valid after subControlStyle has run once, because subSetControlStyle
    ''' reads them but never sets them.
    ''' </summary>
    Dim BackColorStd As Color
    Dim SelColor As Color
    Dim InaktivColor As Color

    Sub subControlStyle(ByVal ctlWert As Control, ByVal bolSetEvent As Boolean, Optional ByVal bolNoChange As Boolean = False)
        ' Runs again on every recursive call, so nested containers recreate the menus and colours
        ' before their children are styled.
        ContextMenuStripLeer = New ContextMenuStrip
        cmLeer = New ContextMenu
        BackColorStd = Color.FromArgb(228, 228, 228)
        SelColor = Color.LightSteelBlue
        InaktivColor = Color.FromArgb(180, 220, 250)

        ' Treats the control as a form when its runtime type name starts with frm. A type name
        ' shorter than three characters makes Substring throw here, outside any Try. A non-Form
        ' type whose name starts with frm fails at the cast below.
        If TypeName(ctlWert).ToString.Substring(0, 3) = "frm" Then
            Dim frm As Form = CType(ctlWert, Form)
            frm.Icon = My.Resources.Fliesen

            ' The event order is: Load turns monitoring off for the sender form, Shown turns it on
            ' for the active form, and Closed removes the form's entry. Every call with
            ' bolSetEvent True adds another copy of all three handlers.
            If bolSetEvent Then
                modChangesMonitoring.subChangesInit(CType(ctlWert, Form))

                AddHandler CType(ctlWert, Form).Closed, AddressOf subClosedForm
                AddHandler CType(ctlWert, Form).Load, AddressOf subMonitoringOff
                AddHandler CType(ctlWert, Form).Shown, AddressOf subMonitoringOn

            End If

        End If

        Dim ctrl As Control
        ' A container is styled first and then recursed into, so its children are styled after it.
        ' A control with no children is only styled.
        For Each ctrl In ctlWert.Controls
            If ctrl.Controls.Count > 0 Then
                Call subSetControlStyle(ctrl, bolSetEvent, bolNoChange)
                Call subControlStyle(ctrl, bolSetEvent, bolNoChange)
            Else
                Call subSetControlStyle(ctrl, bolSetEvent, bolNoChange)
            End If
        Next
    End Sub

    Sub subSetControlStyle(ByVal ctrl As Control, ByVal bolSetEvent As Boolean, ByVal bolNoChange As Boolean)

        Try
            ' TypeName returns the runtime class name without namespace, so matching is exact by
            ' name. A class derived from TextBox under another name matches no case and stays
            ' unstyled.
            Select Case TypeName(ctrl)
                Case "TextBox", "ComboBox", "RichTextBox", "DateTextbox", "NumericBox" 'Beschreibungsfeld, oder Textfeld

                    ' All five input types get black text, and each keeps the focus handlers added
                    ' at the end of this case.
                    ctrl.ForeColor = Color.Black
                    If TypeName(ctrl) = "TextBox" Then
                        Dim tb As TextBox = CType(ctrl, TextBox)
                        modKontextMenuTB.AddContextMenuTB(tb)

                        tb.BorderStyle = BorderStyle.FixedSingle
                        tb.ReadOnly = bolNoChange

                        ' Arial 10 is the default for every TextBox; the prefix cases below
                        ' override it where they need another font.
                        ctrl.Font = New Font("Arial", 10, FontStyle.Regular)

                        ' A control whose Name has fewer than three characters gets a shorter
                        ' prefix here and falls through to Case Else.
                        Select Case Microsoft.VisualBasic.Left(ctrl.Name, 3)
                            ' _01 gives a large 18 pt box and _02 an 11 pt box, and both keep
                            ' ReadOnly tied to bolNoChange.
                            Case "_01"

                                ctrl.Font = New Font("Microsoft Sans Serif", 18, FontStyle.Regular)
                                tb.ReadOnly = bolNoChange

                            Case "_02"

                                ctrl.Font = New Font("Microsoft Sans Serif", 11, FontStyle.Regular)
                                tb.ReadOnly = bolNoChange

                            ' VB cases do not fall through, so a name starting with _05 changes
                            ' nothing here and keeps the Arial 10 font and ReadOnly state set
                            ' above.
                            Case "_05"
                            Case "_10"

                                ctrl.Font = New Font("Arial", 10, FontStyle.Regular)
                                tb.ReadOnly = bolNoChange

                            ' _11 and _20 are always read-only, even when bolNoChange is False.
                            Case "_11"
                                ctrl.Font = New Font("Arial", 10, FontStyle.Regular)
                                tb.ReadOnly = True

                            Case "_20" 'Textbox in Grundfarbe anzeigen, readonly

                                ctrl.Font = New Font("Arial", 10, FontStyle.Regular)
                                tb.ReadOnly = True

                            Case Else

                                ' The height of 23 is set while Multiline is True, and the flag is
                                ' cleared afterwards. Every unprefixed box therefore ends
                                ' single-line with its width unchanged.
                                tb.ReadOnly = bolNoChange
                                tb.Multiline = True
                                tb.Size = New Size(tb.Size.Width, 23)
                                tb.Multiline = False

                        End Select

                        ' After the Case Else path Multiline is always False, so only prefixed
                        ' boxes that the designer made multiline accept Return and Tab.
                        If tb.Multiline Then
                            tb.AcceptsReturn = True
                            tb.AcceptsTab = True
                        Else
                            tb.AcceptsReturn = False
                            tb.AcceptsTab = False
                        End If

                    End If

                    If TypeName(ctrl) = "DateTextbox" Then
                        Dim db As DateTextbox = CType(ctrl, DateTextbox)
                        ctrl.Font = New Font("Arial", 10, FontStyle.Regular)

                        db.BorderStyle = BorderStyle.FixedSingle
                        db.ReadOnly = bolNoChange
                        db.ErrorText = "Das Datum ist ungültig"
                        db.NullText = "..."
                        ' Limits typed input to ten characters; NullText is what the box shows
                        ' when empty.
                        db.MaxLength = 10
                    End If

                    If TypeName(ctrl) = "NumericBox" Then

                        ' The runtime type name is NumericBox, but the class lives in a namespace
                        ' of the same name.
                        Dim nb As NumericBox.NumericBox = CType(ctrl, NumericBox.NumericBox)

                        ' This uses the same Multiline toggle as the TextBox Case Else, to force a
                        ' height of 23 on a single-line box.
                        nb.Multiline = True
                        nb.Size = New Size(nb.Size.Width, 23)
                        nb.Multiline = False

                        nb.BorderStyle = BorderStyle.FixedSingle
                        nb.ReadOnly = bolNoChange
                        ' Turns off the standard keyboard shortcuts such as Ctrl+V on this box.
                        nb.ShortcutsEnabled = False
                        ctrl.Font = New Font("Arial", 10, FontStyle.Regular)

                        ' _01 uses Arial 9 bold, while _02 and _04 use Arial 11 bold. _03 and any
                        ' other name keep the Arial 10 regular font set above.
                        Select Case Microsoft.VisualBasic.Left(ctrl.Name, 3)
                            Case "_01"
                                ctrl.Font = New Font("Arial", 9, FontStyle.Bold)
                            Case "_02"
                                ctrl.Font = New Font("Arial", 11, FontStyle.Bold)

                            Case "_03"

                            Case "_04"

                                ctrl.Font = New Font("Arial", 11, FontStyle.Bold)
                        End Select
                    End If

                    If TypeName(ctrl) = "RichTextBox" Then
                        Dim rb As RichTextBox = CType(ctrl, RichTextBox)
                        rb.BorderStyle = BorderStyle.FixedSingle
                        AddContextMenu(rb)

                        rb.ReadOnly = bolNoChange
                        rb.AutoWordSelection = False
                        rb.WordWrap = True
                        rb.AcceptsTab = True
                        rb.ScrollBars = RichTextBoxScrollBars.Vertical

                        ' A RichTextBox otherwise caps its text length; Integer.MaxValue lifts
                        ' that cap.
                        rb.MaxLength = Integer.MaxValue
                        'unbegrenzt
                        If String.IsNullOrEmpty(rb.Text) Then
                            ' The font is set only when the box is empty, so content loaded before
                            ' styling keeps its own formatting.
                            rb.Font = New Font("Arial", 10, FontStyle.Regular)
                        End If

                        ' Added on every styling pass regardless of bolSetEvent; a double-click
                        ' opens the editor form through subRTBDoubleClick.
                        AddHandler rb.DoubleClick, AddressOf subRTBDoubleClick

                    End If

                    If TypeName(ctrl) = "ComboBox" Then

                        Dim cbo As ComboBox = CType(ctrl, ComboBox)

                        With cbo

                            ' A combo box gets the shared empty menu only if it has neither kind
                            ' of context menu yet.
                            If .ContextMenu Is Nothing = True AndAlso .ContextMenuStrip Is Nothing = True Then
                                .ContextMenu = cmLeer
                            End If

                        End With

                        Select Case Microsoft.VisualBasic.Left(ctrl.Name, 3)

                            ' _05 skips sizing, font and the enabled state; the box still gets
                            ' black text, the menu check above and the focus handlers.
                            Case "_05" 'Kein Style
                            Case Else

                                ' With AutoSize off the height stays at 22. Editable styles
                                ' (DropDown, Simple) get Arial 10 with system drawing, and
                                ' DropDownList gets Arial 9.
                                cbo.Enabled = Not bolNoChange
                                cbo.AutoSize = False
                                cbo.Height = 22
                                If cbo.DropDownStyle = ComboBoxStyle.DropDown Or cbo.DropDownStyle = ComboBoxStyle.Simple Then
                                    cbo.Font = New Font("Arial", 10, FontStyle.Regular)
                                    cbo.FlatStyle = FlatStyle.System
                                Else
                                    cbo.Font = New Font("Arial", 9, FontStyle.Regular)
                                End If

                        End Select

                    End If

                    ' These are added regardless of bolSetEvent. subFarbeAn and subFarbeAus test
                    ' with TypeOf, which unlike TypeName also matches subclasses.
                    AddHandler ctrl.GotFocus, AddressOf subFarbeAn
                    AddHandler ctrl.Leave, AddressOf subFarbeAus

                Case "Label"

                    ' The label is decided in three steps: first a three-character prefix, then a
                    ' leading underscore, then the full name. For example, _07Info is black only,
                    ' lblTitel gets Tahoma 8 black, and lblBigFont gets the selection colour as
                    ' background with Tahoma 14.
                    Select Case Microsoft.VisualBasic.Left(ctrl.Name, 3)

                        Case "_01" 'Hilfetext in Tahoma, schwarz, 9er

                            ctrl.Font = New Font("Tahoma", 9, FontStyle.Regular)
                            ctrl.ForeColor = Color.Black

                        Case "_02", "05"

                            ctrl.ForeColor = Color.Black


                        Case "_06"

                            ctrl.ForeColor = Color.Black
                            ctrl.Font = New Font("Tahoma", 8, FontStyle.Regular)

                        Case Else

                            Select Case Microsoft.VisualBasic.Left(ctrl.Name, 1)

                                Case "_" 'Labels in Grundfarbe anzeigen

                                    ctrl.ForeColor = Color.Black

                                Case Else

                                    Select Case ctrl.Name.ToUpper

                                        ' The name is uppercased, and the comparison is
                                        ' case-insensitive anyway.
                                        Case "LBLGROSSSCHRIFT", "LBLBIGFONT"
                                            ctrl.BackColor = SelColor
                                            ctrl.Font = New Font("Tahoma", 14, FontStyle.Regular)
                                            ctrl.ForeColor = Color.Black

                                        Case Else

                                            ctrl.Font = New Font("Tahoma", 8, FontStyle.Regular)
                                            ctrl.ForeColor = Color.Black

                                    End Select

                            End Select
                    End Select


                Case "LinkLabel"

                    ctrl.Font = New Font("Tahoma", 8, FontStyle.Regular)
                    ctrl.ForeColor = Color.SteelBlue

                Case "GroupBox"

                    ctrl.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                    ctrl.ForeColor = Color.DarkBlue
                    ctrl.BackColor = BackColorStd

                Case "DataGridView"

                    Dim dg As DataGridView = CType(ctrl, DataGridView)
                    ' In read-only mode the whole grid is disabled, not only its cells.
                    dg.Enabled = Not bolNoChange

                    dg.BorderStyle = BorderStyle.Fixed3D
                    dg.BackgroundColor = BackColorStd

                    dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                    dg.DefaultCellStyle.ForeColor = Color.Black
                    dg.DefaultCellStyle.SelectionBackColor = SelColor
                    dg.DefaultCellStyle.SelectionForeColor = Color.Black

                    Dim f As Font = New Font("Arial", 9, FontStyle.Regular)
                    dg.DefaultCellStyle.Font = f

                    ' Header BackColor only shows because EnableHeadersVisualStyles is set to
                    ' False further down; otherwise the visual-style theme draws the headers.
                    dg.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                    ' Create a new font and apply it to all the column headers.
                    dg.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                    Dim fh As Font = New Font("Tahoma", 9, FontStyle.Regular)
                    dg.ColumnHeadersDefaultCellStyle.Font = fh
                    dg.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray

                    ' RGB packs red into the low byte, so 236 + 236*256 + 236*65536 = 15527148.
                    ' FromWin32 unpacks it again, and equal components make the byte order
                    ' irrelevant.
                    dg.AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromWin32(RGB(236, 236, 236))
                    dg.EnableHeadersVisualStyles = False

                Case "TabPage"

                    Dim tp As TabPage = CType(ctrl, TabPage)

                    ctrl.BackColor = BackColorStd
                    tp.BorderStyle = BorderStyle.None
                    tp.Padding = New Padding(3, 3, 3, 3)

                    If bolSetEvent Then
                        Dim st As TabPage = CType(ctrl, TabPage)
                    End If

                Case "TabControl"

                    Dim tb As TabControl = CType(ctrl, TabControl)
                    ' These two named tab controls stay on one tab row, and all others wrap their
                    ' tabs onto several rows.
                    If ctrl.Name = "tcFENBETOVersuch" Or ctrl.Name = "tcFilter" Then
                        tb.Multiline = False
                    Else
                        tb.Multiline = True
                    End If

                    tb.HotTrack = True

                    If bolSetEvent Then
                        ' Before any tab switch, change monitoring is turned off for the currently
                        ' active form.
                        AddHandler tb.Selecting, AddressOf subOff
                    End If

                Case "RadioButton"

                    Dim rdb As RadioButton = CType(ctrl, RadioButton)
                    ' Radio buttons are grey rather than black, unlike check boxes.
                    rdb.ForeColor = Color.Gray
                    rdb.Enabled = Not bolNoChange

                    If bolSetEvent Then
                        ' Every check change marks the active form as changed, without first
                        ' checking whether monitoring is on.
                        AddHandler rdb.CheckedChanged, AddressOf subModifiedRadioButton
                    End If

                Case "Button"

                    ctrl.ForeColor = Color.Black

                    ' The empty cases keep OK and cancel buttons enabled in read-only mode so the
                    ' form can still be left; every other button follows bolNoChange.
                    Select Case ctrl.Name
                        Case "btnOK"
                        Case "btnCancel"
                        Case "btnAbbrechen"

                        Case Else

                            ctrl.Enabled = Not bolNoChange
                    End Select

                Case "CheckBox"
                    ctrl.ForeColor = Color.Black
                    ctrl.Enabled = Not bolNoChange

                    If bolSetEvent Then
                        Dim ck As CheckBox = CType(ctrl, CheckBox)
                        AddHandler ck.CheckedChanged, AddressOf subModifiedCheckBox
                    End If

                Case "NumericUpDown"


                    Dim num As NumericUpDown = CType(ctrl, NumericUpDown)
                    num.Font = New Font("Arial", 10, FontStyle.Regular)
                    num.BorderStyle = BorderStyle.FixedSingle
                    num.Enabled = Not bolNoChange

                    If bolSetEvent Then
                        ' TextChanged fires on typing as well as on arrow steps, so both mark the
                        ' active form as changed.
                        AddHandler num.TextChanged, AddressOf subModifiedNumericUpDown
                    End If

                    AddHandler ctrl.GotFocus, AddressOf subFarbeAn
                    AddHandler ctrl.Leave, AddressOf subFarbeAus

                Case "SplitContainer"
                    Dim sc As SplitContainer = CType(ctrl, SplitContainer)
                    sc.BackColor = BackColorStd
                    sc.SplitterWidth = 3

                Case "ListBox"
                    Dim lst As ListBox = CType(ctrl, ListBox)
                    lst.Enabled = Not bolNoChange

                Case "DateTimePicker"
                    Dim dt As DateTimePicker = CType(ctrl, DateTimePicker)
                    dt.ForeColor = Color.Black
                    dt.Font = New Font("Tahoma", 9, FontStyle.Regular)
                    dt.Enabled = Not bolNoChange

                Case "ContextMenuStrip"
                    Dim cms As ContextMenuStrip = CType(ctrl, ContextMenuStrip)
                    cms.ImageScalingSize = New Size(16, 16)
                    cms.RenderMode = ToolStripRenderMode.System

                Case "Panel"
                    Dim pan As Panel = CType(ctrl, Panel)

                    ' Panel names pick one of three background colours, with the standard grey as
                    ' the fallback.
                    Select Case ctrl.Name

                        Case "panGrossschrift", "panBigFont" 'Steuerbereich
                            pan.BackColor = Color.LightSteelBlue

                        Case "panfuss", "panSteuerung"
                            pan.BackColor = InaktivColor

                        Case Else
                            pan.BackColor = BackColorStd

                    End Select

                Case "ToolStrip"
                    Dim tls As ToolStrip = CType(ctrl, ToolStrip)
                    tls.ImageScalingSize = New Size(16, 16)
                    tls.RenderMode = ToolStripRenderMode.System
                    tls.Enabled = Not bolNoChange

                Case "MenuStrip"
                    Dim mns As MenuStrip = CType(ctrl, MenuStrip)

                    mns.ImageScalingSize = New Size(16, 16)
                    mns.RenderMode = ToolStripRenderMode.System
                    mns.BackColor = Color.LightGray
                    mns.Enabled = Not bolNoChange

                Case "StatusStrip"
                    Dim mns As StatusStrip = CType(ctrl, StatusStrip)
                    mns.BackColor = Color.LightGray

                Case "OutBar"

                    Dim OutBar As sevSoft.OutBar = CType(ctrl, sevSoft.OutBar)
                    ' Each From and To pair gets the same colour, so every gradient of this bar is
                    ' drawn as a flat colour.
                    OutBar.BackColorFrom = Color.Gainsboro
                    OutBar.BackColorTo = Color.Gainsboro

                    OutBar.GroupBackColorFrom = InaktivColor
                    OutBar.GroupBackColorTo = InaktivColor
                    OutBar.GroupHoverColorFrom = SelColor
                    OutBar.GroupHoverColorTo = SelColor

                    OutBar.GroupSelectedColorFrom = SelColor
                    OutBar.GroupSelectedColorTo = SelColor
                    OutBar.GroupDownColorFrom = Color.AliceBlue
                    OutBar.GroupDownColorTo = Color.AliceBlue

                    OutBar.ItemBackColorCheckedFrom = SelColor
                    OutBar.ItemBackColorCheckedTo = SelColor
                    OutBar.ItemBackColorDownFrom = Color.AliceBlue
                    OutBar.ItemBackColorDownTo = Color.AliceBlue
                    OutBar.ItemBackColorHoverFrom = SelColor
                    OutBar.ItemBackColorHoverTo = SelColor


            End Select

        Catch ex As Exception
            ' An exception stops styling only this control. The loop in subControlStyle then
            ' carries on with the next sibling after the message box is closed.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Focus handler shared by all five input types: it gives the control a light tint while it has
    ''' focus.
    ''' </summary>
    Sub subFarbeAn(ByVal [sender] As Object, ByVal e As System.EventArgs)

        Dim gelb As Color = Color.FromArgb(246, 240, 237)

        If TypeOf [sender] Is TextBox Then
            ' Assigning the Object sender to a typed variable without CType relies on implicit
            ' narrowing conversion.
            Dim txt As TextBox = [sender]
            txt.BackColor = gelb

        ElseIf TypeOf [sender] Is ComboBox Then

            Dim cbo As ComboBox = [sender]
            cbo.BackColor = gelb

        ElseIf TypeOf [sender] Is RichTextBox Then

            Dim rtb As RichTextBox = [sender]
            rtb.BackColor = gelb

        ElseIf TypeOf [sender] Is NumericUpDown Then

            Dim num As NumericUpDown = [sender]
            num.BackColor = gelb

        ElseIf TypeOf [sender] Is NumericBox.NumericBox Then

            Dim nbox As NumericBox.NumericBox = [sender]
            nbox.BackColor = gelb

        End If

    End Sub
    ''' <summary>
    ''' Always resets to white, not to the colour the control had before it got focus.
    ''' </summary>
    Sub subFarbeAus(ByVal [sender] As Object, ByVal e As System.EventArgs)

        If TypeOf [sender] Is TextBox Then
            Dim txt As TextBox = [sender]
            txt.BackColor = Color.White

        ElseIf TypeOf [sender] Is ComboBox Then

            Dim cbo As ComboBox = [sender]
            cbo.BackColor = Color.White

        ElseIf TypeOf [sender] Is RichTextBox Then

            Dim rtb As RichTextBox = [sender]
            rtb.BackColor = Color.White

        ElseIf TypeOf [sender] Is NumericUpDown Then

            Dim num As NumericUpDown = [sender]
            num.BackColor = Color.White

        ElseIf TypeOf [sender] Is NumericBox.NumericBox Then

            Dim nbox As NumericBox.NumericBox = [sender]
            nbox.BackColor = Color.White

        End If

    End Sub

    Sub subModifiedTextBoxBase(ByVal [sender] As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Unlike the radio, check box and numeric handlers, this one marks the form as changed only
    ''' while monitoring is on for it.
    ''' </summary>
    Sub subModifiedComboboxBase(ByVal [sender] As Object, ByVal e As System.EventArgs)

        If modChangesMonitoring.fctChangesMonitoringGet(Form.ActiveForm) Then
            modChangesMonitoring.subChangesSet(Form.ActiveForm)
        End If

    End Sub

    Sub subModifiedRadioButton(ByVal [sender] As Object, ByVal e As System.EventArgs)
        modChangesMonitoring.subChangesSet(Form.ActiveForm)
    End Sub

    Sub subModifiedCheckBox(ByVal [sender] As Object, ByVal e As System.EventArgs)
        modChangesMonitoring.subChangesSet(Form.ActiveForm)
    End Sub

    Sub subModifiedNumericUpDown(ByVal [sender] As Object, ByVal e As System.EventArgs)

        modChangesMonitoring.subChangesSet(Form.ActiveForm)

    End Sub

    ''' <summary>
    ''' subClosedForm and subMonitoringOff act on the sender form. The other handlers act on
    ''' Form.ActiveForm, not on the sender, so they touch whichever window is active when the event fires.
    ''' </summary>
    Sub subClosedForm(ByVal [sender] As Object, ByVal e As System.EventArgs)
        ' The cast needs a Form sender, which holds because this handler is only attached to
        ' Form.Closed.
        modChangesMonitoring.subChangesDelete(CType([sender], Form))
    End Sub

    Sub subMonitoringOn(ByVal [sender] As Object, ByVal e As System.EventArgs)
        modChangesMonitoring.subChangesMonitoringOn(Form.ActiveForm)
    End Sub

    ''' <summary>
    ''' Does the same as subMonitoringOn.
    ''' </summary>
    Sub subOn(ByVal [sender] As Object, ByVal e As System.EventArgs)
        modChangesMonitoring.subChangesMonitoringOn(Form.ActiveForm)
    End Sub

    Sub subMonitoringOff(ByVal [sender] As Object, ByVal e As System.EventArgs)
        modChangesMonitoring.subChangesMonitoringOff(CType([sender], Form))
    End Sub

    ''' <summary>
    ''' The signature matches TabControl.Selecting, so it can be attached to that event.
    ''' </summary>
    Sub subOff(ByVal [sender] As Object, ByVal e As TabControlCancelEventArgs)
        modChangesMonitoring.subChangesMonitoringOff(Form.ActiveForm)
    End Sub

    Sub subRTBDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Only one editor may be open at a time; a second double-click while it is loaded does
            ' nothing.
            If modSteuerung.fctIstFormGeladen("frmRTBSng") = True Then Exit Sub

            Dim rt As RichTextBox = sender 'Übergabe des Wertes an Editor

            ' Using disposes the editor once the modal ShowDialog returns.
            Using frmtxt As New frmRTBSng() With {.RTBIntern = True}
            With frmtxt
                .RTB = rt
                ' A read-only box is handed over with the action DEL, and an editable one with
                ' EDIT.
                .RTBAktion = If(rt.ReadOnly, "DEL", "EDIT")
                .ShowDialog()
            End With
            End Using

        Catch ex As Exception
            ' Any failure while opening the editor shows a fixed message instead of the exception
            ' text.
            MessageBox.Show("Anzeige Editor nicht möglich", "Editorfehler")
        End Try
    End Sub

    Sub subAlleControls(ByVal ctrl As Control)

        Dim cl As Control
        For Each cl In ctrl.Controls
            If cl.Controls.Count > 0 Then
                Call subPrintCtrl(ctrl)
            End If
        Next
    End Sub

    Sub subPrintCtrl(ByVal ctrl As Control)
        Dim cl As Control
        For Each cl In ctrl.Controls
            If cl.Controls.Count > 0 Then
                Call subPrintCtrl(cl)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Gives the bound columns of a grid the type of their data field, as the .NET Framework does when
    ''' it binds; Mono leaves ValueType empty for columns it did not generate, and the filters read it.
    ''' </summary>
    Public Sub subSpaltentypen(ByVal dgv As DataGridView)
        ' DataSource must implement ITypedList, as a DataView or BindingSource does. Any other
        ' source throws here, and Nothing leads to a null reference.
        Dim props = CType(dgv.DataSource, System.ComponentModel.ITypedList).GetItemProperties(Nothing)
        For Each col As DataGridViewColumn In dgv.Columns
            ' The field lookup ignores case, so a column bound to preis finds the field Preis.
            Dim p = props.Find(col.DataPropertyName, True)
            ' Only empty types are filled, and only when a field matches, so designer-set types
            ' and unbound columns stay unchanged. For example, a column bound to a Decimal field
            ' gets ValueType Decimal.
            If col.ValueType Is Nothing AndAlso p IsNot Nothing Then col.ValueType = p.PropertyType
        Next
    End Sub

End Module
