Public Class DirectoryTreeViewTests
    Implements IDisposable

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly _form As New Form

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_dir, "sub"))
        File.WriteAllText(Path.Combine(_dir, "a.txt"), "")
        File.WriteAllText(Path.Combine(_dir, "b.log"), "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
        Directory.Delete(_dir, True)
    End Sub

    Private Function Shown(ByVal tv As DirectoryTreeView.DirectoryTreeView) As DirectoryTreeView.DirectoryTreeView
        _form.Controls.Add(tv)
        _form.Show()
        Return tv
    End Function

    ' Expands from "/" down to the folder as a user does, and gives the folder's node.
    Private Shared Function Open(ByVal tv As DirectoryTreeView.DirectoryTreeView, ByVal folder As String) As TreeNode
        Dim node As TreeNode = tv.Nodes(0).Nodes(0).Nodes(0)
        For Each part In folder.Split("/"c).Where(Function(p) p <> "")
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        node.Expand()
        Return node
    End Function

    Private Shared Function Names(ByVal node As TreeNode) As String()
        Return node.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub SelectingANodeGivesItsFolder()
        Dim tv = Shown(New DirectoryTreeView.DirectoryTreeView)
        tv.ShowPlusMinus = True
        Assert.Equal(1, tv.Nodes.Count)
        tv.SelectedNode = Open(tv, _dir).Nodes(0)
        Assert.Equal(Path.Combine(_dir, "sub"), tv.SelectedPath)
    End Sub

    <Fact>
    Public Sub CreateNewDirectoryMakesTheFolderOnce()
        Dim tv = Shown(New DirectoryTreeView.DirectoryTreeView)
        Assert.True(tv.CreateNewDirectory(_dir, "New"))
        Assert.True(Directory.Exists(Path.Combine(_dir, "New")))
        Assert.Equal(Path.Combine(_dir, "New"), tv.SelectedPath)
        Assert.False(tv.CreateNewDirectory(_dir, "New"))
    End Sub

    <Fact>
    Public Sub ExpandPathSelectsTheFolder()
        Dim tv = Shown(New DirectoryTreeView.DirectoryTreeView)
        tv.ExpandPath(Path.Combine(_dir, "sub"))
        Assert.Equal(Path.Combine(_dir, "sub"), tv.SelectedPath)
    End Sub

    ' Right-clicks the node with the mouse and picks the menu's nth shown item with the keyboard.
    Private Shared Sub Pick(ByVal tv As DirectoryTreeView.DirectoryTreeView, ByVal node As TreeNode, ByVal nth As Integer)
        node.EnsureVisible()
        Dim p As Drawing.Point = tv.PointToScreen(New Drawing.Point(node.Bounds.X + 2, node.Bounds.Y + node.Bounds.Height \ 2))
        Using x As Process = Process.Start("xdotool", "mousemove " & p.X & " " & p.Y & " click 3 sleep 0.5" & String.Concat(Enumerable.Repeat(" key Down", nth)) & " key Return")
            Do Until x.HasExited
                Application.DoEvents()
            Loop
        End Using
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub MenuExpandsCollapsesAndRefreshesTheRightClickedNode()
        Dim tv = Shown(New DirectoryTreeView.DirectoryTreeView With {.Dock = DockStyle.Fill})
        Dim folder As TreeNode = Open(tv, Path.GetDirectoryName(_dir)).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Path.GetFileName(_dir))
        Pick(tv, folder, 2)
        Assert.True(folder.IsExpanded)
        Assert.Equal({"sub"}, Names(folder))
        Pick(tv, folder, 2)
        Assert.False(folder.IsExpanded)
        Pick(tv, folder, 1)
        Assert.Null(folder.TreeView)
        Assert.False(tv.Nodes(0).Nodes(0).Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub DesktopFoldersShowTheirNames()
        Directory.CreateDirectory(Path.Combine(_dir, "sub", "alpha"))
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(_dir, "sub"))
        Try
            Assert.Equal("alpha", Shown(New DirectoryTreeView.DirectoryTreeView).Nodes(0).Nodes(1).Text)
        Finally
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ExpandingListsSubfoldersAndMatchingFiles()
        Assert.Equal({"sub"}, Names(Open(Shown(New DirectoryTreeView.DirectoryTreeView), _dir)))
        Dim tv As New DirectoryTreeView.DirectoryTreeView With {.ShowFiles = True, .SearchPattern = "*.txt"}
        Assert.Equal({"a.txt", "sub"}, Names(Open(Shown(tv), _dir)))
    End Sub
End Class
