' A TextBox that accepts only date input. The key handlers let through digits, dots and backspace.
' Enter and validation reformat valid text through DateValue, and Delete resets the box to a
' placeholder. The private IsNull flag is the shared state: while it is set, the text shows
' NullText, Value returns Nothing, and DBValue maps that to DBNull for data binding. An
' ErrorProvider marks unparseable text during validation, and every text change raises
' ValueChanged with a flag saying whether the text parses. Ctrl+C and a context-menu copy item
' keep working even when ReadOnly is set.
Option Compare Text
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.TextBox))> _
Public Class DateTextbox
    Inherits System.Windows.Forms.TextBox
#Region "Globale Variablen"
    ''' <summary>
    ''' Placeholder text shown while the box is in the null state; it must be assigned before IsNull
    ''' is first set, because setting IsNull copies it into Text.
    ''' </summary>
    Private m_NullText As String
    Private m_Readonly As Boolean
    Private m_IsNull As Boolean
    Private WithEvents m_MenuItem As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One ErrorProvider for this control alone; an empty error string hides its icon, and every
    ''' validation clears it first.
    ''' </summary>
    Private m_EP As New System.Windows.Forms.ErrorProvider
    Private m_ErrorText As String = "Das eingegebene Datum ist ungültig !!!"
#End Region
#Region "Kostruktor"
    Public Sub New()
        m_EP.SetIconAlignment(Me, System.Windows.Forms.ErrorIconAlignment.MiddleRight)
        m_EP.SetError(Me, "")
        ' Ten characters fit the full dd.MM.yyyy form.
        MaxLength = 10
        m_NullText = "<Kein Datum>"
        m_Readonly = False
        ' Goes through the IsNull property rather than the field, so the box starts out showing
        ' NullText.
        IsNull = True
        ' Replaces the default TextBox menu, so the copy item is the only entry.
        ContextMenu = New System.Windows.Forms.ContextMenu()
        m_MenuItem = New System.Windows.Forms.MenuItem
        With m_MenuItem
            .Text = "&Kopieren"
            .Shortcut = System.Windows.Forms.Shortcut.CtrlC
            .ShowShortcut = True
        End With
        AddHandler m_MenuItem.Click, AddressOf OnClickCopy
        ContextMenu.MenuItems.Add(0, m_MenuItem)
    End Sub
    Private Sub OnClickCopy()
        ' Clipboard.SetText throws on an empty string, so an empty box only clears the clipboard.
        System.Windows.Forms.Clipboard.Clear()
        If Not String.IsNullOrEmpty(Text) Then
            System.Windows.Forms.Clipboard.SetText(Text)
        End If
    End Sub
#End Region
#Region "Überschriebene Methoden, Events und Properties"
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        MyBase.OnKeyPress(e)
        ' Select Case True takes the first case that is true. The Ctrl+C character (Chr(3)) is
        ' tested before ReadOnly so copying still works in read-only mode.
        Select Case True

            Case e.KeyChar = Chr(3)
                e.Handled = False

            Case [ReadOnly] = True
                e.Handled = True

            Case e.KeyChar >= "0" And e.KeyChar <= "9", e.KeyChar = ".", e.KeyChar = vbBack
                ' In the null state the placeholder is selected first, so the typed key replaces
                ' it. For example, pressing 1 on a box showing "<Kein Datum>" leaves "1".
                If m_IsNull = True Then SelectAll()
                m_IsNull = False
                e.Handled = False

            Case e.KeyChar = vbCr
                ' Enter validates and normalizes the text at once; the keystroke is marked handled
                ' so no carriage return is inserted.
                ValidateTextboxEntry()
                SelectAll()
                e.Handled = True

            Case Else
                ' Letters, slashes and every other character are discarded.
                e.Handled = True
        End Select
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        Select Case True
            Case e.Control = True And e.KeyCode = System.Windows.Forms.Keys.C
                e.Handled = False

            Case [ReadOnly] = True
                e.Handled = True

            ' Delete resets the whole box to the null state instead of removing one character;
            ' marking it handled stops the base control from deleting as well. Keys matched by no
            ' case pass through unchanged.
            Case e.KeyCode = System.Windows.Forms.Keys.Delete
                IsNull = True
                e.Handled = True
        End Select
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        ' Cancelling keeps the focus in the box while the text does not parse as a date.
        e.Cancel = Not ValidateTextboxEntry()
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        SelectAll()
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        ' Raised on every text change, including the switch to NullText. Because m_IsNull is set
        ' before Text is changed, the event's Value is Nothing in that case.
        RaiseEvent ValueChanged(Me, New DateTextboxEventArgs(IsDate(Me.Text), Value))
    End Sub

    <System.ComponentModel.Category("DateTextbox"), System.ComponentModel.Description("Datumswert der Eingabe im Format dd.MM.yyyy. Bei ungültigem Datum oder gelöschtem Datum wird SBNULL.VALUE zurückgegen.")> _
    Public Property DBValue() As Object

        Get
            ' Nothing for a Date is Date.MinValue, so both the null state and unparseable text map
            ' to DBNull.
            If Me.Value = Nothing Then
                Return System.DBNull.Value
            End If
            Return Me.Value
        End Get

        Set(ByVal Value As Object)
            If Value Is System.DBNull.Value Then
                Me.Value = Nothing
            Else
                ' Values that cannot be converted to Date throw on this conversion.
                Me.Value = CType(Value, Date)
            End If
        End Set

    End Property

    <System.ComponentModel.Description("Datumswert der Eingabe im Format dd.MM.yyyy. Bei ungültigem Datum oder gelöschtem datum wird NOTHING zurückgegen."), System.ComponentModel.Category("DateTextbox")> _
    Public Property Value() As Date
        Get
            Select Case True
                ' IsNull is checked first so the placeholder text is never parsed.
                Case IsNull = True
                    Return Nothing
                Case IsDate(Me.Text) = False
                    Return Nothing
                Case Else
                    ' DateValue parses under the current culture; .Date drops any time part.
                    Return DateValue(Me.Text).Date
            End Select
        End Get
        Set(ByVal Value As Date)
            ' Assigning Date.MinValue (Nothing) enters the null state; any other date is written
            ' in the culture's short date pattern ("d").
            If Value = CType(Nothing, Date) Then
                IsNull = True
            Else
                IsNull = False
                Text = Value.ToString("d")
            End If
        End Set

    End Property

    <System.ComponentModel.Description("Gibt an, ob Eingaben erlaubt sind, oder verworfen werden. <Strg><C> (Clipborad-Copy) ist davon ausgenommen und steht immer zur Verfügung."), System.ComponentModel.Category("DateTextbox")> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return m_Readonly
        End Get
        Set(ByVal Value As Boolean)
            m_Readonly = Value
        End Set
    End Property

    <System.ComponentModel.Description("Der Text, der bei Value=Nothing oder Value=DBnull.value anezeigt wird."), System.ComponentModel.Category("DateTextbox")> _
    Public Property NullText() As String
        Get
            Return m_NullText
        End Get
        Set(ByVal Value As String)
            m_NullText = Value
            ' The displayed text is swapped only in the null state, so a date already entered is
            ' kept.
            If m_IsNull = True Then Me.Text = m_NullText
        End Set
    End Property

    <System.ComponentModel.Description("Der Text, der bei ungültigem Datum zur Zeit der Validierung im Errorprovider angezeigt wird."), System.ComponentModel.Category("DateTextbox")> _
    Public Property ErrorText() As String
        Get
            Return m_ErrorText
        End Get
        Set(ByVal Value As String)
            m_ErrorText = Value
        End Set
    End Property

#End Region
#Region "private Funktionen"
    ''' <summary>
    ''' Returns True for the null state or a valid date. An invalid date sets the error text and
    ''' leaves the Select without a Return, so the function yields its default False.
    ''' </summary>
    Private Function ValidateTextboxEntry() As Boolean
        m_EP.SetError(Me, "")
        Select Case True
            Case IsNull = True
                Return True
            Case IsDate(Text) = False
                m_EP.SetError(Me, m_ErrorText)
            Case Else
                ' Rewriting through DateValue normalizes short entries, such as a single-digit day
                ' or a two-digit year, into the full short date form.
                Me.Text = CStr(DateValue(Me.Text))
                Return True
        End Select
    End Function

    Private Property IsNull() As Boolean
        Get
            Return m_IsNull
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True rewrites the text to NullText and selects it for overwriting; setting
            ' False leaves the current text as it is.
            m_IsNull = Value
            If m_IsNull = True Then
                Me.Text = NullText
                Me.SelectionStart = 0
                Me.SelectAll()
            End If
        End Set
    End Property

#End Region

#Region "Customized Event-Handling"
    ''' <summary>
    ''' An immutable snapshot passed with ValueChanged, holding the parse result and the date read
    ''' from Value when it was raised.
    ''' </summary>
    Public Class DateTextboxEventArgs
        Private m_IsValid As Boolean
        Private m_Value As Date

        ''' <summary>
        ''' Standard-Konstruktor zur Inistallisation eines EventPar-Objektes
        ''' </summary>
        Public Sub New(ByVal f_IsValid As Boolean, ByVal f_Value As Date)
            m_IsValid = f_IsValid
            m_Value = f_Value
        End Sub

        Public ReadOnly Property IsValid() As Boolean
            Get
                Return m_IsValid
            End Get
        End Property

        Public ReadOnly Property Value() As Date
            Get
                Return m_Value
            End Get
        End Property
    End Class

    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As DateTextboxEventArgs)
    <System.ComponentModel.Description("Wird bei jeder Änderung des Textboxinhaltes ausgelöst."), System.ComponentModel.Category("DateTextbox")> _
    Public Event ValueChanged As ValueChangedEventHandler

#End Region
End Class
