' A TextBox that accepts only numeric input, shows it with digit grouping and a set number of
' decimals, and keeps the number as a Double in NumValue. When focus leaves, OnValidating calls
' CheckValue, which parses, reformats and colors the text, or offers through a Yes/No message box
' to reset it to 0. OnValidating then checks the range against MinimumValue and MaximumValue and
' cancels validation on failure, which keeps focus in the box. CheckValue hands the reset choice
' to OnValidating through varCheckTemp, so the two must run in that order. Key presses add
' shortcuts for help, moving on and starting a calculator.
Option Compare Text

Partial Public Class NumValueInput
    Inherits TextBox
    ''' <summary>
    ''' Cleared at the start of every CheckValue call and set only when the user answers Yes to the
    ''' reset question; OnValidating reads it right after CheckValue.
    ''' </summary>
    Dim varCheckTemp As Boolean

#Region " Vars "
    ''' <summary>
    ''' Number of decimals used by BuildFormatString; zero or a negative count gives no decimal
    ''' part.
    ''' </summary>
    Private varValueDecimale As Integer
    Private varValueNumValue As Double
    Private varValueExact As Boolean
    Private varValueToolTip As String
    Private varValueErrorColor As Color
    Private varValueNegativColor As Color
    Private varValueErrorMsg As String
    ''' <summary>
    ''' When False, CheckValue rejects any value whose sign is -1; when True (the constructor
    ''' default) negatives pass.
    ''' </summary>
    Private varValueNegativ As Boolean
    ''' <summary>
    ''' MinimumValue and MaximumValue are both 0 until set, and equal limits switch the range check
    ''' off.
    ''' </summary>
    Private varValueMinimum As Double
    Private varValueMaximum As Double
    Private varValueErrMinMaxMsg As String
    Private varValueErrNegativMsg As String
    Private varValueErrQuestMsg As String
    Private varValueErrMsgTitle As String
#End Region

#Region " Public properties "
    ''' <summary>
    ''' Maximum Value for Check
    ''' </summary>
    Public Property MaximumValue() As Double
        Get
            Return Me.varValueMaximum
        End Get
        Set(ByVal Value As Double)
            Me.varValueMaximum = Value
        End Set
    End Property

    ''' <summary> 
    ''' Minimum Value for Check
    ''' </summary>
    Public Property MinimumValue() As Double
        Get
            Return Me.varValueMinimum
        End Get
        Set(ByVal Value As Double)
            Me.varValueMinimum = Value
        End Set
    End Property

    ''' <summary>
    ''' Allow only Negativ Value input
    ''' </summary>
    Public Property NegativValue() As Boolean
        Get
            Return Me.varValueNegativ
        End Get
        Set(ByVal Value As Boolean)
            Me.varValueNegativ = Value
        End Set
    End Property

    ''' <summary>
    ''' Part of the Error Msg (Question)
    ''' </summary>
    Public Property ErrorMsgPart() As String
        Get
            Return Me.varValueErrQuestMsg
        End Get
        Set(ByVal Value As String)
            Me.varValueErrQuestMsg = Value
        End Set
    End Property

    ''' <summary>
    ''' Error Msg for not numeric value
    ''' </summary>
    Public Property ErrorMsg() As String
        Get
            Return Me.varValueErrorMsg
        End Get
        Set(ByVal Value As String)
            Me.varValueErrorMsg = Value
        End Set
    End Property

    ''' <summary>
    ''' Error Msg Title
    ''' </summary>
    Public Property ErrorMsgTitle() As String
        Get
            Return Me.varValueErrMsgTitle
        End Get
        Set(ByVal Value As String)
            Me.varValueErrMsgTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Error Msg for not allow Negativ Value
    ''' </summary>
    Public Property ErrorNegativMsg() As String
        Get
            Return Me.varValueErrNegativMsg
        End Get
        Set(ByVal Value As String)
            Me.varValueErrNegativMsg = Value
        End Set
    End Property

    ''' <summary>
    ''' Error Msg for not allow Value between Minimum- and Maximum-Value
    ''' </summary>
    Public Property ErrorMinMaxMsg() As String
        Get
            Return Me.varValueErrMinMaxMsg
        End Get
        Set(ByVal Value As String)
            Me.varValueErrMinMaxMsg = Value
        End Set
    End Property

    ''' <summary>
    ''' Color for Negativ Value
    ''' </summary>
    Public Property NegativColor() As Color
        Get
            Return Me.varValueNegativColor
        End Get
        Set(ByVal Value As Color)
            Me.varValueNegativColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Color for Error
    ''' </summary>
    Public Property ErrorColor() As Color
        Get
            Return Me.varValueErrorColor
        End Get
        Set(ByVal Value As Color)
            Me.varValueErrorColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimale digits
    ''' </summary>
    Public Property Decimale() As Integer
        Get
            Return Me.varValueDecimale
        End Get
        Set(ByVal Value As Integer)
            Me.varValueDecimale = Value
        End Set
    End Property

    ''' <summary>
    ''' ToolTip Text
    ''' </summary>
    Public Property ToolTip() As String
        Get
            Return Me.varValueToolTip
        End Get
        Set(ByVal Value As String)
            Me.varValueToolTip = Value
        End Set
    End Property

    ''' <summary>
    ''' Calculation Value 
    ''' </summary>
    Public Property NumValue() As Double
        Get
            Return Me.varValueNumValue
        End Get
        Set(ByVal Value As Double)
            Me.varValueNumValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Calculate with exact Value (Decimal - places)
    ''' </summary>
    Public Property CalculateExact() As Boolean
        Get
            Return Me.varValueExact
        End Get
        Set(ByVal Value As Boolean)
            Me.varValueExact = Value
        End Set
    End Property

#End Region

    ''' <summary>
    '''  TextBox for numeric inputs only
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Komponenten-Designer erforderlich.
        InitializeComponent()

        'Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        Me.varValueErrorColor = Color.Red
        Me.varValueNegativColor = Color.Red
        Me.varValueNumValue = 0
        ' The start text is a plain "0", not formatted until the first validation.
        Me.Text = "0"
        Me.TextAlign = HorizontalAlignment.Right
        ' Exact mode by default: NumValue keeps the typed precision, not the rounded display.
        Me.CalculateExact = True

        'Error-Msgs
        Me.varValueErrorMsg = "Input only numeric value!"
        Me.varValueNegativ = True
        Me.varValueToolTip = "Input numeric value"
        Me.varValueErrMinMaxMsg = "Value is not in allow range !"
        Me.varValueErrNegativMsg = "Negativ Value is not allow!"
        Me.varValueErrQuestMsg = "Continue (and set the value to 0)? "
        Me.varValueErrMsgTitle = "Input-Error"
    End Sub

    Public Function CheckValue() As Boolean
        Dim mCheckValue As Boolean
        Dim mErrorNegativ As Boolean = False
        Me.varCheckTemp = False

        'Numeric Check
        Dim mNumCheck As Boolean
        If IsNumeric(Me.Text) Then
            ' Zero passes here because only a sign of -1 is rejected; mErrorNegativ picks
            ' ErrorNegativMsg over ErrorMsg for the message.
            If Me.NegativValue = False Then
                'If Not Negativ 
                If Math.Sign(CDbl(Me.Text)) = -1 Then
                    mErrorNegativ = True
                    mNumCheck = False
                Else
                    mNumCheck = True
                End If
            Else
                mNumCheck = True
            End If
        Else
            mNumCheck = False
        End If

        'Value Check
        If mNumCheck = True Then
            'Vallue Numeric --> Into Value
            If Me.CalculateExact Then
                ' In exact mode the value is taken before rounding: Decimale 2 and text "3.14159"
                ' give NumValue 3.14159 while the box shows "3.14 ".
                Me.NumValue = CDbl(Me.Text)
            End If

            'Build formated Text
            Me.Text = Format(CDbl(Me.Text.Trim), Me.BuildFormatString)
            If Not Me.CalculateExact Then
                ' Outside exact mode the formatted text is parsed back, so NumValue equals the
                ' rounded display, 3.14 in the example above.
                Me.NumValue = CDbl(Me.Text)
            End If
            'If Text Negativ --> Negativ Color
            If Math.Sign(CDbl(Me.Text)) = -1 Then
                ' Sign is taken from the formatted text, so a value that rounds to zero is shown
                ' in the default color.
                Me.ForeColor = Me.varValueNegativColor
            Else
                Me.ForeColor = DefaultForeColor
            End If
            mCheckValue = True
        Else
            'Error - Msg
            If MsgBox(IIf(mErrorNegativ, Me.ErrorNegativMsg, Me.ErrorMsg) & vbLf & vbCr & Me.ErrorMsgPart, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, Me.ErrorMsgTitle) = MsgBoxResult.Yes Then
                'Value 0
                Me.Text = "0"
                ' Text is set to "0" first so NumValue becomes 0; it is then formatted, e.g. "0.00
                ' " with Decimale 2.
                Me.NumValue = CDbl(Me.Text)
                Me.Text = Format(CDbl(Me.Text), Me.BuildFormatString)

                ' After the reset the box keeps ErrorColor, marking the value as replaced rather
                ' than typed.
                Me.ForeColor = Me.varValueErrorColor
                ' Tells OnValidating that this 0 came from an accepted reset, so a range failure
                ' there is handled without a second message.
                Me.varCheckTemp = True
                mCheckValue = True
            Else
                ' Answering No returns False, and OnValidating then cancels, keeping focus in the
                ' box.
                Me.ForeColor = Me.varValueErrorColor
                mCheckValue = False
            End If
        End If
        Return mCheckValue
    End Function

    ''' <summary>
    ''' Create String for Format with Decimale
    ''' </summary>
    Private Function BuildFormatString() As String
        ' Builds the mask "##,##0" plus a decimal part and a literal space: Decimale 3 gives
        ' "##,##0.000 ", Decimale 0 gives "##,##0" followed by two spaces.
        Dim mDecimale As String = ""

        'Decimale
        If Me.Decimale > 0 Then
            mDecimale = "."
            For intCounter As Integer = 0 To Me.Decimale - 1
                mDecimale += "0"
            Next
        Else
            mDecimale = " "
        End If

        mDecimale += " "

        Return "##,##0" & mDecimale
    End Function

    ''' <summary>
    ''' Runs CheckValue, then the range check, then sets e.Cancel before raising the base Validating
    ''' event, so outside handlers see the result.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim mEingabe, mCheckValue As Boolean

        'Check Numeric Value 
        mEingabe = Me.CheckValue
        mCheckValue = mEingabe

        'Check Value between min and max
        If mEingabe = True Then
            ' Equal limits skip the check entirely, including the default 0/0.
            If Me.MinimumValue <> Me.MaximumValue Then
                ' Both limits are inclusive; only values strictly outside them fail.
                If Me.NumValue > Me.MaximumValue Or Me.NumValue < Me.MinimumValue Then
                    If Me.varCheckTemp = True Then
                        ' After an accepted reset to 0 outside the range, the value moves to
                        ' MinimumValue with no message; the Double goes into Text by plain
                        ' conversion, not BuildFormatString, so Minimum 5 with Decimale 2 shows
                        ' "5", not "5.00 ".
                        Me.Text = Me.MinimumValue
                        Me.NumValue = Me.MinimumValue
                    Else
                        'Error - Msg
                        MsgBox(Me.ErrorMinMaxMsg, MsgBoxStyle.Critical, Me.ErrorMsgTitle)
                        ' A range failure from typed input cancels validation even though
                        ' CheckValue succeeded.
                        mCheckValue = False
                    End If
                End If
            End If
        End If

        'Cancel If Toxt not checkt
        e.Cancel = Not mCheckValue

        ' Repaints so the new text and ForeColor show at once.
        Me.Refresh()

        MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case "?"c
                Me.Info()
                ' Marked handled so the "?" is not typed into the box.
                e.Handled = True
            Case ControlChars.Cr
                ' Sending Tab moves focus to the next control, which runs OnValidating on this
                ' box.
                SendKeys.Send("{TAB}")
            Case "="c
                ' Shell starts the calculator and returns its task id, which AppActivate uses to
                ' bring its window forward.
                Dim intTaskId As Integer = Shell("CALC.EXE", AppWinStyle.NormalFocus)
                Try
                    ' An ArgumentException here, raised when no window with that id is found, is
                    ' caught and ignored, so the key press still completes.
                    AppActivate(intTaskId)
                Catch ex As ArgumentException
                End Try
                ' Keeps "=" out of the text.
                e.Handled = True
        End Select
        ' e.Handled is not set for Enter, so it still reaches the base TextBox.
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>
    ''' Shows a fixed information box about the control; it reads no state.
    ''' </summary>
    Public Sub Info()
        MsgBox("TextBox-Class for numeric inputs only." & vbCrLf & _
                "This Inputbox accept only numeric Values." & vbCrLf & vbCrLf & "(c) by J.Muster", MsgBoxStyle.Information, "Info")
    End Sub

End Class
