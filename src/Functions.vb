' Catalogs a directory tree, usually the root of a removable or optical drive, into Disc,
' DiscFolder and DiscFile objects with summed sizes and counts. It saves that catalog with a
' BinaryWriter, loads it back, fills TreeViews from it, maps a selected node back to its folder,
' searches names and formats sizes for display. Capture runs DiscInfoToDisc into the recursive
' DirInfoToDiscFolder, and saving runs DiscToFile, which writes a header and then a flat list of
' folder and file records. Loading runs FileToDisc, which reads the header, collects the records
' in FileToTempFolder and rebuilds the hierarchy from ID and ParentID in FileToTempFolder2, so
' every reader must take its fields in exactly the order and types its writer put them.
' Node-to-folder lookups rely on tree nodes being added in the same order as each folder's Folders
' list, and search results and icons are kept on FormMain, which the search and load code reach
' directly.
Imports System.Runtime.InteropServices
Imports System.IO
Imports MyDiscHelper.MyDiscHelper

Module Functions

    ''' <summary>
    ''' These values are the drive kinds returned by the Win32 GetDriveType call, and GetCDROMDrive
    ''' compares its results against them.
    ''' </summary>
    Private Const DRIVE_UNKNOWN As Integer = 0
    Private Const DRIVE_NO_ROOT_DIR As Integer = 1
    Private Const DRIVE_REMOVABLE As Integer = 2
    Private Const DRIVE_FIXED As Integer = 3
    Private Const DRIVE_REMOTE As Integer = 4
    Private Const DRIVE_CDROM As Integer = 5
    Private Const DRIVE_RAMDISK As Integer = 6
    ''' <summary>
    ''' Module-wide loop variable shared by EnumFile and EnumDir. A nested call overwrites it, so
    ''' each loop reads FullName into the call's argument before recursing and does not use it
    ''' afterwards.
    ''' </summary>
    Private TempDirInfo As DirectoryInfo
    ''' <summary>
    ''' Resolved to an absolute path against the process's current directory when the module is
    ''' first used, so a later change of current directory does not move it.
    ''' </summary>
    Public Config_File_Path As String = IO.Path.GetFullPath("Data\Collections.cfg")
    ''' <summary>
    ''' Flags for the Windows shell call SHGetFileInfo, which fills the SHFILEINFO structure
    ''' declared at the end of this module.
    ''' </summary>
    Public Const SHGFI_ICON As Integer = &H100
    Public Const SHGFI_SMALLICON As Integer = &H1 '小图标 
    Public Const SHGFI_LARGEICON As Integer = &H0 '大图标
    Public Const FILE_ATTRIBUTE_NORMAL As Integer = &H80
    Public Const SHGFI_USEFILEATTRIBUTES = &H10
    ''' <summary>
    ''' Scripting FileSystemObject, used here only as a second way to read a folder's creation date
    ''' when DirectoryInfo cannot.
    ''' </summary>
    Private FSO As New IWshRuntimeLibrary.FileSystemObject
    Public CurrentLang As Functions.Language = Language.CH

    ''' <summary>
    ''' Counts only the files directly in Path, not those in its subfolders; a missing Path throws
    ''' from GetFiles.
    ''' </summary>
    Function GetFiles(ByVal Path As String) As Integer
        Dim DirInfo As New DirectoryInfo(Path)
        Return DirInfo.GetFiles.Length
    End Function

    ''' <summary>
    ''' Counts only the immediate subfolders of Path.
    ''' </summary>
    Function GetDirs(ByVal Path As String) As Integer
        Dim DirInfo As New DirectoryInfo(Path)
        Return DirInfo.GetDirectories.Length
    End Function

    Public Enum Language
        EN = 1
        CH = 2
    End Enum

    ''' <summary>
    ''' Counts every file under Path at any depth by adding each subfolder's recursive total to the
    ''' files directly in Path.
    ''' </summary>
    Function EnumFile(ByVal Path As String) As Integer
        Dim MyDirInfo As New DirectoryInfo(Path)
        Dim TotalFiles As Integer
        For Each TempDirInfo In MyDirInfo.GetDirectories
            TotalFiles += EnumFile(TempDirInfo.FullName)
        Next
        TotalFiles += MyDirInfo.GetFiles.Length
        MyDirInfo = Nothing
        Return TotalFiles
    End Function

    ''' <summary>
    ''' Counts every folder below Path at any depth, not Path itself, with each subfolder counting
    ''' one plus its own descendants. For Path holding A (with A1 and A2) and B, A gives 2 + 1 = 3
    ''' and B gives 1, so the result is 4.
    ''' </summary>
    Function EnumDir(ByVal Path As String) As Integer
        Dim MyDirInfo As New DirectoryInfo(Path)
        Dim TotalDir As Integer
        For Each TempDirInfo In MyDirInfo.GetDirectories
            If TempDirInfo.GetDirectories.Length = 0 Then
                TotalDir += 1
            Else
                TotalDir += EnumDir(TempDirInfo.FullName) + 1
            End If
        Next
        MyDirInfo = Nothing
        Return TotalDir
    End Function

    ''' <summary>
    ''' Masks the path's attributes with FileAtt, so the result is nonzero exactly when one of the
    ''' asked attributes is set; callers use it as a Boolean through implicit conversion.
    ''' </summary>
    Function GetInfo(ByVal Path As String, ByVal FileAtt As FileAttributes) As FileAttributes
        Return File.GetAttributes(Path) And FileAtt
    End Function

    ''' <summary>
    ''' Sums the lengths of all files under a directory recursively. When the path is not a
    ''' directory, it is opened as a file and its length is returned instead.
    ''' </summary>
    Function DirSize(ByVal DirInfo As DirectoryInfo) As Long
        Dim TotalSize As Long = 0
        Dim TempDirInfo As DirectoryInfo
        Dim TempFileInfo As FileInfo
        If GetInfo(DirInfo.FullName, FileAttributes.Directory) Then
            For Each TempFileInfo In DirInfo.GetFiles
                TotalSize += TempFileInfo.Length
            Next
            For Each TempDirInfo In DirInfo.GetDirectories
                TotalSize += DirSize(TempDirInfo)
            Next
        Else
            TempFileInfo = New FileInfo(DirInfo.FullName)
            TotalSize = TempFileInfo.Length
        End If
        Return TotalSize
    End Function

    ''' <summary>
    ''' Copies one file's name, extension, UTC times, attribute flags and length into a DiscFile
    ''' with the given ID and ParentID. For a file that no longer exists, the times and flags keep
    ''' their defaults, Size is 0 and IsExists is cleared; this is the only case in which IsExists
    ''' is set here.
    ''' </summary>
    Function FileInfoToDiscFile(ByVal MyFileInfo As FileInfo, ByVal ID As String, ByVal ParentID As String) As DiscFile
        Dim TempDiscFile As New DiscFile
        With MyFileInfo
            TempDiscFile.ID = ID
            TempDiscFile.ParentID = ParentID
            TempDiscFile.FileName = .Name
            TempDiscFile.FileType = .Extension
            If .Exists Then
                TempDiscFile.CreatedDate = .CreationTimeUtc
                TempDiscFile.ModifiedDate = .LastWriteTimeUtc
                TempDiscFile.AccessedDate = .LastAccessTimeUtc
                TempDiscFile.IsArchive = GetInfo(.FullName, FileAttributes.Archive)
                TempDiscFile.IsHidden = GetInfo(.FullName, FileAttributes.Hidden)
                TempDiscFile.IsReadOnly = GetInfo(.FullName, FileAttributes.ReadOnly)
            End If
            If Not .Exists Then
                TempDiscFile.Size = 0
                TempDiscFile.IsExists = False
            Else
                TempDiscFile.Size = .Length
            End If
        End With
        Return TempDiscFile
    End Function

    ''' <summary>
    ''' Builds the catalog entry for one folder, recursing into subfolders first so their sizes and
    ''' counts are ready to be summed. Children get IDs made of the parent ID, a dot and a counter
    ''' that runs over subfolders and then files. A folder "0" with two subfolders and one file
    ''' gives "0.0", "0.1" and "0.2", each with ParentID "0", and FileToTempFolder2 uses these IDs
    ''' to rebuild the tree after loading.
    ''' </summary>
    Function DirInfoToDiscFolder(ByVal DirInfo As DirectoryInfo, ByVal ID As String, ByVal ParentID As String) As DiscFolder
        Dim TempDiscFolder As New DiscFolder
        Dim TempDirInfo As DirectoryInfo
        Dim TempFileInfo As FileInfo
        Dim FolderNum As Integer = 0
        If DirInfo.Exists Then
            ' A folder the system keeps closed is kept without contents, as ShowDirInfo shows it.
            Try
                For Each TempDirInfo In DirInfo.GetDirectories
                    TempDiscFolder.Folders.Add(DirInfoToDiscFolder(TempDirInfo, ID & "." & FolderNum, ID))
                    FolderNum += 1
                Next
                For Each TempFileInfo In DirInfo.GetFiles
                    TempDiscFolder.Files.Add(FileInfoToDiscFile(TempFileInfo, ID & "." & FolderNum, ID))
                    FolderNum += 1
                Next
            Catch ex As UnauthorizedAccessException
            End Try
        End If
        ' FolderSize is the sum of this folder's catalogued files plus the FolderSize of each
        ' catalogued subfolder, so a folder whose contents could not be listed counts as 0.
        With TempDiscFolder
            .FolderName = DirInfo.Name
            .ID = ID
            .ParentID = ParentID
            Dim TempFile As DiscFile
            For Each TempFile In .Files
                .FolderSize += TempFile.Size
            Next
            Dim TempFolder As DiscFolder
            For Each TempFolder In .Folders
                .FolderSize += TempFolder.FolderSize
            Next
            ' ContainFileNum and ContainFolderNum are the direct counts read from disk; if listing
            ' is refused, they keep their defaults.
            If DirInfo.Exists Then
                Try
                    .ContainFileNum = DirInfo.GetFiles.Length
                    .ContainFolderNum = DirInfo.GetDirectories.Length
                Catch ex As UnauthorizedAccessException
                End Try
            Else
                .ContainFileNum = 0
                .ContainFolderNum = 0
                .IsExists = False
            End If
            ' Each subfolder adds itself plus all its nested folders. For two subfolders, one
            ' holding three empty folders and one empty, the total is (3 + 1) + (0 + 1) = 5; the
            ' file total adds each subfolder's total plus this folder's own files.
            For Each TempFolder In .Folders
                .ContainAllFolderNum += TempFolder.ContainAllFolderNum + 1
                .ContainAllFileNum += TempFolder.ContainAllFileNum
            Next
            .ContainAllFileNum += .Files.Count
            ' When nothing was catalogued below, the totals fall back to the direct counts read
            ' from disk.
            If .ContainAllFolderNum = 0 Then .ContainAllFolderNum = .ContainFolderNum
            If .ContainAllFileNum = 0 Then .ContainAllFileNum = .ContainFileNum
            ' Where DirectoryInfo.CreationTime throws ArgumentOutOfRangeException, the date is
            ' read through FileSystemObject instead, except for a drive root, which keeps
            ' CreateDate unset.
            If DirInfo.Exists Then
                Try
                    .CreateDate = DirInfo.CreationTime
                Catch ex As ArgumentOutOfRangeException
                    Dim FSOFolder As IWshRuntimeLibrary.Folder = FSO.GetFolder(DirInfo.FullName)
                    If Not FSOFolder.IsRootFolder Then
                        .CreateDate = FSOFolder.DateCreated
                    End If
                End Try
            End If
            If DirInfo.Exists Then
                .IsArchive = GetInfo(DirInfo.FullName, FileAttributes.Archive)
                .IsHidden = GetInfo(DirInfo.FullName, FileAttributes.Hidden)
                .IsReadOnly = GetInfo(DirInfo.FullName, FileAttributes.ReadOnly)
            End If
        End With
        Return TempDiscFolder
    End Function

    ''' <summary>
    ''' Catalogs the tree under MyDirInfo as one disc stamped with the current time. The volume
    ''' label comes from Dir with the Volume attribute, and the root folder gets ID "0" with the
    ''' disc name as its ParentID. The disc's size and counts are copied from the root's totals, so
    ''' they cover everything below the root but not the root itself.
    ''' </summary>
    Function DiscInfoToDisc(ByVal MyDirInfo As DirectoryInfo, ByVal DiscName As String, ByVal DiscMemo As String, ByVal DiscCoverText As String, ByVal DiscCoverPic As String) As Disc
        Dim TempDisc As New Disc
        With MyDirInfo
            TempDisc.DiscName = DiscName
            TempDisc.DiscLabel = Dir(MyDirInfo.FullName, FileAttribute.Volume)
            TempDisc.DiscAddDate = Now
            TempDisc.DiscMemo = DiscMemo
            TempDisc.DiscCoverText = DiscCoverText
            TempDisc.DiscCoverPic = DiscCoverPic
            TempDisc.RootFolder = DirInfoToDiscFolder(MyDirInfo, 0, TempDisc.DiscName)
            TempDisc.DiscSize = TempDisc.RootFolder.FolderSize
            TempDisc.DiscFolderNum = TempDisc.RootFolder.ContainAllFolderNum
            TempDisc.DiscFileNum = TempDisc.RootFolder.ContainAllFileNum
        End With
        Return TempDisc
    End Function

    ''' <summary>
    ''' Writes one file record: a leading False marks it as a file for FileToTempFolder, followed by
    ''' the fields in the exact order FileToDiscFile reads them back.
    ''' </summary>
    Sub DiscFileToFile(ByVal BinStr As BinaryWriter, ByVal TempFile As DiscFile)
        With TempFile
            BinStr.Write(False)
            BinStr.Write(.ID)
            BinStr.Write(.ParentID)
            BinStr.Write(.FileName)
            BinStr.Write(.FileType)
            BinStr.Write(.Size)
            BinStr.Write(.CreatedDate)
            BinStr.Write(.ModifiedDate)
            BinStr.Write(.AccessedDate)
            BinStr.Write(.IsReadOnly)
            BinStr.Write(.IsArchive)
            BinStr.Write(.IsHidden)
            BinStr.Write(.IsExists)
        End With
    End Sub

    ''' <summary>
    ''' Writes one folder record, led by True, in the order FileToDiscFolder reads it. Only the
    ''' folder's own fields are stored; its children are written as separate records and reattached
    ''' by ID on load.
    ''' </summary>
    Sub DiscFolderToFile(ByVal BinStr As BinaryWriter, ByVal TempFolder As DiscFolder)
        With TempFolder
            BinStr.Write(True)
            BinStr.Write(.ID)
            BinStr.Write(.ParentID)
            BinStr.Write(.FolderName)
            BinStr.Write(.FolderSize)
            BinStr.Write(.ContainFileNum)
            BinStr.Write(.ContainFolderNum)
            BinStr.Write(.ContainAllFileNum)
            BinStr.Write(.ContainAllFolderNum)
            BinStr.Write(.CreateDate)
            BinStr.Write(.IsReadOnly)
            BinStr.Write(.IsArchive)
            BinStr.Write(.IsHidden)
            BinStr.Write(.IsExists)
        End With
    End Sub

    ''' <summary>
    ''' Flattens a folder's contents into records, writing each subfolder's whole subtree before
    ''' that subfolder's own record and then the folder's files. The folder passed in is not written
    ''' itself. Siblings still appear in their Folders order, which FileToTempFolder2 keeps when
    ''' reattaching them, so tree node indexes match after reloading.
    ''' </summary>
    Sub TempFolderToFile(ByVal BinStr As BinaryWriter, ByVal TempFolder As DiscFolder)
        Dim TempFiles As DiscFileCollection = TempFolder.Files
        Dim TempFolders As DiscFolderCollection = TempFolder.Folders
        For Each SubFolder As DiscFolder In TempFolders
            TempFolderToFile(BinStr, SubFolder)
            DiscFolderToFile(BinStr, SubFolder)
        Next
        For Each SubFile As DiscFile In TempFiles
            DiscFileToFile(BinStr, SubFile)
        Next
    End Sub

    ''' <summary>
    ''' Writes a disc file: the disc fields and the root folder's fields as a fixed header, then the
    ''' flat record list. The root's flags here go Archive, Hidden, ReadOnly, unlike the record
    ''' order, and FileToDisc reads them the same way. Nothing may follow the records, because the
    ''' loader reads records until the stream ends.
    ''' </summary>
    Sub DiscToFile(ByVal BinStr As BinaryWriter, ByVal TempDisc As Disc)
        With TempDisc
            BinStr.Write(.DiscName)
            BinStr.Write(.DiscLabel)
            BinStr.Write(.DiscSize)
            BinStr.Write(.DiscFolderNum)
            BinStr.Write(.DiscFileNum)
            BinStr.Write(.DiscAddDate)
            BinStr.Write(.DiscMemo)
            BinStr.Write(.DiscCoverText)
            BinStr.Write(.DiscCoverPic)
            BinStr.Write(.RootFolder.FolderName)
            BinStr.Write(.RootFolder.CreateDate)
            BinStr.Write(.RootFolder.IsArchive)
            BinStr.Write(.RootFolder.IsHidden)
            BinStr.Write(.RootFolder.IsReadOnly)
            BinStr.Write(.RootFolder.FolderSize)
            BinStr.Write(.RootFolder.ContainFileNum)
            BinStr.Write(.RootFolder.ContainFolderNum)
            BinStr.Write(.RootFolder.ContainAllFileNum)
            BinStr.Write(.RootFolder.ContainAllFolderNum)
            TempFolderToFile(BinStr, .RootFolder)
        End With
    End Sub

    ''' <summary>
    ''' Reads the rest of a file record after FileToTempFolder has consumed its leading Boolean; the
    ''' three dates come back as strings.
    ''' </summary>
    Function FileToDiscFile(ByVal BinRed As BinaryReader) As DiscFile
        Dim TempDiscFile As New DiscFile
        With TempDiscFile
            .ID = BinRed.ReadString
            .ParentID = BinRed.ReadString
            .FileName = BinRed.ReadString
            .FileType = BinRed.ReadString
            .Size = BinRed.ReadInt64
            .CreatedDate = BinRed.ReadString
            .ModifiedDate = BinRed.ReadString
            .AccessedDate = BinRed.ReadString
            .IsReadOnly = BinRed.ReadBoolean
            .IsArchive = BinRed.ReadBoolean
            .IsHidden = BinRed.ReadBoolean
            .IsExists = BinRed.ReadBoolean
        End With
        Return TempDiscFile
    End Function


    ''' <summary>
    ''' Reads the rest of a folder record after its leading True. The folder comes back without
    ''' children, which FileToTempFolder2 adds.
    ''' </summary>
    Function FileToDiscFolder(ByVal BinRed As BinaryReader) As DiscFolder
        Dim TempDiscFolder As New DiscFolder
        With TempDiscFolder
            .ID = BinRed.ReadString
            .ParentID = BinRed.ReadString
            .FolderName = BinRed.ReadString
            .FolderSize = BinRed.ReadInt64
            .ContainFileNum = BinRed.ReadInt32
            .ContainFolderNum = BinRed.ReadInt32
            .ContainAllFileNum = BinRed.ReadInt32
            .ContainAllFolderNum = BinRed.ReadInt32
            .CreateDate = BinRed.ReadString
            .IsReadOnly = BinRed.ReadBoolean
            .IsArchive = BinRed.ReadBoolean
            .IsHidden = BinRed.ReadBoolean
            .IsExists = BinRed.ReadBoolean
        End With
        Return TempDiscFolder
    End Function

    ''' <summary>
    ''' Reads records until the stream ends, using each leading Boolean to choose the folder or file
    ''' reader, and collects them all in one flat folder. EndOfStreamException is the only end
    ''' marker, so a stream that ends inside a record ends the loop the same way.
    ''' </summary>
    Function FileToTempFolder(ByVal BinRed As BinaryReader) As DiscFolder
        Dim RootFolder As New DiscFolder
        Try
            While True
                If BinRed.ReadBoolean Then
                    RootFolder.Folders.Add(FileToDiscFolder(BinRed))
                Else
                    RootFolder.Files.Add(FileToDiscFile(BinRed))
                End If
            End While
        Catch ex As EndOfStreamException
        End Try
        Return FileToTempFolder2(RootFolder)
    End Function

    ''' <summary>
    ''' Rebuilds the hierarchy from the flat list by ID: each folder collects every listed folder
    ''' whose ParentID is its ID, and each file goes to the first folder with a matching ID. Records
    ''' whose ParentID is one character long, which under the scheme from DirInfoToDiscFolder means
    ''' the root's "0", go into a new root that is returned. So "0.1.0" goes into "0.1", which goes
    ''' into the new root.
    ''' </summary>
    Private Function FileToTempFolder2(ByVal TempFolder As DiscFolder) As DiscFolder
        Dim TempFile As New DiscFile
        Dim TempFolder0 As New DiscFolder
        Dim TempFolder1 As New DiscFolder
        Dim RootFolder As New DiscFolder
        For Each TempFolder0 In TempFolder.Folders
            For Each TempFolder1 In TempFolder.Folders
                If TempFolder1.ParentID = TempFolder0.ID Then
                    TempFolder0.Folders.Add(TempFolder1)
                End If
            Next
            If Len(TempFolder0.ParentID) = 1 Then
                RootFolder.Folders.Add(TempFolder0)
            End If
        Next
        For Each TempFile In TempFolder.Files
            For Each TempFolder0 In TempFolder.Folders
                If TempFile.ParentID = TempFolder0.ID Then
                    TempFolder0.Files.Add(TempFile)
                    Exit For
                End If
            Next
            If Len(TempFile.ParentID) = 1 Then
                RootFolder.Files.Add(TempFile)
            End If
        Next
        TempFile = Nothing
        TempFolder0 = Nothing
        TempFolder1 = Nothing
        Return RootFolder
    End Function

    ''' <summary>
    ''' Reads a disc file written by DiscToFile. The header's root fields go into a scratch folder
    ''' first because FileToTempFolder returns a new root. They are then copied onto that root, and
    ''' its ParentID is set back to the disc name, as DirInfoToDiscFolder had it.
    ''' </summary>
    Function FileToDisc(ByVal BinRed As BinaryReader) As Disc
        Dim TempDisc As New Disc
        Dim RootFolder As New DiscFolder
        With TempDisc
            .DiscName = BinRed.ReadString
            .DiscLabel = BinRed.ReadString
            .DiscSize = BinRed.ReadInt64
            .DiscFolderNum = BinRed.ReadInt32
            .DiscFileNum = BinRed.ReadInt32
            .DiscAddDate = BinRed.ReadString
            .DiscMemo = BinRed.ReadString
            .DiscCoverText = BinRed.ReadString
            .DiscCoverPic = BinRed.ReadString
            RootFolder.FolderName = BinRed.ReadString
            RootFolder.CreateDate = BinRed.ReadString
            RootFolder.IsArchive = BinRed.ReadBoolean
            RootFolder.IsHidden = BinRed.ReadBoolean
            RootFolder.IsReadOnly = BinRed.ReadBoolean
            RootFolder.FolderSize = BinRed.ReadInt64
            RootFolder.ContainFileNum = BinRed.ReadInt32
            RootFolder.ContainFolderNum = BinRed.ReadInt32
            RootFolder.ContainAllFileNum = BinRed.ReadInt32
            RootFolder.ContainAllFolderNum = BinRed.ReadInt32
            .RootFolder = FileToTempFolder(BinRed)
            .RootFolder.FolderName = RootFolder.FolderName
            .RootFolder.CreateDate = RootFolder.CreateDate
            .RootFolder.IsArchive = RootFolder.IsArchive
            .RootFolder.IsHidden = RootFolder.IsHidden
            .RootFolder.IsReadOnly = RootFolder.IsReadOnly
            .RootFolder.FolderSize = RootFolder.FolderSize
            .RootFolder.ContainFileNum = RootFolder.ContainFileNum
            .RootFolder.ContainFolderNum = RootFolder.ContainFolderNum
            .RootFolder.ContainAllFileNum = RootFolder.ContainAllFileNum
            .RootFolder.ContainAllFolderNum = RootFolder.ContainAllFolderNum
            .RootFolder.ParentID = .DiscName
        End With
        RootFolder = Nothing
        Return TempDisc
    End Function

    ''' <summary>
    ''' Saves a collection as its name, the disc count and each disc's name. The discs themselves
    ''' are stored in separate files, which FileToDiscCollection finds by those names.
    ''' </summary>
    Sub DiscCollectionToFile(ByVal BinStr As BinaryWriter, ByVal TempCollection As DiscCollection)
        Dim i As Short = 0
        With TempCollection
            BinStr.Write(.CollectionName)
            BinStr.Write(.Count)
            For i = 0 To .Count - 1
                BinStr.Write(.Item(i).DiscName)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Loads a collection by reading, for each stored name, the disc in Data\name\name.DHF under
    ''' the current directory. It then loads that disc's large and small icons from its Icon folder
    ''' into FormMain's image lists, keyed by disc name. The count is read once, when the For loop
    ''' starts, as its bound.
    ''' </summary>
    Function FileToDiscCollection(ByVal BinRed As BinaryReader) As DiscCollection
        Dim TempCollection As New DiscCollection
        Dim i As Short = 0
        Dim TempString As String = ""
        Dim TempBitmap_Large As Bitmap
        Dim TempIcon_Large As Icon
        Dim TempBitmap_Small As Bitmap
        Dim TempIcon_Small As Icon
        With TempCollection
            .CollectionName = BinRed.ReadString
            For i = 0 To BinRed.ReadInt32 - 1
                TempString = BinRed.ReadString
                Dim TempFileStream As New FileStream(IO.Path.GetFullPath("Data\" & TempString & "\" & TempString & ".DHF"), FileMode.Open, FileAccess.Read)
                Dim TempBinaryReader As New BinaryReader(TempFileStream)
                ' The disc file is closed once read, also when reading it fails.
                Try
                    TempCollection.Add(FileToDisc(TempBinaryReader))
                Finally
                    TempFileStream.Close()
                    TempBinaryReader.Close()
                End Try

                TempBitmap_Large = New Bitmap(IO.Path.GetFullPath(IO.Path.Combine("Data", TempString, "Icon", "L" & TempString & ".ico")))
                TempIcon_Large = Icon.FromHandle(TempBitmap_Large.GetHicon)
                FormMain.ImageList_ListView_Large.Images.Add(TempString, TempIcon_Large)
                ' The lists keep copies, and Dispose leaves GetHicon's handle, so it is destroyed.
                DestroyIcon(TempIcon_Large.Handle)
                TempBitmap_Large.Dispose()
                TempIcon_Large.Dispose()

                ' The small icon serves both the ListView's small list and the TreeView list, so
                ' both views can look it up by disc name.
                TempBitmap_Small = New Bitmap(IO.Path.GetFullPath(IO.Path.Combine("Data", TempString, "Icon", "S" & TempString & ".ico")))
                TempIcon_Small = Icon.FromHandle(TempBitmap_Small.GetHicon)
                FormMain.ImageList_ListView_Small.Images.Add(TempString, TempIcon_Small)
                FormMain.ImageList_TreeView.Images.Add(TempString, TempIcon_Small)
                DestroyIcon(TempIcon_Small.Handle)
                TempBitmap_Small.Dispose()
                TempIcon_Small.Dispose()
            Next
        End With
        TempBitmap_Large = Nothing
        TempBitmap_Small = Nothing
        TempIcon_Large = Nothing
        TempIcon_Small = Nothing
        Return TempCollection
    End Function

    ''' <summary>
    ''' Mirrors the real folder tree under DirInfo into TempNodes and returns the same collection it
    ''' was given. All child nodes are added before any recursion, and the i-th node is then filled
    ''' from the i-th folder of a second GetDirectories call. So TempNodes must be empty on entry,
    ''' and both calls must list folders in the same order.
    ''' </summary>
    Function ShowDirInfo(ByVal DirInfo As DirectoryInfo, ByVal TempNodes As TreeNodeCollection) As TreeNodeCollection
        Dim TempDirInfo As DirectoryInfo
        Dim TempNode As TreeNode
        Dim i As Integer = 0
        Try
            For Each TempDirInfo In DirInfo.GetDirectories
                TempNode = New TreeNode(TempDirInfo.Name, 2, 3)
                TempNodes.Add(TempNode)
            Next
            For Each TempDirInfo In DirInfo.GetDirectories
                ShowDirInfo(TempDirInfo, TempNodes(i).Nodes)
                i += 1
            Next
        Catch ex As DirectoryNotFoundException
        Catch ex As UnauthorizedAccessException
            ' A folder the system keeps closed, such as a drive's System Volume Information,
            ' stays as a node without children.
        End Try
        i = 0
        Return TempNodes
    End Function

    ''' <summary>
    ''' Mirrors a catalogued folder the same way, with nodes following the Folders order that
    ''' GetDiscFolder and NodeToFolder rely on when turning node indexes back into folders.
    ''' TempNodes must be empty on entry.
    ''' </summary>
    Function ShowDirInfo(ByVal DiskFolder As DiscFolder, ByVal TempNodes As TreeNodeCollection) As TreeNodeCollection
        Dim TempFolder As DiscFolder
        Dim TempNode As TreeNode
        Dim i As Integer = 0
        TempNode = New TreeNode
        For Each TempFolder In DiskFolder.Folders
            TempNode = New TreeNode(TempFolder.FolderName, 2, 3)
            TempNodes.Add(TempNode)
        Next
        For Each TempFolder In DiskFolder.Folders
            ShowDirInfo(TempFolder, TempNodes(i).Nodes)
            i += 1
        Next
        i = 0
        Return TempNodes
    End Function

    ''' <summary>
    ''' Returns the number of nodes in the whole subtree plus one. For one node with one child, the
    ''' child gives 1, the node gives 1 + 1 = 2, and the result is 2 + 1 = 3; an empty collection
    ''' gives 1.
    ''' </summary>
    Function DeepCount(ByVal MyNodes As TreeNodeCollection) As Integer
        Dim TempNode As New TreeNode
        Dim TotalCount As Integer = 0
        For Each TempNode In MyNodes
            TotalCount += DeepCount(TempNode.Nodes)
        Next
        Return TotalCount + 1
    End Function

    ''' <summary>
    ''' Expands every node at every depth below MyNodes, each parent before its children.
    ''' </summary>
    Sub Expanding(ByVal MyNodes As TreeNodeCollection)
        Dim TempNode As New TreeNode
        For Each TempNode In MyNodes
            TempNode.Expand()
            Expanding(TempNode.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Climbs parents until it reaches the node at the given tree level, where the callers here use
    ''' 0 for the collection node and 1 for the disc node. Level must not exceed the node's own
    ''' level, or the climb passes the top and Parent is Nothing.
    ''' </summary>
    Function GetCollectionNode(ByVal TempNode As TreeNode, ByVal Level As Integer) As TreeNode
        If TempNode.Level <> Level Then
            Return GetCollectionNode(TempNode.Parent, Level)
        Else
            Return TempNode
        End If
    End Function

    ''' <summary>
    ''' Turns a node at tree level Level into the catalog folder it shows, with level 1 as the
    ''' disc's root. The Index of the node and of its ancestors down to level 2 is stored top first
    ''' in Del, then followed from the root through Folders. For a level-3 node that is the second
    ''' child of the first folder, Del is {0, 1}; at level 1, Del is empty and RootFolder is
    ''' returned.
    ''' </summary>
    Function GetDiscFolder(ByVal TempDisc As Disc, ByVal TempNode As TreeNode, ByVal Level As Short) As DiscFolder
        Dim i As Integer = 0
        Dim Del(Level - 2) As Integer
        Dim TempNode2 As TreeNode = TempNode
        Dim TempDiscFolder As DiscFolder = TempDisc.RootFolder
        For i = Level - 1 To 1 Step -1
            Del(i - 1) = TempNode2.Index
            TempNode2 = TempNode2.Parent
        Next
        For i = 0 To Del.Length - 1
            TempDiscFolder = TempDiscFolder.Folders(Del(i))
        Next
        Return TempDiscFolder
    End Function

    ''' <summary>
    ''' Selects the first child of SelectNode whose text equals ListItemText, expanding SelectNode
    ''' first; when no child matches, nothing changes.
    ''' </summary>
    Sub ExpandNodeFromList(ByVal SelectNode As TreeNode, ByVal ListItemText As String)
        Dim TempNode As TreeNode
        For Each TempNode In SelectNode.Nodes
            If TempNode.Text = ListItemText Then
                SelectNode.Expand()
                SelectNode.TreeView.SelectedNode = TempNode
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks down the same way as GetDiscFolder, but finds the disc from the selected node itself.
    ''' The level-0 ancestor's index picks the collection in MyCollections, and the level-1
    ''' ancestor's index picks the disc within it.
    ''' </summary>
    Function NodeToFolder(ByVal SelectNode As TreeNode, ByVal TempDiscHelper As DiscHelper) As DiscFolder
        Dim i As Short = 0
        Dim Del(SelectNode.Level - 2) As Integer
        Dim TempNode As TreeNode = SelectNode
        Dim TempDiscFolder As New DiscFolder
        TempDiscFolder = TempDiscHelper.MyCollections(GetCollectionNode(SelectNode, 0).Index)(GetCollectionNode(SelectNode, 1).Index).RootFolder
        For i = SelectNode.Level - 1 To 1 Step -1
            Del(i - 1) = TempNode.Index
            TempNode = TempNode.Parent
        Next
        For i = 0 To Del.Length - 1
            TempDiscFolder = TempDiscFolder.Folders(Del(i))
        Next
        Return TempDiscFolder
    End Function

    ''' <summary>
    ''' Search scope: the disc holding the selected node, every disc of its collection, or every
    ''' collection.
    ''' </summary>
    Enum FindType As Short
        FindDisc = 1
        FindCollection = 2
        FindCollections = 3
    End Enum

    ''' <summary>
    ''' Appends results to FormMain.MyDiscHelper.SearchResultFolder without clearing it. Each disc
    ''' is searched into a fresh folder whose contents are then added, and the disc's root ParentID,
    ''' the disc name, becomes every result's ParentID.
    ''' </summary>
    Sub Find(ByVal SelectedNode As TreeNode, ByVal FindText As String, ByVal MyFindType As FindType, ByVal MatchCase As Boolean)
        Dim TempDiscCollection As DiscCollection
        Dim TempDisc As Disc
        Dim TempNode As TreeNode
        Dim TempSearchFolder As DiscFolder
        Select Case MyFindType
            Case FindType.FindDisc
                TempNode = GetCollectionNode(SelectedNode, 1)
                TempSearchFolder = New DiscFolder
                FindSub(TempSearchFolder, FormMain.MyDiscHelper.MyCollections(TempNode.Parent.Index)(TempNode.Index).RootFolder, FindText, MatchCase, FormMain.MyDiscHelper.MyCollections(TempNode.Parent.Index)(TempNode.Index).RootFolder.ParentID)
                FormMain.MyDiscHelper.SearchResultFolder.Folders.AddRange(TempSearchFolder.Folders)
                FormMain.MyDiscHelper.SearchResultFolder.Files.AddRange(TempSearchFolder.Files)
                TempSearchFolder = Nothing
            Case FindType.FindCollection
                TempNode = GetCollectionNode(SelectedNode, 0)
                ' Sized by the collection node's child count, which has to be at least the number
                ' of discs in the collection, since each disc takes the next slot.
                Dim TempFolders(TempNode.Nodes.Count - 1) As DiscFolder
                Dim i As Integer = 0
                For Each TempDisc In FormMain.MyDiscHelper.MyCollections(TempNode.Index)
                    TempFolders(i) = New DiscFolder
                    FindSub(TempFolders(i), TempDisc.RootFolder, FindText, MatchCase, TempDisc.RootFolder.ParentID)
                    FormMain.MyDiscHelper.SearchResultFolder.Folders.AddRange(TempFolders(i).Folders)
                    FormMain.MyDiscHelper.SearchResultFolder.Files.AddRange(TempFolders(i).Files)
                    TempFolders(i) = Nothing
                    i += 1
                Next
            Case FindType.FindCollections
                Dim z As Integer
                For Each TempDiscCollection In FormMain.MyDiscHelper.MyCollections
                    Dim TempFolders(TempDiscCollection.Count - 1) As DiscFolder
                    z = 0
                    For Each TempDisc In TempDiscCollection
                        TempFolders(z) = New DiscFolder
                        FindSub(TempFolders(z), TempDisc.RootFolder, FindText, MatchCase, TempDisc.RootFolder.ParentID)
                        FormMain.MyDiscHelper.SearchResultFolder.Folders.AddRange(TempFolders(z).Folders)
                        FormMain.MyDiscHelper.SearchResultFolder.Files.AddRange(TempFolders(z).Files)
                        TempFolders(z) = Nothing
                        z += 1
                    Next
                    TempFolders = Nothing
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Adds to SearchResultFolder every file and folder at any depth below Target whose name
    ''' contains FindText, comparing in lowercase unless MatchCase is set. InStr returns a 1-based
    ''' position or 0, so any nonzero result counts as a match, and an empty FindText matches every
    ''' name. A folder's contents are searched whether or not the folder matched itself.
    ''' </summary>
    Sub FindSub(ByRef SearchResultFolder As DiscFolder, ByVal Target As DiscFolder, ByVal FindText As String, ByVal MatchCase As Boolean, ByVal ParentID As String)
        Dim TempFile As DiscFile
        Dim TempFolder As DiscFolder
        With FormMain
            If Not MatchCase Then
                For Each TempFile In Target.Files
                    If InStr(TempFile.FileName.ToLower, FindText.ToLower) Then
                        ' Results are copies of the disc tree's entries whose ParentID is the disc
                        ' name passed down; the tree keeps its own ParentIDs, which saving needs.
                        TempFile = TempFile.Clone()
                        TempFile.ParentID = ParentID
                        SearchResultFolder.Files.Add(TempFile)
                    End If
                Next
            Else
                For Each TempFile In Target.Files
                    If InStr(TempFile.FileName, FindText) Then
                        TempFile = TempFile.Clone()
                        TempFile.ParentID = ParentID
                        SearchResultFolder.Files.Add(TempFile)
                    End If
                Next
            End If
            If Not MatchCase Then
                For Each TempFolder In Target.Folders
                    '判断文件夹名是否包含所搜内容，是就将此文件加入
                    If InStr(TempFolder.FolderName.ToLower, FindText.ToLower) Then
                        TempFolder = TempFolder.Clone()
                        TempFolder.ParentID = ParentID
                        SearchResultFolder.Folders.Add(TempFolder)
                    End If
                    ' Recurses only when the folder has catalogued contents. ParentID is passed on
                    ' unchanged, so nested results also point to the disc.
                    If TempFolder.Folders.Count <> 0 Or TempFolder.Files.Count <> 0 Then
                        FindSub(SearchResultFolder, TempFolder, FindText, MatchCase, ParentID)
                    End If
                Next
            Else
                For Each TempFolder In Target.Folders
                    '判断文件夹名是否包含所搜内容，是就将此文件加入
                    If InStr(TempFolder.FolderName, FindText) Then
                        TempFolder = TempFolder.Clone()
                        TempFolder.ParentID = ParentID
                        SearchResultFolder.Folders.Add(TempFolder)
                    End If
                    If TempFolder.Folders.Count <> 0 Or TempFolder.Files.Count <> 0 Then
                        FindSub(SearchResultFolder, TempFolder, FindText, MatchCase, ParentID)
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Size is first turned into kilobytes as a Single, and the largest unit it exceeds is chosen,
    ''' each unit applying only above 1024 of the next smaller one. Values above 100 show no
    ''' decimals, above 10 one decimal, otherwise up to two. For 1,572,864 bytes the kilobyte value
    ''' 1536 is over 1024, so it becomes 1.5 and shows "1.5 MB"; 1024 bytes gives exactly 1, not
    ''' over 1, so it shows "1024 Bytes".
    ''' </summary>
    Function ReturnSize(ByVal Size As Long) As String
        Dim Temp As Single
        Dim TempSize As String = ""
        Temp = Size / 1024

        If Temp > 1073741824 Then                                'TB
            Temp = Temp / 1024 ^ 3
            Select Case Temp
                Case Is > 100
                    TempSize = Format(Temp, "###") & " TB"
                Case Is > 10
                    TempSize = Format(Temp, "##.#") & " TB"
                Case Else
                    TempSize = Format(Temp, "#.##") & " TB"
            End Select
        ElseIf Temp > 1048576 Then                        'GB
            Temp = Temp / 1024 ^ 2
            Select Case Temp
                Case Is > 100
                    TempSize = Format(Temp, "###") & " GB"
                Case Is > 10
                    TempSize = Format(Temp, "##.#") & " GB"
                Case Else
                    TempSize = Format(Temp, "#.##") & " GB"
            End Select
        ElseIf Temp > 1024 Then                            'MB
            Temp = Temp / 1024
            Select Case Temp
                Case Is > 100
                    TempSize = Format(Temp, "###") & " MB"
                Case Is > 10
                    TempSize = Format(Temp, "##.#") & " MB"
                Case Else
                    TempSize = Format(Temp, "#.##") & " MB"
            End Select
        ElseIf Temp > 1 Then                             'KB
            Select Case Temp
                Case Is > 100
                    TempSize = Format(Temp, "###") & " KB"
                Case Is > 10
                    TempSize = Format(Temp, "##.#") & " KB"
                Case Else
                    TempSize = Format(Temp, "#.##") & " KB"
            End Select
        Else                                             'Byte
            TempSize = Size & " Bytes"
        End If
        Return TempSize
    End Function

    ''' <summary>
    ''' Returns the letters of removable and CD-ROM drives whose root lists at least one folder or
    ''' file, packed from the start of an 11-slot array whose unused slots are Nothing. A drive that
    ''' throws IOException while listing, such as one with no media in it, is left out.
    ''' </summary>
    Function GetCDROMDrive() As String()
        Dim i As Short
        Dim x As Short = 0
        Dim TempArray(10) As String
        Dim TempDirectoryInfo As DirectoryInfo
        For i = Asc("A"c) To 91
            Dim RootDir As String = Chr(i) & ":\"
            Dim ReturnValue As Short = GetDriveType(RootDir)
            If ReturnValue = DRIVE_REMOVABLE Or ReturnValue = DRIVE_CDROM Then
                TempDirectoryInfo = New DirectoryInfo(Chr(i) & ":")
                Try
                    If TempDirectoryInfo.GetDirectories.Length <> 0 Or TempDirectoryInfo.GetFiles.Length <> 0 Then
                        TempArray(x) = Chr(i)
                        x += 1
                        TempDirectoryInfo = Nothing
                    End If
                Catch ex As IOException

                End Try
            End If
        Next i
        Return TempArray
    End Function

    ''' <summary>
    ''' Sequential layout keeps the fields in declared order so the structure can be passed to
    ''' SHGetFileInfo. The two strings are marshaled as fixed inline character arrays of 260 and 80,
    ''' the sizes that call's structure uses.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure SHFILEINFO

        Dim hIcon As IntPtr   '图标的句柄  
        Dim iIcon As Integer  '图标的索引   
        Dim dwAttributes As Integer  '文件的属性   
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Dim szDisplayName As String '\0 终止的文件名   
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Dim szTypeName As String '\0 终止的文件类型或者描述  

    End Structure
End Module
