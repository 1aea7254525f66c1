' Holds the catalogue's per-file record and a typed list of those records. DiscFile is a set of
' attributes taken from a scanned disc, and Clone copies every field in one step so that a copy
' can get a different ParentID. DiscFileCollection wraps CollectionBase and adds methods to append
' records, to remove them by position or by name, and to count files. Its two DeepCount methods
' walk DiscFolder trees and total the files they hold, without reading the collection's own items.
Namespace MyDiscHelper

    Public Class DiscFile
        Private MyIsExists As Boolean = True
        ''' <summary>
        ''' The numeric literal is converted to text, so ID and ParentID both start as the string
        ''' "0" until they are set.
        ''' </summary>
        Private MyID As String = 0
        Private MyParentID As String = 0
        Private MyFileName As String
        Private MyFileType As String
        Private MyFileExt As String
        Private MyIsReadOnly As Boolean
        Private MyIsHidden As Boolean
        Private MyIsArchive As Boolean
        Private MyCreatedDate As Date
        Private MyModifiedDate As Date
        Private MyAccessedDate As Date
        ''' <summary>
        ''' FillListView formats this value through ReturnSize for the size column.
        ''' </summary>
        Private MySize As Long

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
        Public Property FileName() As String
            Get
                Return MyFileName
            End Get
            Set(ByVal Value As String)
                MyFileName = Value
            End Set
        End Property
        Public Property FileType() As String
            Get
                Return MyFileType
            End Get
            Set(ByVal Value As String)
                MyFileType = Value
            End Set
        End Property
        Public Property FileExt() As String
            Get
                Return MyFileExt
            End Get
            Set(ByVal Value As String)
                MyFileExt = Value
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
        Public Property CreatedDate() As Date
            Get
                Return MyCreatedDate
            End Get
            Set(ByVal Value As Date)
                MyCreatedDate = Value
            End Set
        End Property
        Public Property ModifiedDate() As Date
            Get
                Return MyModifiedDate
            End Get
            Set(ByVal Value As Date)
                MyModifiedDate = Value
            End Set
        End Property
        Public Property AccessedDate() As Date
            Get
                Return MyAccessedDate
            End Get
            Set(ByVal Value As Date)
                MyAccessedDate = Value
            End Set
        End Property
        Public Property Size() As Long
            Get
                Return MySize
            End Get
            Set(ByVal Value As Long)
                MySize = Value
            End Set
        End Property
        ''' <summary>
        ''' A shallow copy, such as a search result whose ParentID may change without touching the
        ''' disc's own entry.
        ''' </summary>
        Public Function Clone() As DiscFile
            Return CType(MemberwiseClone(), DiscFile)
        End Function
    End Class

    ''' <summary>
    ''' Typed list of DiscFile records. CollectionBase supplies Count, enumeration and the
    ''' underlying List, and Item casts each stored object back to DiscFile.
    ''' </summary>
    Public Class DiscFileCollection
        Inherits CollectionBase
        Public Sub Add(ByVal MyDiscFile As DiscFile)
            Me.List.Add(MyDiscFile)
        End Sub
        ''' <summary>
        ''' Appends the source's items in enumeration order. The same DiscFile objects end up in
        ''' both collections; they are not copied.
        ''' </summary>
        Public Sub AddRange(ByVal Items As DiscFileCollection)
            Dim TempDiscFile As DiscFile
            For Each TempDiscFile In Items
                Me.List.Add(TempDiscFile)
            Next
            TempDiscFile = Nothing
        End Sub
        ''' <summary>
        ''' Array form of the overload above; an empty array adds nothing.
        ''' </summary>
        Public Sub AddRange(ByVal Items As DiscFile())
            Dim I As Integer = 0
            For I = 0 To Items.Length - 1
                Me.List.Add(Items(I))
            Next
            I = 0
        End Sub
        Public Sub Clear()
            Me.List.Clear()
        End Sub
        ''' <summary>
        ''' An index outside 0..Count-1 shows a message box and leaves the list unchanged instead of
        ''' throwing, so the caller gets no error back.
        ''' </summary>
        Public Sub Remove(ByVal Index As Integer)
            If (Index > Me.Count - 1 Or Index < 0) Then
                MessageBox.Show("Index is not valid!")
            Else
                Me.List.RemoveAt(Index)
            End If
        End Sub
        ''' <summary>
        ''' Removes only the first record whose FileName equals the argument. Exit For is needed
        ''' because the loop bound was fixed at the starting Count, and going on after RemoveAt
        ''' would read past the end of the shortened list. If no record matches, the list is left
        ''' unchanged.
        ''' </summary>
        Public Sub Remove(ByVal FileName As String)
            Dim I As Integer
            For I = 0 To Me.Count - 1
                If Item(I).FileName = FileName Then
                    Me.List.RemoveAt(I)
                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' An out-of-range index throws from the underlying list.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As DiscFile
            Get
                Item = List(Index)
            End Get
        End Property
        ''' <summary>
        ''' Counts the files in every folder of the given collection and in all their descendants,
        ''' recursing through each folder's Folders. Example: one folder with 2 files that holds a
        ''' subfolder with 3 files gives 0 + 3 = 3 for the inner call, then 3 + 2 = 5.
        ''' </summary>
        Public Function DeepCount(ByVal MyFolders As DiscFolderCollection) As Integer
            Dim TempFolder As New DiscFolder
            Dim Num As Integer = 0
            For Each TempFolder In MyFolders
                Num = Num + DeepCount(TempFolder.Folders) + TempFolder.Files.Count
            Next
            DeepCount = Num
        End Function
        ''' <summary>
        ''' Gives the same kind of total for one folder, including its own files. Each subfolder
        ''' adds its deeper files plus its own, and MyFolder.Files.Count is added last, so a folder
        ''' with no subfolders returns just its Files.Count.
        ''' </summary>
        Public Function DeepCount(ByVal MyFolder As DiscFolder) As Integer
            Dim TempFolder As New DiscFolder
            Dim Num As Integer = 0
            For Each TempFolder In MyFolder.Folders
                Num += DeepCount(TempFolder.Folders) + TempFolder.Files.Count
            Next
            DeepCount = Num + MyFolder.Files.Count
        End Function
    End Class
End Namespace
