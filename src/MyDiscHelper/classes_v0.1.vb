' Holds an in-memory disc catalog as a tree. DiscCollections groups named DiscCollection lists,
' each DiscCollection holds Disc records, and each Disc hangs a folder tree off RootFolder, where
' each folder's Folders is again a DiscFolderCollection. Every collection wraps CollectionBase's
' untyped List and casts items back on read. Removal by index reports a bad index with a message
' box instead of throwing. DeepCount walks the folder tree recursively to count folders at every
' depth.
Option Strict On
Option Explicit On

Namespace MyDiscHelper

#Region "DiscFolderCollection"
    ''' <summary>
    ''' Items are stored as Object in CollectionBase.List. CollectionBase validation rejects a null
    ''' item with ArgumentNullException, so Add(Nothing) throws.
    ''' </summary>
    Public Class DiscFolderCollection
        Inherits CollectionBase

        'Properties
        Default Public ReadOnly Property Item(ByVal Index As Integer) As DiscFolder
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException from List.
                ' This read path has no message-box check, unlike Remove.
                Return CType(List.Item(Index), DiscFolder)
            End Get
        End Property

        'Methods
        Public Overloads Sub Add(ByVal Item As DiscFolder)
            List.Add(Item)
        End Sub

        ''' <summary>
        ''' Appends the elements in enumeration order. The same DiscFolder objects end up in both
        ''' collections, so a change to a folder shows through either one.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal Items As DiscFolderCollection)
            Dim Element As DiscFolder
            For Each Element In Items
                List.Add(Element)
            Next
            'Stop here!
            Element = Nothing
        End Sub

        ''' <summary>
        ''' A zero-length array adds nothing. If an element is Nothing, the add throws partway
        ''' through, and the elements before it stay added.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal Items() As DiscFolder)
            Dim Element As Integer
            For Element = 0 To Items.Length - 1
                List.Add(Items(Element))
            Next
            'Stop here!
            Element = Nothing
        End Sub

        Public Overloads Sub Clear()
            List.Clear()
        End Sub

        ''' <summary>
        ''' Index is checked against the current Count. For example, with Count = 3, an Index of 3
        ''' gives 3 &gt; 2, so the message is shown and nothing is removed. The caller gets no
        ''' return value or exception, so it cannot tell whether the removal happened.
        ''' </summary>
        Public Overloads Sub Remove(ByVal Index As Integer)
            If Index > Count - 1 Or Index < 0 Then
                MessageBox.Show("Index is not valid!")
            Else
                List.RemoveAt(Index)
            End If
        End Sub

        ''' <summary>
        ''' The loop bound Count - 1 is fixed when the loop starts. Exit For is therefore needed:
        ''' after RemoveAt, the later items shift down, and continuing would index past the new end.
        ''' Only the first folder with a matching name is removed, and no match is a silent no-op.
        ''' </summary>
        Public Overloads Sub Remove(ByVal FolderName As String)
            Dim MyIndex As Integer
            For MyIndex = 0 To Count - 1
                If Me.Item(MyIndex).FolderName = FolderName Then
                    List.RemoveAt(MyIndex)
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>
        ''' Counts every folder in MyFolders at all depths; Me is not used. Each folder adds 1 plus
        ''' the count of its own subtree. For example, take two top folders where the first has
        ''' three childless subfolders: the first gives 3 + 1 = 4, the second gives 1, and the total
        ''' is 5. The leaf branch gives the same result as recursing on an empty collection, which
        ''' returns 0, plus 1. The initial New DiscFolder is overwritten by the loop.
        ''' </summary>
        Public Function DeepCount(ByVal MyFolders As DiscFolderCollection) As Integer
            Dim CurrentFolder As New DiscFolder
            Dim Total As Integer
            For Each CurrentFolder In MyFolders
                If CurrentFolder.Folders.Count = 0 Then
                    Total += 1
                Else
                    Total += DeepCount(CurrentFolder.Folders) + 1
                End If
            Next
            Return Total
        End Function

        ''' <summary>
        ''' Counts the descendants of MyFolder but not MyFolder itself. A folder with three
        ''' childless subfolders returns 3. Deeper levels go through the collection overload, so a
        ''' folder whose Folders is Nothing throws NullReferenceException.
        ''' </summary>
        Public Function DeepCount(ByVal MyFolder As DiscFolder) As Integer
            Dim CurrentFolder As New DiscFolder
            Dim Total As Integer
            For Each CurrentFolder In MyFolder.Folders
                If CurrentFolder.Folders.Count = 0 Then
                    Total += 1
                Else
                    Total += DeepCount(CurrentFolder.Folders) + 1
                End If
            Next
            Return Total
        End Function

    End Class
#End Region

    ''' <summary>
    ''' Holds the metadata of one disc and the root of its folder tree. DiscFolderNum and
    ''' DiscFileNum are stored values; nothing here derives them from RootFolder or keeps them in
    ''' step with it.
    ''' </summary>
    Public Class Disc
        Private MyDiscName As String
        Private MyDiscLabel As String
        Private MyDiscSize As Long
        Private MyDiscType As String
        Private MyDiscFolderNum As Integer
        Private MyDiscFileNum As Integer
        ''' <summary>
        ''' An unset date stays at Date.MinValue.
        ''' </summary>
        Private MyDiscAddDate As Date
        Private MyDiscMemo As String
        Private MyDiscCoverText As String
        Private MyDiscCoverPic As String
        ''' <summary>
        ''' Nothing until assigned, so callers that walk the tree from here must check for it first.
        ''' </summary>
        Private MyRootFolder As DiscFolder

        Property DiscName() As String
            Get
                Return MyDiscName
            End Get
            Set(ByVal Value As String)
                MyDiscName = Value
            End Set
        End Property

        Property DiscLabel() As String
            Get
                Return MyDiscLabel
            End Get
            Set(ByVal Value As String)
                MyDiscLabel = Value
            End Set
        End Property

        Property DiscSize() As Long
            Get
                Return MyDiscSize
            End Get
            Set(ByVal Value As Long)
                MyDiscSize = Value
            End Set
        End Property

        Property DiscType() As String
            Get
                Return MyDiscType
            End Get
            Set(ByVal Value As String)
                MyDiscType = Value
            End Set
        End Property

        Property DiscFolderNum() As Integer
            Get
                Return MyDiscFolderNum
            End Get
            Set(ByVal Value As Integer)
                MyDiscFolderNum = Value
            End Set
        End Property

        Property DiscFileNum() As Integer
            Get
                Return MyDiscFileNum
            End Get
            Set(ByVal Value As Integer)
                MyDiscFileNum = Value
            End Set
        End Property

        Property DiscAddDate() As Date
            Get
                Return MyDiscAddDate
            End Get
            Set(ByVal Value As Date)
                MyDiscAddDate = Value
            End Set
        End Property

        Property DiscMemo() As String
            Get
                Return MyDiscMemo
            End Get
            Set(ByVal Value As String)
                MyDiscMemo = Value
            End Set
        End Property

        Property DiscCoverText() As String
            Get
                Return MyDiscCoverText
            End Get
            Set(ByVal Value As String)
                MyDiscCoverText = Value
            End Set
        End Property

        Property DiscCoverPic() As String
            Get
                Return MyDiscCoverPic
            End Get
            Set(ByVal Value As String)
                MyDiscCoverPic = Value
            End Set
        End Property

        Property RootFolder() As DiscFolder
            Get
                Return MyRootFolder
            End Get
            Set(ByVal Value As DiscFolder)
                MyRootFolder = Value
            End Set
        End Property

    End Class

#Region "DiscCollection"
    ''' <summary>
    ''' Works like DiscFolderCollection but for Disc items, and adds a name for the whole list.
    ''' </summary>
    Public Class DiscCollection
        Inherits CollectionBase

        Private MyCollectionName As String

        ' Properties
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Disc
            Get
                Return CType(List.Item(Index), Disc)
            End Get
        End Property

        Property CollectionName() As String
            Get
                Return MyCollectionName
            End Get
            Set(ByVal Value As String)
                MyCollectionName = Value
            End Set
        End Property

        ' Methods
        Public Overloads Sub Add(ByVal MyDisc As Disc)
            List.Add(MyDisc)
        End Sub

        ''' <summary>
        ''' The Disc references are shared with Items rather than duplicated, and they keep their
        ''' order.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal Items As DiscCollection)
            Dim Element As Disc
            For Each Element In Items
                List.Add(Element)
            Next
            'Stop here!
            Element = Nothing
        End Sub

        Public Overloads Sub AddRange(ByVal Items() As Disc)
            Dim Element As Integer
            For Element = 0 To Items.Length - 1
                List.Add(Items(Element))
            Next
            'Stop here!
            Element = Nothing
        End Sub

        Public Overloads Sub Clear()
            List.Clear()
        End Sub

        Public Overloads Sub Remove(ByVal Index As Integer)
            ' Check to see if there is an Disc at the supplied index.
            If Index > Count - 1 Or Index < 0 Then
                ' If no Disc exists, a messagebox is shown and the operation is canceled.
                MessageBox.Show("Index is not valid!")
            Else
                List.RemoveAt(Index)
            End If
        End Sub

    End Class
#End Region

#Region "DiscCollections"
    ''' <summary>
    ''' The top level of the catalog. Each item is a whole DiscCollection, stored by reference like
    ''' the other lists here.
    ''' </summary>
    Public Class DiscCollections
        Inherits CollectionBase

        Private MyCollectionsName As String

        ' Properties
        Default Public ReadOnly Property Item(ByVal Index As Integer) As DiscCollection
            Get
                Return CType(List.Item(Index), DiscCollection)
            End Get
        End Property

        Property CollectionsName() As String
            Get
                Return MyCollectionsName
            End Get
            Set(ByVal Value As String)
                MyCollectionsName = Value
            End Set
        End Property

        ' Methods
        Public Overloads Sub Add(ByVal MyDiscCollection As DiscCollection)
            List.Add(MyDiscCollection)
        End Sub

        ''' <summary>
        ''' A DiscCollection added here stays the same object as in Items. Discs added to it later
        ''' appear through both lists.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal Items As DiscCollections)
            Dim Element As DiscCollection
            For Each Element In Items
                List.Add(Element)
            Next
            'Stop here!
            Element = Nothing
        End Sub

        ''' <summary>
        ''' Elements are added in array order. A Nothing element stops the loop with an exception,
        ''' and the earlier elements remain added.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal Items() As DiscCollection)
            Dim Element As Integer
            For Element = 0 To Items.Length - 1
                List.Add(Items(Element))
            Next
            'Stop here!
            Element = Nothing
        End Sub

        Public Overloads Sub Clear()
            List.Clear()
        End Sub

        Public Overloads Sub Remove(ByVal Index As Integer)
            ' Check to see if there is an Disc at the supplied index.
            If Index > Count - 1 Or Index < 0 Then
                ' If no Disc exists, a messagebox is shown and the operation is canceled.
                MessageBox.Show("Index is not valid!")
            Else
                List.RemoveAt(Index)
            End If
        End Sub

    End Class
#End Region

End Namespace
