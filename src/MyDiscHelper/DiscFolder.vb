' Describes a folder node in the disc catalogue, plus a root variant that also carries a disc
' index. Each DiscFolder owns a folder list and a file list, and these form the tree that
' DeepCount and FillListView walk. The folder also stores counts and a size, but these are
' separate fields that are never derived from the lists. Clone copies the fields, so a clone
' shares the same Folders and Files objects as its source.
Namespace MyDiscHelper
    Public Class DiscFolder

        Private MyIsExists As Boolean = True
        ''' <summary>
        ''' The numeric literal is converted to text, so both IDs start as the string "0".
        ''' </summary>
        Private MyID As String = 0
        Private MyParentID As String = 0
        Private MyFolderName As String
        Private MyFolderSize As Int64
        ''' <summary>
        ''' These counts are not computed from Files and Folders. FillListView uses ContainFolderNum
        ''' and ContainFileNum as loop bounds when it indexes those lists, so neither may exceed the
        ''' matching list's Count.
        ''' </summary>
        Private MyContainFileNum As Integer
        ''' <summary>
        ''' Like the direct counts, the All counts are set from outside; no member of this class
        ''' recomputes them when the tree changes.
        ''' </summary>
        Private MyContainAllFileNum As Integer
        Private MyContainFolderNum As Integer
        Private MyContainAllFolderNum As Integer
        Private MyCreateDate As Date
        Private MyIsReadOnly As Boolean
        Private MyIsHidden As Boolean
        Private MyIsArchive As Boolean
        ''' <summary>
        ''' Both child lists start empty, so Folders and Files are never Nothing unless a caller
        ''' assigns Nothing through the setters.
        ''' </summary>
        Private MyFolders As New DiscFolderCollection
        Private MyFiles As New DiscFileCollection

        Public Property IsExists() As Boolean
            Get
                Return MyIsExists
            End Get
            Set(ByVal Value As Boolean)
                MyIsExists = Value
            End Set
        End Property
        Public Property ID() As String
            Get
                Return MyID
            End Get
            Set(ByVal Value As String)
                MyID = Value
            End Set
        End Property
        Public Property ParentID() As String
            Get
                Return MyParentID
            End Get
            Set(ByVal Value As String)
                MyParentID = Value
            End Set
        End Property
        Public Property FolderName() As String
            Get
                Return MyFolderName
            End Get
            Set(ByVal Value As String)
                MyFolderName = Value
            End Set
        End Property
        Public Property FolderSize() As Long
            Get
                Return MyFolderSize
            End Get
            Set(ByVal Value As Long)
                MyFolderSize = Value
            End Set
        End Property
        Public Property ContainFileNum() As Integer
            Get
                Return MyContainFileNum
            End Get
            Set(ByVal Value As Integer)
                MyContainFileNum = Value
            End Set
        End Property
        Public Property ContainAllFileNum() As Integer
            Get
                Return MyContainAllFileNum
            End Get
            Set(ByVal Value As Integer)
                MyContainAllFileNum = Value
            End Set
        End Property
        Public Property ContainFolderNum() As Integer
            Get
                Return MyContainFolderNum
            End Get
            Set(ByVal Value As Integer)
                MyContainFolderNum = Value
            End Set
        End Property
        Public Property ContainAllFolderNum() As Integer
            Get
                Return MyContainAllFolderNum
            End Get
            Set(ByVal Value As Integer)
                MyContainAllFolderNum = Value
            End Set
        End Property
        Public Property CreateDate() As Date
            Get
                Return MyCreateDate
            End Get
            Set(ByVal Value As Date)
                MyCreateDate = Value
            End Set
        End Property
        Public Property IsReadOnly() As Boolean
            Get
                Return MyIsReadOnly
            End Get
            Set(ByVal Value As Boolean)
                MyIsReadOnly = Value
            End Set
        End Property
        Public Property IsHidden() As Boolean
            Get
                Return MyIsHidden
            End Get
            Set(ByVal Value As Boolean)
                MyIsHidden = Value
            End Set
        End Property
        Public Property IsArchive() As Boolean
            Get
                Return MyIsArchive
            End Get
            Set(ByVal Value As Boolean)
                MyIsArchive = Value
            End Set
        End Property
        ''' <summary>
        ''' The setter replaces the whole list reference; a clone made earlier keeps pointing at the
        ''' old list.
        ''' </summary>
        Public Property Folders() As DiscFolderCollection
            Get
                Return MyFolders
            End Get
            Set(ByVal Value As DiscFolderCollection)
                MyFolders = Value
            End Set
        End Property
        Public Property Files() As DiscFileCollection
            Get
                Return MyFiles
            End Get
            Set(ByVal Value As DiscFileCollection)
                MyFiles = Value
            End Set
        End Property
        ''' <summary>
        ''' A shallow copy, such as a search result whose ParentID may change without touching the
        ''' disc's own entry.
        ''' </summary>
        Public Function Clone() As DiscFolder
            ' MemberwiseClone copies the MyFolders and MyFiles references, so adding to the
            ' clone's Folders or Files also changes the source folder's lists.
            Return CType(MemberwiseClone(), DiscFolder)
        End Function
    End Class

    ''' <summary>
    ''' A DiscFolder at the top of a disc's tree, with an extra integer DiscIndex. It inherits every
    ''' folder member, and Clone on it returns an object typed as DiscFolder whose runtime type is
    ''' DiscRootFolder.
    ''' </summary>
    Public Class DiscRootFolder
        Inherits DiscFolder

        Private MyDiscIndex As Integer
        Public Property DiscIndex() As Integer
            Get
                Return MyDiscIndex
            End Get
            Set(ByVal Value As Integer)
                MyDiscIndex = Value
            End Set
        End Property
    End Class

End Namespace
