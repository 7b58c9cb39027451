' Stands in for W7MPCL.DPI, the DPI helpers of W7MPCL, the maker's shared class library.
Namespace W7MPCL
    Public Class DPI

        ' The screen's DPI over 96, e.g. 1.25 at 120 DPI.
        Public Shared Function GetDPIScale() As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiX / 96
            End Using
        End Function

        ' Multiplies the width of each column by the DPI scale.
        Public Shared Sub SetListViewColumnWidth(ByVal listView As ListView)
            Dim scale As Single = GetDPIScale()
            For Each column As ColumnHeader In listView.Columns
                column.Width = column.Width * scale
            Next
        End Sub

    End Class
End Namespace
