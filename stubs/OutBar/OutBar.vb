' Stand-in for the sevSoft OutBar navigation bar, which can't be had here. A small owner-drawn
' control with only the members that ElroNix (frmDataCenter, modStyleAndEvents) uses, written
' from those callers. It shows the group headers and the items of the open group; a click on a
' header opens that group, a click on an enabled item checks it and raises ItemClick with the
' group's and the item's key. Colours, sizes and styles are plain properties, drawn plainly.
Imports System.Drawing.Drawing2D

Public Class OutBar
    Inherits UserControl

    Public Event ItemClick As EventHandler(Of ItemClickEventArgs)

    Private ReadOnly _groups As ItemCollection(Of GroupItem)
    Private ReadOnly _tip As New ToolTip()
    Private _group As Integer = 1
    Private _startUp As Integer = 1
    Private _update As Integer
    Private _scroll As Integer
    Private _hover, _down As Object

    Public Sub New()
        _groups = New ItemCollection(Of GroupItem)(Me)
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Public ReadOnly Property GroupItems As ItemCollection(Of GroupItem)
        Get
            Return _groups
        End Get
    End Property

    ''' <summary>The open group, counted from 1.</summary>
    Public Property Group As Integer
        Get
            Return _group
        End Get
        Set(value As Integer)
            _group = value
            _scroll = 0
            Changed()
        End Set
    End Property

    ''' <summary>The group open at start, counted from 1; setting it opens that group.</summary>
    Public Property GroupStartUp As Integer
        Get
            Return _startUp
        End Get
        Set(value As Integer)
            _startUp = value
            Group = value
        End Set
    End Property

    Public Property ToolTipIsBalloon As Boolean
        Get
            Return _tip.IsBalloon
        End Get
        Set(value As Boolean)
            _tip.IsBalloon = value
        End Set
    End Property

    Public Property LoadDefaults As Boolean
    Public Property ItemSize As New Size(52, 52)
    Public Property ItemDistance As Integer
    Public Property ItemBorderStyle As MenuItem.BorderStyle
    Public Property ItemForeColorDisabled As Color = SystemColors.GrayText
    Public Property GroupHeight As Integer = 28
    Public Property GroupFont As Font
    Public Property GroupBorderColor As Color = SystemColors.ControlDark
    Public Property GroupTextAlignment As GroupItem.TextAlignment
    Public Property BackColorFrom As Color = SystemColors.Control
    Public Property BackColorTo As Color = SystemColors.Control
    Public Property GroupBackColorFrom As Color = SystemColors.ControlLight
    Public Property GroupBackColorTo As Color = SystemColors.ControlLight
    Public Property GroupHoverColorFrom As Color = SystemColors.ControlLightLight
    Public Property GroupHoverColorTo As Color = SystemColors.ControlLightLight
    Public Property GroupSelectedColorFrom As Color = SystemColors.Window
    Public Property GroupSelectedColorTo As Color = SystemColors.Window
    Public Property GroupDownColorFrom As Color = SystemColors.ControlDark
    Public Property GroupDownColorTo As Color = SystemColors.ControlDark
    Public Property ItemBackColorCheckedFrom As Color = SystemColors.Window
    Public Property ItemBackColorCheckedTo As Color = SystemColors.Window
    Public Property ItemBackColorDownFrom As Color = SystemColors.ControlDark
    Public Property ItemBackColorDownTo As Color = SystemColors.ControlDark
    Public Property ItemBackColorHoverFrom As Color = SystemColors.ControlLightLight
    Public Property ItemBackColorHoverTo As Color = SystemColors.ControlLightLight

    ''' <summary>Holds repainting back until EndUpdate, while many items are added.</summary>
    Public Sub BeginUpdate()
        _update += 1
    End Sub

    Public Sub EndUpdate()
        _update = Math.Max(0, _update - 1)
        Changed()
    End Sub

    Friend Sub Changed()
        If _update = 0 Then Invalidate()
    End Sub

    Private Function OpenIndex() As Integer
        Return Math.Min(Math.Max(_group, 1), _groups.Count) - 1
    End Function

    Private Function RowHeight(g As GroupItem) As Integer
        Return If(g.ItemDisplayStyle = GroupItem.DisplayStyle.List, 0, ItemSize.Height) + Font.Height + 6
    End Function

    ' Between the headers up to the open group (at the top) and the others (at the bottom).
    Private Function ItemArea() As Rectangle
        Dim open = OpenIndex()
        Return Rectangle.FromLTRB(0, (open + 1) * GroupHeight, ClientSize.Width,
                                  ClientSize.Height - (_groups.Count - open - 1) * GroupHeight)
    End Function

    ' Each header, then each visible item of the open group, with its place.
    Private Iterator Function Parts() As IEnumerable(Of KeyValuePair(Of Rectangle, Object))
        Dim n = _groups.Count, open = OpenIndex()
        For i = 0 To n - 1
            Dim y = If(i <= open, i * GroupHeight, ClientSize.Height - (n - i) * GroupHeight)
            Yield New KeyValuePair(Of Rectangle, Object)(New Rectangle(0, y, ClientSize.Width, GroupHeight), _groups(i))
        Next
        If open < 0 Then Return
        Dim h = RowHeight(_groups(open)), top = ItemArea().Top - _scroll
        For Each mi In _groups(open).MenuItems.Where(Function(m) m.Visible)
            Yield New KeyValuePair(Of Rectangle, Object)(New Rectangle(0, top, ClientSize.Width, h), mi)
            top += h
        Next
    End Function

    Private Function HitTest(p As Point) As Object
        For Each part In Parts()
            If part.Key.Contains(p) AndAlso (TypeOf part.Value Is GroupItem OrElse ItemArea().Contains(p)) Then Return part.Value
        Next
        Return Nothing
    End Function

    ' A header opens its group; an enabled item is checked and reported.
    Private Sub ClickPart(part As Object)
        Dim gi = TryCast(part, GroupItem)
        If gi IsNot Nothing Then
            Group = _groups.IndexOf(gi) + 1
            Return
        End If
        Dim mi = DirectCast(part, MenuItem)
        If Not mi.Enabled Then Return
        mi.SetChecked(True)
        RaiseEvent ItemClick(Me, New ItemClickEventArgs(mi.Group.Key, mi.Key))
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = MouseButtons.Left Then _down = HitTest(e.Location) : Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim part = HitTest(e.Location), down = _down
        _down = Nothing
        Invalidate()
        If e.Button = MouseButtons.Left AndAlso part IsNot Nothing AndAlso part Is down Then ClickPart(part)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim part = HitTest(e.Location)
        If part Is _hover Then Return
        _hover = part
        Invalidate()
        Dim mi = TryCast(part, MenuItem)
        _tip.ToolTipTitle = If(mi?.ToolTipTitle, "")
        _tip.ToolTipIcon = If(mi Is Nothing, ToolTipIcon.None, mi.ToolTipIcon)
        _tip.SetToolTip(Me, mi?.ToolTipText)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        _hover = Nothing
        _down = Nothing
        Invalidate()
    End Sub

    ' Scrolls the items of the open group when they don't fit.
    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        Dim open = OpenIndex()
        If open < 0 Then Return
        Dim h = RowHeight(_groups(open))
        Dim over = _groups(open).MenuItems.Where(Function(m) m.Visible).Count() * h - ItemArea().Height
        _scroll = Math.Max(0, Math.Min(over, _scroll - Math.Sign(e.Delta) * h))
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim gr = e.Graphics, area = ItemArea()
        Fill(gr, ClientRectangle, BackColorFrom, BackColorTo)
        Using bold As New Font(Font, FontStyle.Bold), border As New Pen(GroupBorderColor)
            For Each part In Parts()
                Dim r = part.Key, gi = TryCast(part.Value, GroupItem), mi = TryCast(part.Value, MenuItem)
                If gi IsNot Nothing Then
                    If part.Value Is _down Then
                        Fill(gr, r, GroupDownColorFrom, GroupDownColorTo)
                    ElseIf part.Value Is _hover Then
                        Fill(gr, r, GroupHoverColorFrom, GroupHoverColorTo)
                    ElseIf _groups.IndexOf(gi) = OpenIndex() Then
                        Fill(gr, r, GroupSelectedColorFrom, GroupSelectedColorTo)
                    ElseIf Not gi.BackColorFrom.IsEmpty Then
                        Fill(gr, r, gi.BackColorFrom, gi.BackColorTo)
                    Else
                        Fill(gr, r, GroupBackColorFrom, GroupBackColorTo)
                    End If
                    gr.DrawRectangle(border, r.X, r.Y, r.Width - 1, r.Height - 1)
                    ' TextAlignment's Left/Center/Right have StringAlignment's Near/Center/Far values.
                    DrawPart(gr, r, gi.Image, gi.Text, If(GroupFont, Font), If(gi.ForeColor.IsEmpty, ForeColor, gi.ForeColor),
                             False, CType(GroupTextAlignment, StringAlignment))
                Else
                    gr.SetClip(area)
                    Dim active = mi.Enabled AndAlso (mi.Checked OrElse part.Value Is _hover)
                    If mi.Checked Then
                        Fill(gr, r, ItemBackColorCheckedFrom, ItemBackColorCheckedTo)
                    ElseIf mi.Enabled AndAlso part.Value Is _down Then
                        Fill(gr, r, ItemBackColorDownFrom, ItemBackColorDownTo)
                    ElseIf active Then
                        Fill(gr, r, ItemBackColorHoverFrom, ItemBackColorHoverTo)
                    End If
                    If active AndAlso ItemBorderStyle <> MenuItem.BorderStyle.None Then
                        ControlPaint.DrawBorder3D(gr, r, {Border3DStyle.Flat, Border3DStyle.Flat, Border3DStyle.RaisedInner, Border3DStyle.SunkenOuter}(ItemBorderStyle))
                    End If
                    DrawPart(gr, r, mi.Image, mi.Text, If(mi.FontBold, bold, Font),
                             If(Not mi.Enabled, ItemForeColorDisabled, If(mi.ForeColor.IsEmpty, ForeColor, mi.ForeColor)),
                             mi.Group.ItemDisplayStyle = GroupItem.DisplayStyle.Icons, StringAlignment.Near)
                    gr.ResetClip()
                End If
            Next
        End Using
    End Sub

    Private Shared Sub Fill(gr As Graphics, r As Rectangle, c1 As Color, c2 As Color)
        If r.Width <= 0 OrElse r.Height <= 0 OrElse c1.IsEmpty Then Return
        Using b As New LinearGradientBrush(r, c1, If(c2.IsEmpty, c1, c2), LinearGradientMode.Vertical)
            gr.FillRectangle(b, r)
        End Using
    End Sub

    ' Image and text in r: the image above the centred text for icon items, else beside it.
    Private Sub DrawPart(gr As Graphics, r As Rectangle, img As Image, text As String, f As Font, c As Color,
                         above As Boolean, align As StringAlignment)
        Dim textRect = r
        If img IsNot Nothing AndAlso above Then
            Dim s = Math.Min(img.Height, ItemSize.Height)
            gr.DrawImage(img, r.X + (r.Width - s) \ 2, r.Y + 3 + (ItemSize.Height - s) \ 2, s, s)
            textRect = Rectangle.FromLTRB(r.Left, r.Top + ItemSize.Height + 3, r.Right, r.Bottom)
        ElseIf img IsNot Nothing Then
            Dim s = Math.Min(img.Height, r.Height - 4)
            gr.DrawImage(img, r.X + 4, r.Y + (r.Height - s) \ 2, s, s)
            textRect = Rectangle.FromLTRB(r.Left + s + 8, r.Top, r.Right, r.Bottom)
        End If
        Using sf As New StringFormat(StringFormatFlags.NoWrap) With {.Alignment = If(above, StringAlignment.Center, align),
                .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter},
              b As New SolidBrush(c)
            gr.DrawString(text, f, b, textRect, sf)
        End Using
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then _tip.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>What groups and items share. Parent is the OutBar of a group, the group of an item.</summary>
    Public MustInherit Class BarItem
        Friend Parent As Object
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        Public Property Key As String
        Public Property Text As String
        Public Property Image As Image
        Public Property ForeColor As Color

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Bar?.Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Bar?.Changed()
            End Set
        End Property

        Friend ReadOnly Property Bar As OutBar
            Get
                Dim owner = TryCast(Parent, BarItem)
                Return If(owner Is Nothing, TryCast(Parent, OutBar), owner.Bar)
            End Get
        End Property
    End Class

    ''' <summary>Groups or items, found by position (from 0) or by key.</summary>
    Public Class ItemCollection(Of T As BarItem)
        Inherits Collection(Of T)
        Private ReadOnly _owner As Object

        Friend Sub New(owner As Object)
            _owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(key As String) As T
            Get
                Return Me.FirstOrDefault(Function(i) String.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            item.Bar?.Changed()
        End Sub
    End Class

    Public Class GroupItem
        Inherits BarItem

        Public Enum GroupStyle
            Flat = 0
            Gradient = 1
        End Enum

        Public Enum DisplayStyle
            Icons = 0
            List = 1
        End Enum

        Public Enum TextAlignment
            Left = 0
            Center = 1
            Right = 2
        End Enum

        Public Sub New()
            MenuItems = New ItemCollection(Of MenuItem)(Me)
        End Sub

        Public ReadOnly Property MenuItems As ItemCollection(Of MenuItem)
        Public Property BackColorFrom As Color
        Public Property BackColorTo As Color
        Public Property Style As GroupStyle
        Public Property ItemDisplayStyle As DisplayStyle
    End Class

    Public Class MenuItem
        Inherits BarItem

        Public Enum BorderStyle
            None = 0
            Flat = 1
            Raised = 2
            Sunken = 3
        End Enum

        Friend Checked As Boolean
        Public Property Tag As Object
        Public Property FontBold As Boolean
        Public Property ToolTipTitle As String
        Public Property ToolTipText As String
        Public Property ToolTipIcon As ToolTipIcon

        Friend ReadOnly Property Group As GroupItem
            Get
                Return TryCast(Parent, GroupItem)
            End Get
        End Property

        ''' <summary>Position in its group's MenuItems, from 0.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return If(Group Is Nothing, -1, Group.MenuItems.IndexOf(Me))
            End Get
        End Property

        ''' <summary>Checks this item and unchecks all others in the bar, or unchecks it.</summary>
        Public Sub SetChecked(value As Boolean)
            If value AndAlso Bar IsNot Nothing Then
                For Each mi In Bar.GroupItems.SelectMany(Function(g) g.MenuItems)
                    mi.Checked = False
                Next
            End If
            Checked = value
            Bar?.Changed()
        End Sub
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property GroupKey As String
        Public ReadOnly Property Key As String

        Friend Sub New(groupKey As String, key As String)
            Me.GroupKey = groupKey
            Me.Key = key
        End Sub
    End Class
End Class
