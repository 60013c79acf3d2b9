''' <summary>
''' A folder tree and an OK button that prints the selected folder.
''' </summary>
Module Example
    Sub Main()
        Dim form As New Form With {.Text = "DirectoryTreeView", .Size = New Size(400, 400)}
        Dim tree As New DirectoryTreeView.DirectoryTreeView With {.Dock = DockStyle.Fill}
        Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}
        AddHandler ok.Click, Sub() Console.WriteLine(tree.SelectedPath)
        form.Controls.Add(tree)
        form.Controls.Add(ok)
        Application.Run(form)
    End Sub
End Module
