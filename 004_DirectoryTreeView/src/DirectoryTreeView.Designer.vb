Partial Class DirectoryTreeView
    Inherits System.Windows.Forms.TreeView

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ilImages As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents miRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents miExpand As System.Windows.Forms.MenuItem
    Friend WithEvents miCollaspe As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DirectoryTreeView))
        Me.ilImages = New System.Windows.Forms.ImageList(Me.components)
        Me.cMenu = New System.Windows.Forms.ContextMenu()
        Me.miRefresh = New System.Windows.Forms.MenuItem()
        Me.miCollaspe = New System.Windows.Forms.MenuItem()
        Me.miExpand = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'ilImages
        '
        Me.ilImages.ImageStream = CType(resources.GetObject("ilImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilImages.TransparentColor = System.Drawing.Color.Transparent
        'The resources hold no image stream: blank placeholders stand in the order of IconIndex
        For Each idx As IconIndex In [Enum].GetValues(GetType(IconIndex))
            Me.ilImages.Images.Add(New DefaultIcon().GetIcon(idx.ToString()))
        Next
        Me.ilImages.Images.SetKeyName(0, "")
        Me.ilImages.Images.SetKeyName(1, "")
        Me.ilImages.Images.SetKeyName(2, "")
        Me.ilImages.Images.SetKeyName(3, "")
        Me.ilImages.Images.SetKeyName(4, "")
        Me.ilImages.Images.SetKeyName(5, "")
        Me.ilImages.Images.SetKeyName(6, "")
        Me.ilImages.Images.SetKeyName(7, "")
        Me.ilImages.Images.SetKeyName(8, "")
        Me.ilImages.Images.SetKeyName(9, "")
        Me.ilImages.Images.SetKeyName(10, "")
        Me.ilImages.Images.SetKeyName(11, "")
        Me.ilImages.Images.SetKeyName(12, "")
        '
        'cMenu
        '
        Me.cMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miRefresh, Me.miCollaspe, Me.miExpand})
        '
        'miRefresh
        '
        Me.miRefresh.Index = 0
        Me.miRefresh.Text = "&Refresh"
        '
        'miCollaspe
        '
        Me.miCollaspe.Index = 1
        Me.miCollaspe.Text = "&Collaspe"
        Me.miCollaspe.Visible = False
        '
        'miExpand
        '
        Me.miExpand.Index = 2
        Me.miExpand.Text = "&Expand"
        '
        'DirectoryTreeView
        '
        Me.ResumeLayout(False)

    End Sub
End Class
