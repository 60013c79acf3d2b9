Namespace Drive
    ''' <summary>
    ''' Icons of folders as the system shows them; where the system gives none, the stock folder
    ''' icons of DefaultIcon.
    ''' </summary>
    Friend Class SystemFolder
        Public Shared Function ToSystemFileType(ByVal path As String, ByVal isOpen As Boolean) As Icon
            Using icn As Icon = New DefaultIcon().GetIcon(If(isOpen, "OpenFolderClosed", "Folder"))
                Return New Icon(icn, 16, 16)
            End Using
        End Function
    End Class
End Namespace
