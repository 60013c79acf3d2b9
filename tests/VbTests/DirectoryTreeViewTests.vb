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
    Public Sub ExpandingListsSubfoldersAndMatchingFiles()
        Assert.Equal({"sub"}, Names(Open(Shown(New DirectoryTreeView.DirectoryTreeView), _dir)))
        Dim tv As New DirectoryTreeView.DirectoryTreeView With {.ShowFiles = True, .SearchPattern = "*.txt"}
        Assert.Equal({"a.txt", "sub"}, Names(Open(Shown(tv), _dir)))
    End Sub
End Class
