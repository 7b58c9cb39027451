' Stands in for W7U.exe, the separate utilities program of the same suite, which the Add
' dialog's link 查看更多下载 starts from External_Modules beside the program.
Module Program

    Sub Main()
        Application.EnableVisualStyles()
        Dim form As New Form()
        form.Text = "W7U"
        form.ClientSize = New Size(420, 120)
        form.StartPosition = FormStartPosition.CenterScreen
        Dim label As New Label()
        label.Dock = DockStyle.Fill
        label.TextAlign = ContentAlignment.MiddleCenter
        label.Text = "这是 W7U 的替代程序，原程序不在此处。" & Environment.NewLine &
                     "This stands in for W7U, which is not included."
        form.Controls.Add(label)
        Application.Run(form)
    End Sub

End Module
