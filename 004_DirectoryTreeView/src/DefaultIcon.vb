Friend Class DefaultIcon
    Private _DefaultIcon As String = "default.ico"

    Private _size As Size

    <System.Runtime.InteropServices.DllImport("shell32", EntryPoint:="ExtractIcon", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
    Private Shared Function ExtractIcon(ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr : End Function
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="DestroyIcon", SetLastError:=True)>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean : End Function

    Public Property IconSize() As Size
        Get
            Return _size
        End Get
        Set(ByVal value As Size)
            _size = value
        End Set
    End Property

    Public Property DefaultIconFileName() As String
        Get
            Return _DefaultIcon
        End Get
        Set(ByVal value As String)
            _DefaultIcon = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the DefaultIcon of the class registered for "." &amp; type under HKEY_CLASSES_ROOT;
    ''' any exception falls back to DefaultIconFileName, an icon built into this library
    ''' (a blank placeholder).
    ''' </summary>
    Public Function GetIcon(ByVal type As String) As Icon
        Try
            'Get Soorce type
            Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("." & type, False)

            'Get application specific information
            Dim classKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(CStr(regKey.GetValue("")), False)
            regKey.Close()
            regKey = classKey.OpenSubKey("DefaultIcon")
            classKey.Close()
            If Not regKey Is Nothing Then
                ' The value is split at its first comma, for example "app.dll,3" gives file
                ' "app.dll" and index 3; a value with no comma is the file alone, with index 0.
                Dim value As String = regKey.GetValue("").ToString() & If(InStr(regKey.GetValue("").ToString(), ",") = 0, ",0", "")
                regKey.Close()
                Dim key As String = Mid(value, 1, InStr(value, ",") - 1)
                Dim index As Integer = CInt(Mid(value, InStr(value, ",") + 1))
                Dim hIcn As IntPtr = ExtractIcon(Diagnostics.Process.GetCurrentProcess().Handle, key, index)
                Dim icn As Icon = Icon.FromHandle(hIcn)

                ' The result is rescaled to IconSize, which is (0, 0) unless it was set. It is a copy,
                ' so the extracted icon and its handle are released once it is made.
                GetIcon = New Icon(icn, _size)
                icn.Dispose()
                DestroyIcon(hIcn)
                Return GetIcon
            Else
                Using icn As Icon = New Icon(GetType(DefaultIcon), _DefaultIcon)
                    Return New Icon(icn, _size)
                End Using
            End If
        Catch ex As Exception
            Using icn As Icon = New Icon(GetType(DefaultIcon), _DefaultIcon)
                Return New Icon(icn, _size)
            End Using
        End Try
    End Function

End Class
