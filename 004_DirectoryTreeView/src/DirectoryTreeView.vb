Imports System.ComponentModel
''' <summary>
''' TreeView of direcotries
''' </summary>
<Description("TreeView of direcotries")> Public Class DirectoryTreeView
    Inherits System.Windows.Forms.TreeView

#Region " Attributes"
    'Varibles
    Private _Drivesed As Boolean
    Private _ImageList As New ImageList
    Private RootIcon As Icon
    Private DriveIcon As Icon
    Private FolderIcon As Icon
    Private FolderOpenIcon As Icon
    Private NetworkIcon As Icon
    Private _folderIconHash As New Hashtable()
    Private _directoryInfoHash As New Hashtable()
    Private _updating As Boolean
    Private _multiThread As Boolean = True
    Private fileDirectory As String
#End Region

#Region " Load TreeViev"
    ''' <summary>
    ''' Loads DirectoryTreeView when creat
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'Style
        Me.Indent = 31
        Me.ShowLines = False
        Me.Scrollable = True
        'Properties
        Me.CheckBoxes = False
        Me.ItemHeight = 17
        'Image constant
        RootIcon = New Icon(New DefaultIcon().GetIcon("mycomputer"), 16, 16)
        DriveIcon = New Icon(New DefaultIcon().GetIcon("drive"), 16, 16)
        FolderIcon = New Icon(New DefaultIcon().GetIcon("Folder"), 16, 16)
        FolderOpenIcon = New Icon(New DefaultIcon().GetIcon("OpenFolderClosed"), 16, 16)
        NetworkIcon = New Icon(New DefaultIcon().GetIcon("mynetwork"), 16, 16)
        'Image List
        SetupImageList(Me)
        'Plus-Minus on node
        MyBase.ShowPlusMinus = False
    End Sub

    ''' <summary>
    ''' LoadDrives fills the tree only when Created is True, so drives are loaded here once the
    ''' handle exists, not in the constructor.
    ''' </summary>
    Protected Overloads Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)
        Me.LoadDrives()
        _updating = False
    End Sub


#End Region

#Region " DirectoryTreeView "

    ''' <summary>
    ''' Sets proprty plus-minus on nodes
    ''' </summary>
    <Description("Sets proprty plus-minus on nodes"), Category("Appearance")> Public Overloads Property ShowPlusMinus() As Boolean
        Get
            Return MyBase.ShowPlusMinus
        End Get
        Set(ByVal ShowValue As Boolean)
            ' Before the control is created, LoadDrives does nothing, so setting this early only
            ' changes the base property.
            MyBase.ShowPlusMinus = ShowValue
            Me.LoadDrives()
        End Set
    End Property

    ''' <summary>
    ''' Load Drivers into TreeView
    ''' </summary>
    Private Sub LoadDrives()
        If Me.Created = True Then
            ' ExpandPath expects this root at Nodes(0), with the drives as its children.
            Dim DrivesNode As TreeNode = New TreeNode("My computer")
            ' Image index 0 is RootIcon, the first image SetupImageList adds.
            DrivesNode.ImageIndex = 0
            DrivesNode.SelectedImageIndex = 0
            Me.Nodes.Add(DrivesNode)
            Dim d As String
            For Each d In System.IO.Directory.GetLogicalDrives()
                Dim node As TreeNode = New TreeNode(d, 1, 1)
                ' Tag holds the drive root as returned by GetLogicalDrives, such as "C:\".
                node.Tag = d
                ' Only drives with at least one subfolder get a child from CreateNode, so a drive
                ' without subfolders has no children.
                If Not System.IO.Directory.EnumerateDirectories(d).LongCount() = 0 Then
                    node.Nodes.Add(CreateNode)
                End If
                DrivesNode.Nodes.Add(node)
            Next
            _Drivesed = True
            DrivesNode.Expand()
        End If
    End Sub

    ''' <summary>
    ''' Retrieves icon for node
    ''' </summary>
    Private Function GetFolderIcon(ByVal path As String, ByVal isOpen As Boolean) As Icon
        ' On this branch the icon is fetched on every call and never stored in _folderIconHash.
        If NumberOfThreads < 100 AndAlso _multiThread Then
            Return Drive.SystemFolder.ToSystemFileType(path, isOpen)
        End If
        ' The cache key is the path alone, so the first icon stored for a path is returned for
        ' both the open and the closed state.
        Dim icon As Icon = CType(_folderIconHash(path), Icon)
        If icon Is Nothing Then
            If GetNumberOfDirectorys(path) Then
                icon = Drive.SystemFolder.ToSystemFileType(path, isOpen)
                _folderIconHash(path) = icon
            Else
                ' Folders without subfolders get the stock folder icons, rebuilt on every call and
                ' never cached.
                FolderIcon = New Icon(New DefaultIcon().GetIcon("Folder"), New Size(16, 16))
                FolderOpenIcon = New Icon(New DefaultIcon().GetIcon("OpenFolderClosed"), New Size(16, 16))
                If isOpen Then
                    icon = FolderOpenIcon
                Else
                    icon = FolderIcon
                End If
            End If
        End If
        Return icon
    End Function

    Private Function GetNumberOfDirectorys(ByVal dir As System.IO.DirectoryInfo) As Boolean
        ' A missing entry converts to False, so folders without subfolders are checked again on
        ' every call; only True results are served from the cache.
        Dim isHas As Boolean = CType(_directoryInfoHash(dir), Boolean)

        If isHas = False Then
            isHas = GetNumberOfDirectorys(dir.ToString)
            _directoryInfoHash(dir) = isHas

            Return isHas
        End If

        Return isHas
    End Function

    ''' <summary>
    ''' True only for an existing directory with at least one subdirectory; a file path, or any path
    ''' that raises an exception, gives False.
    ''' </summary>
    Private Function GetNumberOfDirectorys(ByVal Dir As String) As Boolean
        Try
            If My.Computer.FileSystem.FileExists(Dir) Then
                Return False
            Else
                If Not System.IO.Directory.EnumerateDirectories(Dir).LongCount() = 0 Then
                    Return True
                End If
            End If

            Return False
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Retrieves icon for node
    ''' </summary>
    Private Function GetFolderIcon(ByVal path As String) As Icon
        Return Me.GetFolderIcon(path, False)
    End Function

    ''' <summary>
    ''' Retrieves open icon for node
    ''' </summary>
    Private Function GetFolderOpenIcon(ByVal path As String) As Icon
        Return Me.GetFolderIcon(path, True)
    End Function

    ''' <summary>
    ''' Accepts and shows path in tree view
    ''' </summary>
    Public Sub ExpandPath(ByVal path As String)
        Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(path)
        Select Case dir.Root.ToString
            Case "\\"
                Me.SelectedNode = Me.Nodes(0).Nodes("Network")
                Dim pc As String = Mid(path, 3)
                pc = Mid(pc, 1, InStr(pc, "\"))

            Case Else
                Me.SelectedNode = Me.Nodes(0).Nodes(dir.Root.ToString)
        End Select
        Dim i As Integer
        ' The part of path beyond the selected node's FullPath is split on "\"; the loop below
        ' starts at index 1.
        Dim dirs As String() = Split(path.Remove(0, Me.SelectedNode.FullPath.Length - 1), "\")
        For i = 1 To dirs.Length - 1
            For Each DirDirectory In System.IO.Directory.GetDirectories(Me.SelectedNode.FullPath)
                ' InStr matches any subdirectory whose full path contains the segment, not only
                ' one with an exactly equal name.
                If InStr(DirDirectory, dirs(i)) Then
                    Me.SelectedNode = NodeFind(Me.SelectedNode, dirs(i))
                End If
            Next
        Next
    End Sub
#End Region

#Region " Settup Image List"

    ''' <summary>
    ''' 'Setup ImageList ang giving Device Icon in the TreeView
    ''' </summary>
    ''' <remarks>URL:http://www.codeproject.com/KB/dotnet/SystemIcon.aspx</remarks>
    Private Sub SetupImageList(ByVal Folder As DirectoryTreeView)
        With _ImageList
            Me.SetImage(0)
            Dim d As String
            For Each d In System.IO.Directory.GetLogicalDrives()
                ' One image per logical drive, in GetLogicalDrives order, from index 1 onward.
                Me.SetImage(1, d)
            Next
        End With
        Folder.ImageList = _ImageList
    End Sub

    ''' <summary>
    ''' Set icon in `ImageList`
    ''' </summary>
    Private Sub SetImage(ByVal v As Integer, Optional ByVal s As String = "")
        Select Case v
            Case 0 'NodeRoot icon
                _ImageList.Images.Add(RootIcon)
            Case 1 'Devices icon
                ' Drive types not listed here, such as removable drives, reuse whichever DriveIcon
                ' was set last.
                Select Case New System.IO.DriveInfo(s).DriveType
                    Case System.IO.DriveType.CDRom
                        Me.DriveIcon = New Icon(New DefaultIcon().GetIcon("cdrom"), 16, 16)
                    Case System.IO.DriveType.Network
                        Me.DriveIcon = New Icon(New DefaultIcon().GetIcon("mynetwork"), 16, 16)
                    Case System.IO.DriveType.Fixed
                        Me.DriveIcon = New Icon(New DefaultIcon().GetIcon("drive"), 16, 16)
                End Select
                _ImageList.Images.Add(DriveIcon)
        End Select
    End Sub

#End Region

#Region " Methods"

    ''' <summary>
    ''' Finds sting in node
    ''' </summary>
    ''' <returns>node[find]</returns>
    Private Function NodeFind(ByVal tnode As TreeNode, ByVal val As String) As TreeNode
        ' Depth-first search by node text; returns tnode itself on a match and Nothing when no
        ' node in the subtree matches.
        If tnode.Text = val Then
            Return tnode
        Else
            Dim result As TreeNode
            For Each node As TreeNode In tnode.Nodes
                result = NodeFind(node, val)
                If result IsNot Nothing Then
                    Return result
                End If
            Next
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds display path of a directory
    ''' </summary>
    Private Sub ShowFile(ByVal dir As String)
        Dim i As Integer
        Dim pathandfile() As String
        ' The first segment is skipped, for example "C:\Users\Docs" appends "Users>Docs"; the
        ' result is added to fileDirectory, which is never cleared.
        pathandfile = Split(dir, "\")
        For i = 1 To pathandfile.Length - 2
            fileDirectory = fileDirectory & pathandfile(i) & ">"
        Next
        fileDirectory = fileDirectory & pathandfile(pathandfile.Length - 1)
    End Sub

#End Region

End Class
