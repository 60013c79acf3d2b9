' Shows a Windows Forms tree with a Desktop root, My Computer under it, one node per logical
' drive, and folders read from disk only when a node is first expanded. The constructor builds
' stock icons and attaches the image list and context menu. Once the handle exists,
' OnHandleCreated calls LoadDrives, which calls initDirectoryStructure to clear and rebuild the
' Desktop and My Computer nodes before adding the drives. Each unread node carries a "*"
' placeholder child, and OnBeforeExpand swaps it for real subfolders, plus files when ShowFiles is
' on. Selecting a node stores its Tag path in _currentpath and raises DirectoryPathChanged.
' FindNode walks a path's segments under My Computer, expanding each level so the next one is
' loaded; ExpandPath and CreateNewDirectory use it.
Imports System.ComponentModel
Imports System.IO
''' <summary>
''' TreeView of direcotries
''' The selected path and the DirectoryPathChanged event are what the designer offers first.
''' </summary>
<Description("TreeView of direcotries"), DefaultProperty("SelectedPath"), DefaultEvent("DirectoryPathChanged"), ToolboxItem(True)> _
Public Class DirectoryTreeView
    Inherits System.Windows.Forms.TreeView

#Region " Attributes"
    'Varibles
    Private _DrivesLoaded As Boolean
    Private _ImageList As New ImageList
    Private RootIcon As Icon
    Private DriveIcon As Icon
    Private FolderIcon As Icon
    Private FolderOpenIcon As Icon
    Private NetworkIcon As Icon
    ''' <summary>
    ''' Folder icon cache, keyed by path plus "|" plus the open state; filled only by GetFolderIcon.
    ''' </summary>
    Private _folderIconHash As New Hashtable()
    ''' <summary>
    ''' Caches answers from HasSubdirectories, keyed by DirectoryInfo.
    ''' </summary>
    Private _directoryInfoHash As New Hashtable()
    Private _updating As Boolean
    ''' <summary>
    ''' When True and the process has fewer than 100 threads, GetFolderIcon skips the cache and asks
    ''' Drive.SystemFolder each time.
    ''' </summary>
    Private _multiThread As Boolean = True
    ''' <summary>
    ''' Display form of a path as built by ShowFile, with "&gt;" between the folders.
    ''' </summary>
    Private fileDirectory As String

    Private _showfiles As Boolean
    Private _spattern As String = "*.*"
    ''' <summary>
    ''' Tag of the last selected node, set in OnAfterSelect and read through SelectedPath.
    ''' </summary>
    Private _currentpath As String
    Private _Desktop As TreeNode
    Private _MyComputer As TreeNode
    Private _MyNetworkPlaces As TreeNode
    ''' <summary>
    ''' Text of the placeholder child that gives an unread node its plus sign; OnBeforeExpand finds
    ''' it as the first child and replaces it with the folder's real contents.
    ''' </summary>
    Private Const DUMMY_NODE As String = "*"


    ''' <summary>
    ''' The values follow the codes returned by kernel32 GetDriveType and by System.IO.DriveType
    ''' (Unknown 0 to Ram 6), so either result can be assigned directly.
    ''' </summary>
    Private Enum DriveType As Integer
        Unknown = 0
        NoRoot = 1
        Removeable = 2
        [Fixed] = 3
        Remote = 4
        Cdrom = 5
        Ramdisk = 6
    End Enum

    'Declare reference to GetDriveType function.
    Private Declare Function GetDriveType Lib "kernel32" (ByVal [Drive] As String) As Integer
#End Region

#Region " Load TreeViev"
    ''' <summary>
    ''' Loads DirectoryTreeView when creat
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Style
        Me.Indent = 31
        MyBase.ShowLines = False
        MyBase.Scrollable = True
        'Properties
        MyBase.CheckBoxes = False
        Me.ItemHeight = 17
        'Image constant
        RootIcon = New Icon(New DefaultIcon().GetIcon("mycomputer"), 16, 16)
        DriveIcon = New Icon(New DefaultIcon().GetIcon("drive"), 16, 16)
        FolderIcon = New Icon(New DefaultIcon().GetIcon("Folder"), 16, 16)
        FolderOpenIcon = New Icon(New DefaultIcon().GetIcon("OpenFolderClosed"), 16, 16)
        NetworkIcon = New Icon(New DefaultIcon().GetIcon("mynetwork"), 16, 16)

        _showfiles = False

        ' Node image indexes are positions in ilImages, named by IconIndex.
        MyBase.ImageList = ilImages
        MyBase.ImageIndex = IconIndex.FolderClosed
        MyBase.SelectedImageIndex = IconIndex.FolderClosed
        ' MyBase.ShowPlusMinus is set directly below, not through the shadowing property, so no
        ' tree is built before the handle exists.
        MyBase.ContextMenu = Me.cMenu
        'Plus-Minus on node
        MyBase.ShowPlusMinus = False
    End Sub

    ''' <summary>
    ''' The order must follow the 13 images in ilImages (0 to 12).
    ''' </summary>
    Private Enum IconIndex As Integer
        FolderClosed
        FolderOpen
        FixedDrive
        Desktop
        MyComputer
        MyNetworkPlaces
        Floppy
        Removable
        CDRom
        Remote
        MyDocuments
        ErrorDisk
        RamDisk
        ' 13 items  
    End Enum

    ''' <summary>
    ''' Drives are loaded here once the handle exists, not in the constructor.
    ''' </summary>
    Protected Overloads Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        ' The base call runs first so the native control exists before nodes are added. If the
        ' handle is recreated, this runs again and the tree is rebuilt from scratch.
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
            ' Unlike the constructor, setting the property from outside rebuilds the whole tree,
            ' so expanded nodes and the selection are reset.
            MyBase.ShowPlusMinus = ShowValue
            Me.LoadDrives()
        End Set
    End Property

    ''' <summary>
    ''' Load Drivers into TreeView. Rebuilds the whole tree, not only the drive list. initDirectoryStructure clears every node
    ''' first, so expanded folders and the selection are lost.
    ''' </summary>
    Public Sub LoadDrives()
        Dim DrivesArr As String()

        'make sure MyComputer is initialized
        Call initDirectoryStructure(False)

        ' Drive strings come back with a trailing separator, such as "C:\".
        DrivesArr = Directory.GetLogicalDrives
        Dim IconIdx As IconIndex
        Dim DrvType As DriveType

        'get the enumerator
        Dim i As IEnumerator
        Dim oTreeNode As TreeNode

        i = DrivesArr.GetEnumerator
        _MyComputer.Nodes.Clear()

        While (i.MoveNext())
            ' Display element.
            Try
                ' GetDriveType takes the root string, such as "C:\", and returns a code in the
                ' numbering used by the DriveType enum.
                DrvType = GetDriveType(i.Current)
            Catch ex As Exception
                ' Without kernel32 the framework tells the type, in the same numbering.
                DrvType = New DriveInfo(i.Current).DriveType
            End Try
            ' Unknown (0) has no case, so IconIdx keeps the previous drive's value, or 0
            ' (FolderClosed) for the first drive.
            Select Case DrvType
                Case DriveType.Cdrom
                    IconIdx = IconIndex.CDRom
                Case DriveType.Fixed
                    ' Drives A: and B: get the floppy icon whether they report Fixed or Removable.
                    If i.Current.ToString.StartsWith("A:") Or _
                                          i.Current.ToString.StartsWith("B:") Then
                        IconIdx = IconIndex.Floppy
                    Else
                        IconIdx = IconIndex.FixedDrive
                    End If
                Case DriveType.Ramdisk
                    IconIdx = IconIndex.RamDisk
                Case DriveType.Remote
                    IconIdx = IconIndex.Remote
                Case DriveType.Removeable
                    If i.Current.ToString.StartsWith("A:") Or _
                                          i.Current.ToString.StartsWith("B:") Then
                        IconIdx = IconIndex.Floppy
                    Else
                        IconIdx = IconIndex.Removable
                    End If
                Case DriveType.NoRoot
                    IconIdx = IconIndex.Removable
            End Select
            ' The node text drops the separator ("C:\" shows as "C:"), which is the form FindNode
            ' compares against. The Tag keeps the root path that OnBeforeExpand reads.
            Dim xnode As New TreeNode(Replace(i.Current, "\", ""), IconIdx, IconIdx)
            xnode.Tag = Replace(i.Current, "\\", "\")
            _MyComputer.Nodes.Add(xnode)
            ' The placeholder child makes the drive expandable without reading it yet.
            xnode.Nodes.Add(DUMMY_NODE)
        End While
        _DrivesLoaded = True
        ' The drives show at once, as in the tree of "My computer" with the drives as its children.
        _Desktop.Expand()
        _MyComputer.Expand()

    End Sub

    ''' <summary>
    ''' Returns True only when the parent path is found under My Computer, Utilities.Exisits reports
    ''' no folder of that name, and Utilities.Create reports success. Otherwise it returns False and
    ''' the tree is left unchanged.
    ''' </summary>
    Public Function CreateNewDirectory(ByVal ParentDirectory As String, ByVal DirectoryName As String) As Boolean
        Dim tn As TreeNode
        Dim tn2 As TreeNode

        tn = FindNode(ParentDirectory)
        If tn Is Nothing Then
            Return False
        Else
            If Not Utilities.Exisits(ParentDirectory & "\" & DirectoryName) AndAlso Utilities.Create(ParentDirectory & "\" & DirectoryName) Then
                tn2 = New TreeNode(DirectoryName, IconIndex.FolderClosed, IconIndex.FolderClosed)
                tn2.Tag = ParentDirectory & "\" & DirectoryName
                tn2.Nodes.Add(DUMMY_NODE)
                tn.Nodes.Add(tn2)

                ' LoadDrives clears every node, so the node added just above does not survive. The
                ' new folder reappears when its parent is read again from disk.
                LoadDrives()


                ' The result is not kept; the call is made to expand the drive and each folder
                ' down to the new directory, which loads them afresh.
                FindNode(ParentDirectory & "\" & DirectoryName)

                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Threads of this process, which GetFolderIcon weighs before asking the system for icons.
    ''' </summary>
    Private ReadOnly Property NumberOfThreads() As Integer
        Get
            ' Counts every thread of the current process, not only those started by this control.
            Return Process.GetCurrentProcess().Threads.Count
        End Get
    End Property

    ''' <summary>
    ''' Retrieves icon for node
    ''' </summary>
    Private Function GetFolderIcon(ByVal path As String, ByVal isOpen As Boolean) As Icon
        ' When this branch is taken, the icon is neither cached nor tested for subfolders.
        If NumberOfThreads < 100 AndAlso _multiThread Then
            Return Drive.SystemFolder.ToSystemFileType(path, isOpen)
        End If
        ' The cache key is the path with the open state, so each state keeps its own icon.
        Dim icon As Icon = CType(_folderIconHash(path & "|" & isOpen), Icon)
        ' Only folders that have subfolders are stored in the cache, so leaf folders go back to
        ' the stock icons on every call.
        If icon Is Nothing Then
            If HasSubdirectories(path) Then
                icon = Drive.SystemFolder.ToSystemFileType(path, isOpen)
                _folderIconHash(path & "|" & isOpen) = icon
            Else
                ' Folders without subfolders get the stock folder icons built in the constructor.
                If isOpen Then
                    icon = FolderOpenIcon
                Else
                    icon = FolderIcon
                End If
            End If
        End If
        Return icon
    End Function

    Private Function HasSubdirectories(ByVal dir As System.IO.DirectoryInfo) As Boolean
        ' A missing entry converts to False. A folder cached as having no subfolders is therefore
        ' checked on disk again at each call; only True answers are reused.
        Dim isHas As Boolean = CType(_directoryInfoHash(dir), Boolean)

        If isHas = False Then
            isHas = HasSubdirectories(dir.ToString)
            _directoryInfoHash(dir) = isHas

            Return isHas
        End If

        Return isHas
    End Function

    Private Function HasSubdirectories(ByVal Dir As String) As Boolean
        Try
            ' A path that names a file has no subfolders. A missing or unreadable directory makes
            ' EnumerateDirectories throw, and the Catch turns that into False.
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
        ' Closed-state wrapper over the two-argument GetFolderIcon.
        Return Me.GetFolderIcon(path, False)
    End Function

    ''' <summary>
    ''' Retrieves open icon for node
    ''' </summary>
    Private Function GetFolderOpenIcon(ByVal path As String) As Icon
        ' Open-state wrapper over the two-argument GetFolderIcon.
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
                ' Strips the leading "\\" and keeps everything up to and including the next
                ' separator; for example, "\\srv\share" gives "srv\share" and then "srv\".
                Dim pc As String = Mid(path, 3)
                pc = Mid(pc, 1, InStr(pc, "\"))

            Case Else
                ' FindNode expands the drive and each folder of the path below My Computer.
                Me.SelectedNode = FindNode(path)
        End Select
    End Sub
#End Region

#Region " Methods"

    ''' <summary>
    ''' Finds sting in node
    ''' </summary>
    ''' <returns>node[find]</returns>
    Private Function NodeFind(ByVal tnode As TreeNode, ByVal val As String) As TreeNode
        ' Depth-first search that returns the first node, in preorder, whose Text equals val
        ' exactly. Placeholder "*" children are compared like any other node.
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
        ' The first segment is skipped, for example "C:\Users\Docs" gives "Users>Docs"; the
        ' result replaces what fileDirectory held before.
        pathandfile = Split(dir, "\")
        fileDirectory = ""
        ' A path with one segment skips the loop, so "C:" gives "C:". A trailing separator leaves
        ' an empty last segment, so "C:\" gives "".
        For i = 1 To pathandfile.Length - 2
            fileDirectory = fileDirectory & pathandfile(i) & ">"
        Next
        fileDirectory = fileDirectory & pathandfile(pathandfile.Length - 1)
    End Sub

#End Region


#Region " Visual Studio Hides These Propertys From User "
    ''' <summary>
    ''' Each Shadows property in these regions has only a getter and is hidden from the designer,
    ''' the property grid and IntelliSense. Code holding a DirectoryTreeView reference therefore
    ''' cannot assign them, while the control itself still sets them through MyBase.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable( _
        System.ComponentModel.EditorBrowsableState.Never), _
         System.ComponentModel.Bindable(False), _
         System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property ImageList() As System.Windows.Forms.ImageList
        Get
            Return MyBase.ImageList
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
           System.ComponentModel.EditorBrowsableState.Never), _
            System.ComponentModel.Bindable(False), _
            System.ComponentModel.Browsable(False)> _
       Public Shadows ReadOnly Property ContextMenu() As System.Windows.Forms.ContextMenu
        Get
            Return MyBase.ContextMenu
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
        System.ComponentModel.EditorBrowsableState.Never), _
         System.ComponentModel.Bindable(False), _
         System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Nodes() As System.Windows.Forms.TreeNodeCollection
        Get
            Return MyBase.Nodes
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
             System.ComponentModel.EditorBrowsableState.Never), _
              System.ComponentModel.Bindable(False), _
              System.ComponentModel.Browsable(False)> _
         Public Shadows ReadOnly Property PathSeparator() As String
        Get
            Return MyBase.PathSeparator
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
           System.ComponentModel.EditorBrowsableState.Never), _
            System.ComponentModel.Bindable(False), _
            System.ComponentModel.Browsable(False)> _
       Public Shadows ReadOnly Property Text() As String
        Get
            Return MyBase.Text
        End Get
    End Property

#End Region

#Region " Hides From User "

    <System.ComponentModel.EditorBrowsable( _
     System.ComponentModel.EditorBrowsableState.Never), _
      System.ComponentModel.Bindable(False), _
      System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property CheckBoxes() As Boolean
        Get
            ' Returns a constant rather than the base value; the constructor sets the base
            ' CheckBoxes to False to match.
            Return False
        End Get
    End Property

    <System.ComponentModel.EditorBrowsable( _
     System.ComponentModel.EditorBrowsableState.Never), _
      System.ComponentModel.Bindable(False), _
      System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property FullRowSelect() As Boolean
        Get
            Return MyBase.FullRowSelect
        End Get
    End Property

    <System.ComponentModel.EditorBrowsable( _
    System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Bindable(False), _
     System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property ImageIndex() As Integer
        Get
            Return MyBase.ImageIndex
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
       System.ComponentModel.EditorBrowsableState.Never), _
        System.ComponentModel.Bindable(False), _
        System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property SelectedImageIndex() As Integer
        Get
            Return MyBase.SelectedImageIndex
        End Get
    End Property

    <System.ComponentModel.EditorBrowsable( _
    System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Bindable(False), _
     System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Scrollable() As Boolean
        Get
            Return MyBase.Scrollable
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
     System.ComponentModel.EditorBrowsableState.Never), _
      System.ComponentModel.Browsable(False), _
      System.ComponentModel.Bindable(False)> _
    Public Shadows ReadOnly Property ShowLines() As Boolean
        Get
            Return MyBase.ShowLines
        End Get
    End Property

    <System.ComponentModel.EditorBrowsable( _
       System.ComponentModel.EditorBrowsableState.Never), _
        System.ComponentModel.Bindable(False), _
        System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property ShowRootLines() As Boolean
        Get
            Return MyBase.ShowRootLines
        End Get
    End Property

    <System.ComponentModel.EditorBrowsable( _
      System.ComponentModel.EditorBrowsableState.Never), _
       System.ComponentModel.Bindable(False), _
       System.ComponentModel.Browsable(False)> _
   Public Shadows ReadOnly Property Sorted() As Boolean
        Get
            Return MyBase.Sorted
        End Get
    End Property
    <System.ComponentModel.EditorBrowsable( _
   System.ComponentModel.EditorBrowsableState.Never), _
   System.ComponentModel.Bindable(False), _
    System.ComponentModel.Browsable(False)> _
Public Shadows ReadOnly Property LabelEdit() As Boolean
        Get
            Return MyBase.LabelEdit
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Read by OnBeforeExpand only when a folder is first loaded, so changing it affects only
    ''' folders not yet expanded.
    ''' </summary>
    Public Property ShowFiles() As Boolean
        Get
            Return _showfiles
        End Get
        Set(ByVal Value As Boolean)
            _showfiles = Value
        End Set
    End Property

    ''' <summary>
    ''' File filter passed to Directory.GetFiles when ShowFiles is on; defaults to "*.*".
    ''' </summary>
    Public Property SearchPattern() As String
        Get
            Return _spattern
        End Get
        Set(ByVal Value As String)
            _spattern = Value
        End Set
    End Property

    Public ReadOnly Property SelectedPath() As String
        Get
            ' Doubled separators are collapsed, so a Tag of "C:\\Temp" reads as "C:\Temp".
            Return Replace(_currentpath, "\\", "\")
        End Get
    End Property

    Private Sub DirectoryTreeView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim clickedpt As Point
            Dim nd As TreeNode
            ' The click is in client coordinates already.
            clickedpt = New Point(e.X, e.Y)
            nd = GetNodeAt(clickedpt)
            If nd Is Nothing Then Exit Sub
            ' The menu appears only on nodes showing the closed-folder, open-folder or fixed-drive
            ' image. Desktop, My Computer, removable, floppy, CD and network drives get no menu.
            If nd.ImageIndex <> IconIndex.FolderClosed And nd.ImageIndex <> IconIndex.FolderOpen And nd.ImageIndex <> IconIndex.FixedDrive Then Exit Sub

            ' Only one of Expand and Collapse is visible, chosen by the node's current state.
            If nd.IsExpanded = True Then
                miExpand.Visible = False : miCollaspe.Visible = True
            Else
                miExpand.Visible = True : miCollaspe.Visible = False
            End If

            ' The menu's items act on the selected node.
            Me.SelectedNode = nd
            ' The point is relative to the control, matching the coordinates the mouse event
            ' supplied.
            Me.cMenu.Show(Me, clickedpt)
        End If
    End Sub

    Private Sub miRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRefresh.Click
        Me.LoadDrives()
    End Sub

    Private Sub miExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExpand.Click
        ' Expanding runs OnBeforeExpand, which reads the folder if it still holds the placeholder.
        Me.SelectedNode.Expand()
    End Sub

    Private Sub miCollaspe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCollaspe.Click
        Me.SelectedNode.Collapse()
    End Sub

    ''' <summary>
    ''' Clears the whole tree and recreates the two fixed roots. My Computer gets an empty Tag,
    ''' which OnBeforeExpand reads as "do not load", and is added before the desktop folders so it
    ''' is always Desktop's first child.
    ''' </summary>
    Private Sub initDirectoryStructure(ByVal mydocs As Boolean)
        MyBase.Nodes.Clear()

        _Desktop = New TreeNode("Desktop")
        _Desktop.Tag = Utilities.GetSpecialFolder(Environment.SpecialFolder.DesktopDirectory)
        _Desktop.ImageIndex = IconIndex.Desktop
        _Desktop.SelectedImageIndex = IconIndex.Desktop

        MyBase.Nodes.Add(_Desktop)

        _MyComputer = New TreeNode("My Computer")
        _MyComputer.Tag = ""
        _MyComputer.ImageIndex = IconIndex.MyComputer
        _MyComputer.SelectedImageIndex = IconIndex.MyComputer
        _Desktop.Nodes.Add(_MyComputer)

        'display all directories under desktop
        Dim s As String
        Dim DirArr As String()
        Dim Dirs As IEnumerator
        Dim tn As TreeNode

        ' A missing desktop folder adds no folders; an unreadable one throws out to the caller of
        ' LoadDrives.
        DirArr = If(Directory.Exists(_Desktop.Tag), Directory.GetDirectories(_Desktop.Tag), New String() {})
        Dirs = DirArr.GetEnumerator

        While Dirs.MoveNext
            'strip out folder name path
            s = Mid(Dirs.Current, InStrRev(Dirs.Current, Path.DirectorySeparatorChar) + 1)

            tn = New TreeNode(s, IconIndex.FolderClosed, IconIndex.FolderClosed)
            tn.Tag = Dirs.Current

            ' Desktop folders start unread, like the drives, and are loaded on first expand.
            tn.Nodes.Add(New TreeNode(DUMMY_NODE))
            _Desktop.Nodes.Add(tn)

        End While

    End Sub

    Private Function FindNode(ByVal path As String) As TreeNode

        Dim tNode As TreeNode
        Dim foundTn As TreeNode
        Dim tn As TreeNode
        Dim s As String()
        Dim ind As Integer
        ' With the default PathSeparator "\", "C:\Temp\Logs" splits into "C:", "Temp" and "Logs".
        ' Matching is by exact node text, so case must agree.
        s = Split(Replace(path, IO.Path.DirectorySeparatorChar, MyBase.PathSeparator), MyBase.PathSeparator)
        ' The root as the drive node shows it: "C:" for "C:\", "/" for "/".
        s(0) = Replace(IO.Path.GetPathRoot(path), "\", "")
        ' Only drives under My Computer are searched, not the desktop folders under Desktop.
        For Each tNode In _MyComputer.Nodes
            If s(0) = tNode.Text Then
                foundTn = tNode
                Exit For
            End If
        Next
        If Not foundTn Is Nothing Then
            'expand it
            tNode.Expand()
            tn = foundTn
            ' Each matched folder is expanded so its own children exist for the next segment. A
            ' segment with no matching child leaves tn where it was.
            For ind = 1 To s.Length - 1
                For Each tNode In tn.Nodes
                    If tNode.Text = s(ind) Then
                        tn = tNode
                        tNode.Expand()
                        Exit For
                    End If
                Next
                If tn Is Nothing Then Return Nothing
            Next
            Return tn
        Else
            Return Nothing
        End If
    End Function

    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False)> _
    Protected Overrides Sub OnBeforeExpand(ByVal e As System.Windows.Forms.TreeViewCancelEventArgs)
        ' Only the closed-folder image is swapped; drive, desktop and other special icons stay as
        ' they are.
        If e.Node.ImageIndex = IconIndex.FolderClosed Then
            e.Node.ImageIndex = IconIndex.FolderOpen
            e.Node.SelectedImageIndex = IconIndex.FolderOpen
        End If

        ' Selecting here runs OnAfterSelect, so expanding a node also raises DirectoryPathChanged.
        SelectedNode = e.Node

        If e.Node.Tag = "" Then
            'then its MyComputer, and need not be expanded
        Else
            ' Folders are read only while the placeholder is the first child. Once loaded, a node
            ' is not read again until LoadDrives rebuilds the tree.
            If e.Node.Nodes(0).Text = DUMMY_NODE Then
                e.Node.Nodes.Clear()
                Try
                    Dim DirArr As String()
                    Dim s As String
                    Dim tn As TreeNode

                    s = e.Node.Tag

                    ' "C:\Temp" becomes "C:\Temp\"; a drive tag like "C:\" or "/" stays as it is.
                    If Strings.Right(s, 1) <> Path.DirectorySeparatorChar Then s = s & Path.DirectorySeparatorChar

                    DirArr = Directory.GetDirectories(s)

                    Dim Dirs As IEnumerator

                    Dirs = DirArr.GetEnumerator
                    Cursor = Cursors.WaitCursor
                    While Dirs.MoveNext

                        ' Removes the parent prefix, which already ends in a separator, from the
                        ' full path, so "C:\Temp\" and "C:\Temp\Logs" give "Logs".
                        tn = New TreeNode(Replace(Mid(Dirs.Current, Len(s) + 1), "\", ""), IconIndex.FolderClosed, IconIndex.FolderClosed)
                        tn.Tag = Dirs.Current

                        e.Node.Nodes.Add(tn)
                        tn.Nodes.Add(DUMMY_NODE)

                    End While

                    'if no directories under current directory then set ImageIndex to no plus
                    If e.Node.Nodes.Count = 0 Then
                        e.Node.ImageIndex = IconIndex.FolderClosed
                        e.Node.SelectedImageIndex = IconIndex.FolderClosed
                    End If

                    If _showfiles = True Then
                        'add files in sub dir of current directory
                        Dim FileArr As String()
                        ' Files are searched in the same folder only, not in subfolders.
                        FileArr = Directory.GetFiles(s, _spattern)

                        Dim fil As IEnumerator

                        fil = FileArr.GetEnumerator

                        While fil.MoveNext
                            Dim tn2 As TreeNode
                            Dim f As New DefaultIcon
                            Dim flName As String
                            f.DefaultIconFileName = "default.ico"
                            flName = Replace(Mid(fil.Current, Len(s) + 1), "\", "")
                            ' The extension passed on is everything after the first dot, so
                            ' "report.final.pdf" gives "final.pdf". A name with no dot makes InStr
                            ' return 0, and the whole name is used.
                            Dim ic As System.Drawing.Icon = f.GetIcon(Mid(flName, InStr(flName, ".") + 1))
                            Dim ik As IList = ilImages.Images

                            Dim imgidx As Integer
                            Dim i As Integer
                            For i = 0 To ik.Count - 1
                                If ik.Item(i).Equals(ic) Then
                                    imgidx = i
                                End If
                            Next
                            If i = ik.Count Then
                                ilImages.Images.Add(ic)
                            End If
                            tn2 = New TreeNode(flName, i, i)
                            'no tag will exist since is a file...

                            e.Node.Nodes.Add(tn2)
                        End While

                    End If

                Catch ex As Exception
                    'the directory may not be accessible
                    e.Node.Nodes.Clear()
                    ' The placeholder was removed above, so a folder that failed to load is not
                    ' retried until the tree is rebuilt.
                    If e.Node.ImageIndex = IconIndex.FolderOpen Then
                        e.Node.ImageIndex = IconIndex.FolderClosed
                        e.Node.SelectedImageIndex = IconIndex.FolderClosed
                    End If

                Finally
                    ' Runs whether loading succeeded or threw, so the wait cursor never stays on.
                    Cursor = Cursors.Default
                End Try
            End If
        End If

    End Sub

    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False)> _
    Protected Overrides Sub OnAfterSelect(ByVal e As System.Windows.Forms.TreeViewEventArgs)

        ' The Tag is the full disk path. File nodes have no Tag, so selecting one leaves
        ' _currentpath empty.
        _currentpath = e.Node.Tag

        ' Subscribers get both the disk path and the tree path; for example, a Temp folder on
        ' drive C gives "C:\Temp" and "Desktop\My Computer\C:\Temp" with the default separator.
        RaiseEvent DirectoryPathChanged(Me, _currentpath, e.Node.FullPath)

    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
    Protected Overrides Sub OnBeforeCollapse(ByVal e As System.Windows.Forms.TreeViewCancelEventArgs)
        ' Mirrors OnBeforeExpand: only the open-folder image is switched back, and the loaded
        ' children stay in place.
        If e.Node.ImageIndex = IconIndex.FolderOpen Then
            e.Node.ImageIndex = IconIndex.FolderClosed
            e.Node.SelectedImageIndex = IconIndex.FolderClosed
        End If

        SelectedNode = e.Node

    End Sub

    Private Delegate Sub BeforeCheckEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    ''' <summary>
    ''' The public notice of a new selection, raised only from OnAfterSelect.
    ''' </summary>
    Event DirectoryPathChanged(ByVal sender As Object, ByVal Path As String, ByVal TreeVeiwFullPath As String)
    Private Delegate Sub AfterCheckEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    Private Delegate Sub AfterSelectEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    ''' <summary>
    ''' These Private Shadows events hide the TreeView events of the same names from code typed as
    ''' DirectoryTreeView, leaving DirectoryPathChanged as the selection event it sees.
    ''' </summary>
    Private Shadows Event AfterCheck As AfterCheckEventHandler
    Private Shadows Event AfterSelect As AfterSelectEventHandler
    Private Shadows Event BeforeCheck As BeforeCheckEventHandler

End Class
