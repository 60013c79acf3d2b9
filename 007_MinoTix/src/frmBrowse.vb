''' <summary>
''' Folder-picker dialog: on load the directory tree is filled with drives, and OK stores the tree's
''' selected path in LastFolderLocation before closing with an OK result for the caller to check.
''' </summary>
Public Class frmBrowse

    Private _FolderPath As String

    Public ReadOnly Property FolderPath() As String
        Get
            Return _FolderPath
        End Get
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' On Error Resume Next skips any failure reading the selection, so the dialog still closes
        ' with OK.
        LastFolderLocation = DirectoryTreeView1.SelectedPath
        Me.Close()
    End Sub


    Private Sub frmBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        DirectoryTreeView1.LoadDrives()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
