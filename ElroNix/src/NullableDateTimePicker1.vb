' Extends the date-time picker so it can hold and show an empty value. The base control stays in
' Custom format, and the _isNull flag decides what goes into the base CustomFormat. While a date
' is held, that is a pattern built from Format and the current culture; while empty, it is the
' quoted NullText. Setting Value to Nothing or DBNull, or pressing Delete with the default
' DateTimeNullValue, empties the control. Assigning a date, or either of two picker notifications,
' leaves the empty state and reapplies the pattern.
Option Compare Text

Imports System.Globalization

Public Class NullableDateTimePicker1
    Inherits System.Windows.Forms.DateTimePicker
#Region "-=[ Exposed ]=-"
#Region "Properties"
    Public Property NullText() As String
        Get
            Return Me._nullText
        End Get
        Set(ByVal Value As String)
            Me._nullText = Value
        End Set
    End Property
    ''' <summary>
    ''' Only stores the pattern, which reaches the base control when SetFormat next runs with Format
    ''' set to Custom, so changing it alone does not redraw the current text.
    ''' </summary>
    Public Property CustomFormat() As String
        Get
            Return Me._customFormat
        End Get
        Set(ByVal Value As String)
            Me._customFormat = Value
        End Set
    End Property
    Public Overloads Property Format() As DateTimePickerFormat
        Get
            Return Me._format
        End Get
        Set(ByVal Value As DateTimePickerFormat)
            Me._format = Value
            ' While empty the pattern is only stored; SetToDateTimeValue applies it when a date is
            ' next set.
            If Not Me._isNull Then
                Me.SetFormat()
            End If
            Me.OnFormatChanged(System.EventArgs.Empty)
        End Set
    End Property
    Public Overloads Property Value() As Object
        Get
            ' Returns Nothing, although the base control still holds the last date it showed.
            If Me._isNull Then
                Return Nothing
            End If
            Return MyBase.Value
        End Get
        Set(ByVal Value As Object)
            If Value Is Nothing OrElse Value Is System.DBNull.Value Then
                Me.SetToNullValue()
            Else
                ' The format is restored before the date is assigned, so the new date is not drawn
                ' with the null text; CDate throws for values it cannot convert.
                Me.SetToDateTimeValue()
                MyBase.Value = CDate(Value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The value Delete assigns: the DBNull default makes Delete empty the control, while a date
    ''' stored here would make Delete reset to that date.
    ''' </summary>
    Public Property DateTimeNullValue() As Object
        Get
            Return Me._dateTimeNullValue
        End Get
        Set(ByVal Value As Object)
            Me._dateTimeNullValue = Value
        End Set
    End Property
#End Region
#Region "-=[ Events ]=-"
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            ' ValueChanged is raised here even when the control was already empty.
            Me.Value = Me._dateTimeNullValue
            Me.OnValueChanged(System.EventArgs.Empty)
        End If
        MyBase.OnKeyDown(e)
    End Sub
#End Region
#End Region

#Region "-=[ Implementation ]=-"
#Region "Fields"
    Dim _nullText As String = "empty"
    Dim _customFormat As String
    Dim _format As DateTimePickerFormat = DateTimePickerFormat.Long
    Dim _dateTimeNullValue As Object = System.DBNull.Value
    Dim _isNull As Boolean = False
#End Region
#Region "Methods"
    Public Sub New()
        ' Custom format is needed because both the date patterns and the null text are shown
        ' through the base CustomFormat.
        MyBase.New()
        'init
        MyBase.Format = DateTimePickerFormat.Custom
    End Sub
    Private Property FormatAsString() As String
        Get
            Return Me._formatAsString
        End Get
        Set(ByVal Value As String)
            Me._formatAsString = Value
            MyBase.CustomFormat = Value
        End Set
    End Property
    Dim _formatAsString As String
    ''' <summary>
    ''' Maps Format to a current-culture pattern, e.g. Short under en-US gives M/d/yyyy; Custom
    ''' passes the stored CustomFormat through unchanged.
    ''' </summary>
    Private Sub SetFormat()
        Dim ci As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Dim dtf As System.Globalization.DateTimeFormatInfo = ci.DateTimeFormat
        Select Case Me._format
            Case DateTimePickerFormat.Long
                Me.FormatAsString = dtf.LongDatePattern
            Case DateTimePickerFormat.Short
                Me.FormatAsString = dtf.ShortDatePattern
            Case DateTimePickerFormat.Time
                Me.FormatAsString = dtf.ShortTimePattern
            Case DateTimePickerFormat.Custom
                Me.FormatAsString = Me.CustomFormat
        End Select
    End Sub
    Private Sub SetToDateTimeValue()
        'do something only if the control currently contains the null value...
        If Me._isNull Then
            Me.SetFormat()
            Me._isNull = False
            MyBase.OnValueChanged(New System.EventArgs)
        End If
    End Sub
    Private Sub SetToNullValue()
        Me._isNull = True
        ' Single quotes make the format treat the text as a literal, and a Nothing or empty text
        ' gives one space so the field looks blank; _formatAsString keeps the last date pattern.
        MyBase.CustomFormat = If(Me._nullText Is Nothing OrElse Me._nullText Is String.Empty, " ", "'" & Me._nullText & "'")
    End Sub
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_NOTIFY As Integer = &H4E
        Dim nmh As NMHDR
        If (m.Msg = WM_NOTIFY) Then
            nmh = CType(m.GetLParam(GetType(NMHDR)), NMHDR)
            ' For either of these two notification codes the empty state is left before the base
            ' handles the message.
            If (nmh.Code = -746 OrElse nmh.Code = -722) Then
                ' Explicilty set the custom format.   
                Me.SetToDateTimeValue()
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Structure NMHDR
        Public HwndFrom As IntPtr
        Public IdFrom As IntPtr
        Public Code As Integer
    End Structure
#End Region
#End Region
End Class
