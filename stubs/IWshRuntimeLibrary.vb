' Stand-in for the Windows Script Host's COM library (IWshRuntimeLibrary), which this machine
' can't have. It holds only what Functions calls: FileSystemObject.GetFolder and the folder's
' IsRootFolder and DateCreated, both taken from the file system.
Namespace Global.IWshRuntimeLibrary

    Public Class FileSystemObject
        Public Function GetFolder(ByVal FolderPath As String) As Folder
            Return New Folder(New System.IO.DirectoryInfo(FolderPath))
        End Function
    End Class

    Public Class Folder
        Private MyDirInfo As System.IO.DirectoryInfo

        Public Sub New(ByVal DirInfo As System.IO.DirectoryInfo)
            MyDirInfo = DirInfo
        End Sub

        Public ReadOnly Property IsRootFolder() As Boolean
            Get
                Return MyDirInfo.Parent Is Nothing
            End Get
        End Property

        Public ReadOnly Property DateCreated() As Date
            Get
                Return MyDirInfo.CreationTime
            End Get
        End Property
    End Class

End Namespace
