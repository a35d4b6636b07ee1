' A TextBox that accepts numeric input only, reformats it with digit grouping and a fixed number
' of decimals, and keeps the parsed number in NumValue. OnKeyPress filters keystrokes as they are
' typed. When focus leaves, OnValidating calls CheckValue, which either parses and formats the
' text or asks whether to reset it to zero, and then applies the minimum/maximum check.
' varCheckTemp passes the outcome of that reset question from CheckValue to OnValidating, so the
' two must run in that order within one validation.
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Windows.Forms


Public Class NumericBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' Set to True only when the user accepted the reset to zero in CheckValue; OnValidating then
    ''' silently replaces an out-of-range value with MinimumValue instead of showing the range
    ''' error.
    ''' </summary>
    Dim varCheckTemp As Boolean
    Dim varValueDecimale As Int32
    Dim varValueNumValue As Double
    Dim varValueExact As Boolean
    Dim varValueToolTip As String
    Dim varValueErrorColor As System.Drawing.Color
    Dim varValueNegativColor As System.Drawing.Color
    Dim varValueErrorMsg As String
    Dim varValueNegativ As Boolean
    Dim varValueMinimum As Double
    Dim varValueMaximum As Double
    Dim varValueErrMinMaxMsg As String
    Dim varValueErrNegativMsg As String
    Dim varValueErrQuestMsg As String
    Dim varValueErrMsgTitle As String


    Public Property MaximumValue() As Double
        Get
            Return varValueMaximum
        End Get
        Set(ByVal Value As Double)
            varValueMaximum = Value
        End Set
    End Property
    Public Property MinimumValue() As Double
        Get
            Return varValueMinimum
        End Get
        Set(ByVal Value As Double)
            varValueMinimum = Value
        End Set
    End Property

    Public Property NegativValue() As Boolean
        Get
            Return varValueNegativ
        End Get
        Set(ByVal Value As Boolean)
            varValueNegativ = Value
        End Set
    End Property

    Public Property ErrorMsgPart() As String
        Get
            Return varValueErrQuestMsg
        End Get

        Set(ByVal Value As String)
            varValueErrQuestMsg = Value
        End Set
    End Property

    Public Property ErrorMsg() As String
        Get
            Return varValueErrorMsg
        End Get

        Set(ByVal Value As String)
            varValueErrorMsg = Value
        End Set
    End Property

    Public Property ErrorMsgTitle() As String
        Get
            Return varValueErrMsgTitle
        End Get

        Set(ByVal Value As String)
            varValueErrMsgTitle = Value
        End Set
    End Property

    Public Property ErrorNegativMsg() As String
        Get
            Return varValueErrNegativMsg
        End Get

        Set(ByVal Value As String)
            varValueErrNegativMsg = Value
        End Set
    End Property

    Public Property ErrorMinMaxMsg() As String
        Get
            Return varValueErrMinMaxMsg
        End Get

        Set(ByVal Value As String)
            varValueErrMinMaxMsg = Value
        End Set
    End Property

    Public Property NegativColor() As System.Drawing.Color
        Get
            Return varValueNegativColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            varValueNegativColor = Value
        End Set
    End Property

    Public Property ErrorColor() As System.Drawing.Color
        Get
            Return varValueErrorColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            varValueErrorColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Number of zeros BuildFormatString puts after the decimal point; zero or a negative value
    ''' gives no decimal part.
    ''' </summary>
    Public Property Decimale() As Int32
        Get
            Return varValueDecimale
        End Get
        Set(ByVal Value As Int32)
            varValueDecimale = Value
        End Set
    End Property

    Public Property ToolTip() As String
        Get
            Return varValueToolTip
        End Get
        Set(ByVal Value As String)
            varValueToolTip = Value
        End Set
    End Property

    Public Property NumValue() As Double
        Get
            Return varValueNumValue
        End Get
        Set(ByVal Value As Double)
            varValueNumValue = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, NumValue keeps the full parsed input before Format rounds it; otherwise NumValue
    ''' is re-parsed from the formatted text. For example, with Decimale 2 and input 3.14159, it
    ''' holds 3.14159 or 3.14 respectively.
    ''' </summary>
    Public Property CalculateExact() As Boolean
        Get
            Return varValueExact
        End Get
        Set(ByVal Value As Boolean)
            varValueExact = Value
        End Set
    End Property


    Public Function CheckValue() As Boolean
        Dim varTemp As Boolean = False
        Dim varTempCheckValue As Boolean

        varCheckTemp = False


        ' The input is accepted if it parses as a number and is non-negative, unless NegativValue
        ' allows negatives. varTemp marks a rejection caused only by the sign, so the
        ' negative-specific message is chosen below.
        If IsNumeric(Text) Then
            If Not NegativValue Then
                If Math.Sign(CDbl(Text)) = -1 Then
                    varTemp = True
                    varTempCheckValue = False
                Else
                    varTempCheckValue = True
                End If
            Else
                varTempCheckValue = True
            End If
        Else
            varTempCheckValue = False
        End If


        If varTempCheckValue Then
            If CalculateExact Then
                NumValue = CDbl(Text)
            End If

            ' Format appends the trailing spaces from BuildFormatString and uses the current
            ' culture's separators; the following CDbl parses this formatted text back.
            Text = Format((CDbl(Text.Trim())), BuildFormatString)

            If Not CalculateExact Then
                NumValue = CDbl(Text)
            End If

            ' The sign is taken from the formatted text, so a small negative value that rounds to
            ' zero is shown in the default color.
            If Math.Sign(CDbl(Text)) = -1 Then
                ForeColor = varValueNegativColor
            Else
                ForeColor = DefaultForeColor
            End If

            Return True
        Else
            ' The message is either ErrorNegativMsg or ErrorMsg, followed by ErrorMsgPart on a new
            ' line. Answering No leaves the text unchanged and returns False, so OnValidating
            ' cancels the focus change.
            If MsgBox(IIf(varTemp = True, ErrorNegativMsg, ErrorMsg) & vbLf & vbCr & ErrorMsgPart, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, ErrorMsgTitle) = MsgBoxResult.Yes Then

                Text = "0"
                NumValue = CDbl(Text)

                Text = Format((CDbl(Text)), BuildFormatString)

                ForeColor = varValueErrorColor

                ' Records that the text was reset for OnValidating's range check.
                varCheckTemp = True
                Return True
            Else
                ForeColor = varValueErrorColor
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' For example, Decimale 2 gives "##,##0.00 " and Decimale 0 gives "##,##0  ". The literal
    ''' spaces are copied into the formatted output.
    ''' </summary>
    Private Function BuildFormatString() As String
        Dim unc As Integer
        Dim help As String = ""

        If Decimale > 0 Then
            help = "."
            For unc = 0 To Decimale - 1
                help = help & "0"
            Next
        Else
            help = " "
        End If

        help = help & " "

        BuildFormatString = "##,##0" & help
    End Function

    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        Dim varCheckValue As Boolean = CheckValue()

        If varCheckValue Then
            ' If MinimumValue equals MaximumValue, for instance both left at 0, the range check is
            ' skipped entirely.
            If MinimumValue <> MaximumValue Then
                If NumValue > MaximumValue Or NumValue < MinimumValue Then
                    If varCheckTemp Then
                        ' CStr writes MinimumValue without the grouping/decimal format applied
                        ' elsewhere.
                        Text = CStr(MinimumValue)
                        NumValue = MinimumValue
                    Else
                        MsgBox(ErrorMinMaxMsg, MsgBoxStyle.Critical, ErrorMsgTitle)
                        varCheckValue = False
                    End If
                End If
            End If
        End If
        ' Cancelling keeps focus in the box until a valid value is entered or the reset is
        ' accepted.
        e.Cancel = Not varCheckValue
        Refresh()

        MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim x As Integer
        Dim a As Integer

        ' Digits (48–57), backspace (8) and comma (44) pass through. Minus (45) passes only when
        ' NegativValue is set. Period (46) is rewritten to a comma, and every other character is
        ' suppressed.
        a = Asc(e.KeyChar)
        If a >= 48 And a <= 57 Then
        ElseIf a = 8 Then
        ElseIf a = 44 Then
        ElseIf a = 45 Then
            If varValueNegativ = True Then
            Else
                e.Handled = True
            End If
        ElseIf a = 46 Then
            e.KeyChar = ","c
        Else
            e.Handled = True
        End If

        ' These keys were already marked Handled above, so they never reach the text but still
        ' trigger their actions. Enter sends a Tab, which moves focus and therefore starts
        ' validation.
        Select Case e.KeyChar
            Case "?"c
                Info()
            Case ControlChars.Cr
                SendKeys.Send("{TAB}")
            Case "="c
                ' Starts the system calculator and tries to bring it to the front; an
                ' ArgumentException from AppActivate is ignored.
                x = Shell("CALC.EXE", AppWinStyle.NormalFocus)
                Try
                    AppActivate(x)
                Catch ex As ArgumentException
                End Try
        End Select

        ' Called last so KeyPress handlers see the rewritten KeyChar and the Handled flag.
        MyBase.OnKeyPress(e)

    End Sub

    ''' <summary>
    ''' Shows a fixed information box; it is also reached by typing "?" in the box.
    ''' </summary>
    Public Sub Info()
        MsgBox("TextBox-Class for numeric inputs only." & vbCrLf & "This Inputbox accept only numeric Values." & vbCrLf & vbCrLf & "(c) by F.Velvoza", MsgBoxStyle.Information, "Info")
    End Sub

End Class
