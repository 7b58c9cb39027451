' Stands in for DevComponents DotNetBar (a commercial library that can't be had): TabControl, TabItem and
' TabControlPanel. The control draws one header per TabItem in a strip at its top; its DisplayRectangle is
' the area below the strip, so the TabControlPanels docked Fill take the body below the headers, and only
' the selected item's panel is visible.

Namespace DevComponents.DotNetBar

    Public Class TabControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _tabs As TabItemCollection
        Private _selectedTabIndex As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _tabs = New TabItemCollection(Me)
        End Sub

        Public ReadOnly Property Tabs As TabItemCollection
            Get
                Return _tabs
            End Get
        End Property

        ''' <summary>
        ''' CanReorderTabs only keeps its value here; in DotNetBar it lets the user drag tabs into a
        ''' new order.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        ''' <summary>
        ''' Style and TabLayoutType only keep their values, so the strip is always drawn the same
        ''' way, whereas in DotNetBar they change how the strip looks and is laid out.
        ''' </summary>
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType

        ''' <summary>
        ''' A change of selection raises no event in this stub, unlike DotNetBar's TabControl, which
        ''' raises SelectedTabChanging and SelectedTabChanged.
        ''' </summary>
        Public Property SelectedTabIndex As Integer
            Get
                Return _selectedTabIndex
            End Get
            Set(value As Integer)
                _selectedTabIndex = value
                ShowSelected()
            End Set
        End Property

        Public Property SelectedTab As TabItem
            Get
                If _selectedTabIndex >= 0 AndAlso _selectedTabIndex < _tabs.Count Then Return _tabs(_selectedTabIndex)
                Return Nothing
            End Get
            Set(value As TabItem)
                Dim index As Integer = _tabs.IndexOf(value)
                If index >= 0 Then SelectedTabIndex = index
            End Set
        End Property

        Private ReadOnly Property StripHeight As Integer
            Get
                Return Math.Max(33, Font.Height + 14)
            End Get
        End Property

        ''' <summary>Shows the selected item's panel and hides the other items' panels.</summary>
        Friend Sub ShowSelected()
            For i As Integer = 0 To _tabs.Count - 1
                If _tabs(i).AttachedControl IsNot Nothing Then _tabs(i).AttachedControl.Visible = (i = _selectedTabIndex)
            Next
            Invalidate()
        End Sub

        Private Function HeaderBounds() As Rectangle()
            Dim result(_tabs.Count - 1) As Rectangle
            Dim x As Integer = 0
            For i As Integer = 0 To _tabs.Count - 1
                Dim width As Integer = TextRenderer.MeasureText(If(_tabs(i).Text, ""), HeaderFont(i)).Width + 16
                If _tabs(i).Image IsNot Nothing Then width += 20
                result(i) = New Rectangle(x, 0, width, StripHeight)
                x += width
            Next
            Return result
        End Function

        Private Function HeaderFont(index As Integer) As Font
            If index = _selectedTabIndex AndAlso SelectedTabFont IsNot Nothing Then Return SelectedTabFont
            Return Font
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, StripHeight)
            Dim bounds() As Rectangle = HeaderBounds()
            For i As Integer = 0 To _tabs.Count - 1
                Dim r As Rectangle = bounds(i)
                If i = _selectedTabIndex Then
                    g.FillRectangle(SystemBrushes.Window, r)
                    g.DrawLines(SystemPens.ControlDark, New Point() {New Point(r.Left, r.Bottom), New Point(r.Left, r.Top),
                                New Point(r.Right - 1, r.Top), New Point(r.Right - 1, r.Bottom)})
                End If
                Dim textLeft As Integer = r.Left + 8
                If _tabs(i).Image IsNot Nothing Then
                    g.DrawImage(_tabs(i).Image, New Rectangle(textLeft, r.Top + (r.Height - 16) \ 2, 16, 16))
                    textLeft += 20
                End If
                TextRenderer.DrawText(g, _tabs(i).Text, HeaderFont(i), New Rectangle(textLeft, r.Top, r.Right - textLeft, r.Height),
                                      ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoPrefix)
            Next
            Dim sel As Rectangle = If(_selectedTabIndex >= 0 AndAlso _selectedTabIndex < bounds.Length, bounds(_selectedTabIndex), Rectangle.Empty)
            g.DrawLine(SystemPens.ControlDark, 0, StripHeight - 1, sel.Left, StripHeight - 1)
            g.DrawLine(SystemPens.ControlDark, sel.Right, StripHeight - 1, Width, StripHeight - 1)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim bounds() As Rectangle = HeaderBounds()
            For i As Integer = 0 To bounds.Length - 1
                If bounds(i).Contains(e.Location) Then SelectedTabIndex = i
            Next
        End Sub

        ''' <summary>The body below the header strip. (Mono 6.8 docks children in a Control's whole client
        ''' area whatever its Padding, so the strip is kept out here.)</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, StripHeight, ClientSize.Width, Math.Max(0, ClientSize.Height - StripHeight))
            End Get
        End Property

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ShowSelected()
        End Sub
    End Class

    ''' <summary>The TabControl's Tabs; adding or removing an item updates which panel shows.</summary>
    Public Class TabItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of TabItem)

        Private ReadOnly _owner As TabControl

        Friend Sub New(owner As TabControl)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As TabItem)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.ShowSelected()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.ShowSelected()
        End Sub
    End Class

    Public Class TabItem
        Inherits System.ComponentModel.Component

        Private _attachedControl As Control
        Private _text As String = ""

        Friend Owner As TabControl

        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The TabControlPanel shown while this item is selected.</summary>
        Public Property AttachedControl As Control
            Get
                Return _attachedControl
            End Get
            Set(value As Control)
                _attachedControl = value
                If Owner IsNot Nothing Then Owner.ShowSelected()
            End Set
        End Property

        Public Property Image As Image
        Public Property Name As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>A plain panel holding one tab's page; Style and ColorSchemeStyle only keep their values.</summary>
    Public Class TabControlPanel
        Inherits Panel

        Public ReadOnly Property Style As New ElementStyle
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property TabItem As TabItem
    End Class

End Namespace
