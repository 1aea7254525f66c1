' Stand-in for kernel32's GetDriveType, shell32's SHGetFileInfo and user32's DestroyIcon, which
' this machine can't have. The first two keep the names and signatures of the Declare statements
' they replace, so no caller changes.
Partial Module Functions

    ''' <summary>
    ''' Stands in for the drives: a drive is the folder named like it ("E:") in the working
    ''' directory, which is what New DirectoryInfo("E:") reads. Such a drive answers DRIVE_CDROM,
    ''' any other DRIVE_NO_ROOT_DIR. The trailing backslash of "E:\" is dropped, since under
    ''' MONO_IOMAP=all only "E:" finds that folder.
    ''' </summary>
    Private Function GetDriveType(ByVal nDrive As String) As Integer
        If System.IO.Directory.Exists(nDrive.TrimEnd("\"c)) Then
            Return DRIVE_CDROM
        End If
        Return DRIVE_NO_ROOT_DIR
    End Function

    ''' <summary>
    ''' Stands in for the shell's icons: psfi.hIcon gets a handle to a blank icon, 16 pixels with
    ''' SHGFI_SMALLICON and 32 without, and the answer is non-zero.
    ''' </summary>
    Public Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
        Dim IconSize As Integer = If((uFlags And SHGFI_SMALLICON) <> 0, 16, 32)
        Using BlankIcon As New Bitmap(IconSize, IconSize)
            psfi.hIcon = BlankIcon.GetHicon()
        End Using
        Return New IntPtr(1)
    End Function

    ''' <summary>
    ''' Stands in for user32's DestroyIcon. Here an icon handle, from Bitmap.GetHicon or from
    ''' SHGetFileInfo above, is an image of libgdiplus, which GdipDisposeImage frees.
    ''' </summary>
    Public Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
        Return GdipDisposeImage(hIcon) = 0
    End Function

    Private Declare Function GdipDisposeImage Lib "gdiplus.dll" (ByVal image As IntPtr) As Integer

End Module
