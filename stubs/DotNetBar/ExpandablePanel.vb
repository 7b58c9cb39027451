' Stands in for DevComponents DotNetBar (a commercial library that can't be had): ExpandablePanel. It draws a
' title bar with TitleText at its top. Collapsed, the panel is only as high as that bar; expanded, it takes
' the height of ExpandedBounds, so the child controls placed below the bar show. With ExpandOnTitleClick a
' click on the bar toggles Expanded.

Namespace DevComponents.DotNetBar

    Public Class ExpandablePanel
        Inherits Panel

        Private _expanded As Boolean = True
        Private _autoSize As Boolean
        Private _titleText As String = ""

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property CanvasColor As Color
        Public Property CollapseDirection As eCollapseDirection
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property ExpandOnTitleClick As Boolean

        ''' <summary>The bounds the panel takes when expanded; collapsing stores the current bounds here.</summary>
        Public Property ExpandedBounds As Rectangle

        ''' <summary>Only keeps its value: a panel that sized itself to its children could not collapse.</summary>
        Public Shadows Property AutoSize As Boolean
            Get
                Return _autoSize
            End Get
            Set(value As Boolean)
                _autoSize = value
            End Set
        End Property

        Public Property TitleText As String
            Get
                Return _titleText
            End Get
            Set(value As String)
                _titleText = value
                Invalidate()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                If value = _expanded Then Return
                _expanded = value
                If value Then
                    If ExpandedBounds.Height > TitleHeight Then Height = ExpandedBounds.Height
                Else
                    If Height > TitleHeight Then ExpandedBounds = Bounds
                    Height = TitleHeight
                End If
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property TitleFont As Font
            Get
                Return If(TitleStyle.Font, Font)
            End Get
        End Property

        Private ReadOnly Property TitleHeight As Integer
            Get
                Return Math.Max(26, TitleFont.Height + 8)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim bar As New Rectangle(0, 0, Width, TitleHeight)
            g.FillRectangle(SystemBrushes.Control, bar)
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, TitleHeight - 1)
            Dim textColor As Color = If(TitleStyle.ForeColor.Color.IsEmpty, ForeColor, TitleStyle.ForeColor.Color)
            TextRenderer.DrawText(g, _titleText, TitleFont, bar, textColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            ' An arrow at the right end: up while collapsed (the panel opens upwards), down while expanded.
            Dim cx As Integer = Width - 16, cy As Integer = TitleHeight \ 2
            If _expanded Then
                g.FillPolygon(SystemBrushes.ControlText, New Point() {New Point(cx - 5, cy - 2), New Point(cx + 5, cy - 2), New Point(cx, cy + 3)})
            Else
                g.FillPolygon(SystemBrushes.ControlText, New Point() {New Point(cx - 5, cy + 3), New Point(cx + 5, cy + 3), New Point(cx, cy - 2)})
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If ExpandOnTitleClick AndAlso e.Button = MouseButtons.Left AndAlso e.Y < TitleHeight Then Expanded = Not Expanded
        End Sub
    End Class

End Namespace
