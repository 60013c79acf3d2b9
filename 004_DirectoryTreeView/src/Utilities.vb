' Wraps System.IO directory calls and Environment folder lookups in shared members, with no state
' of their own. Each member passes its path straight to the framework. Info checks Exisits before
' building a DirectoryInfo. Create and Delete catch every exception and report the outcome as a
' Boolean. The two listing functions grow an array by one slot per entry.
Imports System.IO

Class Utilities

    Public Shared Function GetSpecialFolder(ByVal folder As Environment.SpecialFolder) As String
        Return Environment.GetFolderPath(folder)
    End Function

    Public Shared ReadOnly Property CurrentDirectory() As String
        Get
            Return Directory.GetCurrentDirectory
        End Get
    End Property

    Public Shared Function Exisits(ByVal Path As String) As Boolean
        Return Directory.Exists(Path)
    End Function

    Public Shared Function Info(ByVal path As String) As DirectoryInfo
        ' Gives Nothing instead of throwing when the path is not an existing directory.
        If Exisits(path) Then
            Return New DirectoryInfo(path)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function Create(ByVal Path As String) As Boolean
        Try
            ' CreateDirectory also creates any missing parent folders and does not fail if the
            ' folder already exists.
            Directory.CreateDirectory(Path)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Shared Function Delete(ByVal Path As String) As Boolean
        Try
            ' True makes the delete recursive, so files and subfolders go too.
            Directory.Delete(Path, True)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gives Nothing, not an empty array, when the folder holds no files. Nothing is caught here,
    ''' so a missing or unreadable path throws to the caller.
    ''' </summary>
    Public Shared Function Files(ByVal Path As String) As FileInfo()
        Dim DirFls As String()
        Dim fi() As FileInfo
        Dim Fl As String
        DirFls = Directory.GetFiles(Path)
        For Each Fl In DirFls
            If fi Is Nothing Then
                ReDim fi(0)
                fi(0) = New FileInfo(Fl)
            Else
                ' Each pass adds one slot: with two items, ReDim to upper bound 2 gives three
                ' slots, and the new FileInfo goes in slot 2.
                ReDim Preserve fi(fi.Length)
                fi(fi.GetUpperBound(0)) = New FileInfo(Fl)
            End If
        Next
        Return fi
    End Function

    ''' <summary>
    ''' Works like Files for subfolders and gives Nothing when there are none.
    ''' </summary>
    Public Shared Function SubDirectories(ByVal path As String) As DirectoryInfo()
        Dim Dirs As String()
        Dim di() As DirectoryInfo
        Dim Dr As String
        Dirs = Directory.GetDirectories(path)
        For Each Dr In Dirs
            If di Is Nothing Then
                ReDim di(0)
                di(0) = New DirectoryInfo(Dr)
            Else
                ReDim Preserve di(di.Length)
                di(di.GetUpperBound(0)) = New DirectoryInfo(Dr)
            End If
        Next
        Return di
    End Function

    Public Shared Function SystemDirectory() As DirectoryInfo
        Return New DirectoryInfo(Environment.SystemDirectory)
    End Function

    ''' <summary>
    ''' Takes the path as a property argument, so callers read and set a folder's timestamp with the
    ''' same property.
    ''' </summary>
    Public Shared Property CreationTime(ByVal path As String) As Date
        Get
            Return Directory.GetCreationTime(path)
        End Get
        Set(ByVal Value As Date)
            Directory.SetCreationTime(path, Value)
        End Set
    End Property

    Public Shared Property LastAccessTime(ByVal path As String) As Date
        Get
            Return Directory.GetLastAccessTime(path)
        End Get
        Set(ByVal Value As Date)
            Directory.SetLastAccessTime(path, Value)
        End Set
    End Property

    Public Shared Property LastWriteTime(ByVal path As String) As Date
        Get
            Return Directory.GetLastWriteTime(path)
        End Get
        Set(ByVal Value As Date)
            Directory.SetLastWriteTime(path, Value)
        End Set
    End Property

End Class
