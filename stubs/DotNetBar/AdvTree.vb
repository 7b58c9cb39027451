' Stands in for DevComponents DotNetBar (a commercial library that can't be had): the AdvTree control, its
' Node and NodeConnector. AdvTree is a TreeView whose nodes may show a check box; the boxes are drawn as
' state images from CheckBoxImageUnChecked and CheckBoxImageChecked, and a click on one toggles Checked.

Namespace DevComponents.AdvTree

    Public Class AdvTree
        Inherits TreeView
        Implements System.ComponentModel.ISupportInitialize

        Private _checkBoxImageChecked As Image
        Private _checkBoxImageUnChecked As Image

        Public Sub New()
            DrawMode = TreeViewDrawMode.OwnerDrawText
            UpdateCheckBoxImages()
        End Sub

        Public ReadOnly Property BackgroundStyle As New DotNetBar.ElementStyle
        Public ReadOnly Property Styles As New System.Collections.Generic.List(Of DotNetBar.ElementStyle)
        Public Property NodeStyle As DotNetBar.ElementStyle
        Public Property NodesConnector As NodeConnector
        Public Property NodeSpacing As Integer
        Public Property DragDropEnabled As Boolean

        Public Property CheckBoxImageChecked As Image
            Get
                Return _checkBoxImageChecked
            End Get
            Set(value As Image)
                _checkBoxImageChecked = value
                UpdateCheckBoxImages()
            End Set
        End Property

        Public Property CheckBoxImageUnChecked As Image
            Get
                Return _checkBoxImageUnChecked
            End Get
            Set(value As Image)
                _checkBoxImageUnChecked = value
                UpdateCheckBoxImages()
            End Set
        End Property

        ''' <summary>State image 0 is the unchecked box, 1 the checked one; without images set, plain boxes are drawn.</summary>
        Private Sub UpdateCheckBoxImages()
            Dim unchecked As Image = If(_checkBoxImageUnChecked, PlainCheckBox(ButtonState.Normal))
            Dim checked As Image = If(_checkBoxImageChecked, PlainCheckBox(ButtonState.Checked))
            Dim list As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = unchecked.Size}
            list.Images.Add(unchecked)
            list.Images.Add(checked)
            StateImageList = list
            Invalidate()
        End Sub

        Private Shared Function PlainCheckBox(state As ButtonState) As Image
            Dim box As New Bitmap(13, 13)
            Using g As Graphics = Graphics.FromImage(box)
                ControlPaint.DrawCheckBox(g, 0, 0, 13, 13, state Or ButtonState.Flat)
            End Using
            Return box
        End Function

        ''' <summary>Draws the node text itself: Mono's TreeView cuts off the last character of Chinese text.</summary>
        Protected Overrides Sub OnDrawNode(e As DrawTreeNodeEventArgs)
            MyBase.OnDrawNode(e)
            Dim nodeFont As Font = If(e.Node.NodeFont, Font)
            Dim width As Integer = Math.Max(e.Bounds.Width, TextRenderer.MeasureText(e.Graphics, e.Node.Text, nodeFont).Width)
            Dim r As New Rectangle(e.Bounds.X, e.Bounds.Y, width, e.Bounds.Height)
            Dim selected As Boolean = (e.State And TreeNodeStates.Selected) <> 0
            If selected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
            TextRenderer.DrawText(e.Graphics, e.Node.Text, nodeFont, r, If(selected, SystemColors.HighlightText, ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As TreeNodeMouseClickEventArgs)
            Dim node As Node = TryCast(e.Node, Node)
            If e.Button = MouseButtons.Left AndAlso node IsNot Nothing AndAlso node.CheckBoxVisible AndAlso
               HitTest(e.Location).Location = TreeViewHitTestLocations.StateImage Then
                node.Checked = Not node.Checked
            End If
            MyBase.OnNodeMouseClick(e)
        End Sub

        ''' <summary>Keeps the box right when a node is checked through the TreeNode type.</summary>
        Protected Overrides Sub OnAfterCheck(e As TreeViewEventArgs)
            Dim node As Node = TryCast(e.Node, Node)
            If node IsNot Nothing Then node.UpdateCheckBox()
            MyBase.OnAfterCheck(e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A tree node that shows a check box only when CheckBoxVisible is True.</summary>
    Public Class Node
        Inherits TreeNode

        Private _checkBoxVisible As Boolean

        Public Property CheckBoxVisible As Boolean
            Get
                Return _checkBoxVisible
            End Get
            Set(value As Boolean)
                _checkBoxVisible = value
                UpdateCheckBox()
            End Set
        End Property

        Public Shadows Property Checked As Boolean
            Get
                Return MyBase.Checked
            End Get
            Set(value As Boolean)
                MyBase.Checked = value
                UpdateCheckBox()
            End Set
        End Property

        ''' <summary>Also used while the node is selected, as a selected TreeNode shows SelectedImageIndex.</summary>
        Public Shadows Property ImageIndex As Integer
            Get
                Return MyBase.ImageIndex
            End Get
            Set(value As Integer)
                MyBase.ImageIndex = value
                SelectedImageIndex = value
            End Set
        End Property

        ''' <summary>May be set before the node is in a tree or has children; it takes effect once it is shown.</summary>
        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property

        Friend Sub UpdateCheckBox()
            StateImageIndex = If(_checkBoxVisible, If(MyBase.Checked, 1, 0), -1)
        End Sub
    End Class

    ''' <summary>Only keeps its value.</summary>
    Public Class NodeConnector
        Public Property LineColor As Color
    End Class

End Namespace
