Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MyDiscHelper.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AboutMDH_CH() As String
            Get
                Return ResourceManager.GetString("AboutMDH_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AboutMDH_EN() As String
            Get
                Return ResourceManager.GetString("AboutMDH_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Accessed_CH() As String
            Get
                Return ResourceManager.GetString("Accessed_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Accessed_EN() As String
            Get
                Return ResourceManager.GetString("Accessed_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AddTo_CH() As String
            Get
                Return ResourceManager.GetString("AddTo_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AddTo_EN() As String
            Get
                Return ResourceManager.GetString("AddTo_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Archive_CH() As String
            Get
                Return ResourceManager.GetString("Archive_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Archive_EN() As String
            Get
                Return ResourceManager.GetString("Archive_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Attributes_CH() As String
            Get
                Return ResourceManager.GetString("Attributes_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Attributes_EN() As String
            Get
                Return ResourceManager.GetString("Attributes_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Author_CH() As String
            Get
                Return ResourceManager.GetString("Author_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Author_EN() As String
            Get
                Return ResourceManager.GetString("Author_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Basic_CH() As String
            Get
                Return ResourceManager.GetString("Basic_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Basic_EN() As String
            Get
                Return ResourceManager.GetString("Basic_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Beta_CH() As String
            Get
                Return ResourceManager.GetString("Beta_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Beta_EN() As String
            Get
                Return ResourceManager.GetString("Beta_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BigIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BigIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Browser_CH() As String
            Get
                Return ResourceManager.GetString("Browser_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Browser_EN() As String
            Get
                Return ResourceManager.GetString("Browser_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Cancel_CH() As String
            Get
                Return ResourceManager.GetString("Cancel_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Cancel_EN() As String
            Get
                Return ResourceManager.GetString("Cancel_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Change_Collection_Name_CH() As String
            Get
                Return ResourceManager.GetString("Change_Collection_Name_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Change_Collection_Name_EN() As String
            Get
                Return ResourceManager.GetString("Change_Collection_Name_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Collection_CH() As String
            Get
                Return ResourceManager.GetString("Collection_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Collection_EN() As String
            Get
                Return ResourceManager.GetString("Collection_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ColNameUsed_CH() As String
            Get
                Return ResourceManager.GetString("ColNameUsed_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ColNameUsed_EN() As String
            Get
                Return ResourceManager.GetString("ColNameUsed_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CompanyName_CH() As String
            Get
                Return ResourceManager.GetString("CompanyName_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CompanyName_EN() As String
            Get
                Return ResourceManager.GetString("CompanyName_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Contains_CH() As String
            Get
                Return ResourceManager.GetString("Contains_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Contains_EN() As String
            Get
                Return ResourceManager.GetString("Contains_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Copyright_CH() As String
            Get
                Return ResourceManager.GetString("Copyright_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Copyright_EN() As String
            Get
                Return ResourceManager.GetString("Copyright_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Created_CH() As String
            Get
                Return ResourceManager.GetString("Created_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Created_EN() As String
            Get
                Return ResourceManager.GetString("Created_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateAndTime_CH() As String
            Get
                Return ResourceManager.GetString("DateAndTime_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateAndTime_EN() As String
            Get
                Return ResourceManager.GetString("DateAndTime_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Delete_Collection_CH() As String
            Get
                Return ResourceManager.GetString("Delete_Collection_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Delete_Collection_EN() As String
            Get
                Return ResourceManager.GetString("Delete_Collection_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Delete_Disc_CH() As String
            Get
                Return ResourceManager.GetString("Delete_Disc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Delete_Disc_EN() As String
            Get
                Return ResourceManager.GetString("Delete_Disc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Description_CH() As String
            Get
                Return ResourceManager.GetString("Description_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Description_EN() As String
            Get
                Return ResourceManager.GetString("Description_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Description2_CH() As String
            Get
                Return ResourceManager.GetString("Description2_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Description2_EN() As String
            Get
                Return ResourceManager.GetString("Description2_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Detail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Detail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Details_CH() As String
            Get
                Return ResourceManager.GetString("Details_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Details_EN() As String
            Get
                Return ResourceManager.GetString("Details_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Disc_CH() As String
            Get
                Return ResourceManager.GetString("Disc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Disc_EN() As String
            Get
                Return ResourceManager.GetString("Disc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Exit_CH() As String
            Get
                Return ResourceManager.GetString("Exit_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Exit_EN() As String
            Get
                Return ResourceManager.GetString("Exit_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property File_CH() As String
            Get
                Return ResourceManager.GetString("File_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property File_EN() As String
            Get
                Return ResourceManager.GetString("File_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Folder_CH() As String
            Get
                Return ResourceManager.GetString("Folder_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Folder_EN() As String
            Get
                Return ResourceManager.GetString("Folder_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCollections_CH() As String
            Get
                Return ResourceManager.GetString("FromCollections_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCollections_EN() As String
            Get
                Return ResourceManager.GetString("FromCollections_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCurrentCollection_CH() As String
            Get
                Return ResourceManager.GetString("FromCurrentCollection_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCurrentCollection_EN() As String
            Get
                Return ResourceManager.GetString("FromCurrentCollection_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCurrentDisc_CH() As String
            Get
                Return ResourceManager.GetString("FromCurrentDisc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FromCurrentDisc_EN() As String
            Get
                Return ResourceManager.GetString("FromCurrentDisc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Hidden_CH() As String
            Get
                Return ResourceManager.GetString("Hidden_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Hidden_EN() As String
            Get
                Return ResourceManager.GetString("Hidden_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Information_CH() As String
            Get
                Return ResourceManager.GetString("Information_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Information_EN() As String
            Get
                Return ResourceManager.GetString("Information_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Item_CH() As String
            Get
                Return ResourceManager.GetString("Item_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Item_EN() As String
            Get
                Return ResourceManager.GetString("Item_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Label_CH() As String
            Get
                Return ResourceManager.GetString("Label_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Label_EN() As String
            Get
                Return ResourceManager.GetString("Label_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LangChinese_CH() As String
            Get
                Return ResourceManager.GetString("LangChinese_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LangChinese_EN() As String
            Get
                Return ResourceManager.GetString("LangChinese_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LangEnglish_CH() As String
            Get
                Return ResourceManager.GetString("LangEnglish_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LangEnglish_EN() As String
            Get
                Return ResourceManager.GetString("LangEnglish_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LargeIcons_CH() As String
            Get
                Return ResourceManager.GetString("LargeIcons_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LargeIcons_EN() As String
            Get
                Return ResourceManager.GetString("LargeIcons_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LCollection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LCollection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LDisc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LDisc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LFolderClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LFolderClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LFolderOpen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LFolderOpen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property List() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("List", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property List_CH() As String
            Get
                Return ResourceManager.GetString("List_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property List_EN() As String
            Get
                Return ResourceManager.GetString("List_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MatchCase_CH() As String
            Get
                Return ResourceManager.GetString("MatchCase_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MatchCase_EN() As String
            Get
                Return ResourceManager.GetString("MatchCase_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MayAdded_CH() As String
            Get
                Return ResourceManager.GetString("MayAdded_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MayAdded_EN() As String
            Get
                Return ResourceManager.GetString("MayAdded_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Memo_CH() As String
            Get
                Return ResourceManager.GetString("Memo_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Memo_EN() As String
            Get
                Return ResourceManager.GetString("Memo_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_About_CH() As String
            Get
                Return ResourceManager.GetString("Menu_About_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_About_EN() As String
            Get
                Return ResourceManager.GetString("Menu_About_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Edit_CH() As String
            Get
                Return ResourceManager.GetString("Menu_Edit_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Edit_EN() As String
            Get
                Return ResourceManager.GetString("Menu_Edit_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_File_CH() As String
            Get
                Return ResourceManager.GetString("Menu_File_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_File_EN() As String
            Get
                Return ResourceManager.GetString("Menu_File_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Help_CH() As String
            Get
                Return ResourceManager.GetString("Menu_Help_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Help_EN() As String
            Get
                Return ResourceManager.GetString("Menu_Help_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Tool_CH() As String
            Get
                Return ResourceManager.GetString("Menu_Tool_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Menu_Tool_EN() As String
            Get
                Return ResourceManager.GetString("Menu_Tool_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MenuLang_CH() As String
            Get
                Return ResourceManager.GetString("MenuLang_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MenuLang_EN() As String
            Get
                Return ResourceManager.GetString("MenuLang_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Modified_CH() As String
            Get
                Return ResourceManager.GetString("Modified_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Modified_EN() As String
            Get
                Return ResourceManager.GetString("Modified_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Name_CH() As String
            Get
                Return ResourceManager.GetString("Name_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Name_EN() As String
            Get
                Return ResourceManager.GetString("Name_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NameUsed_CH() As String
            Get
                Return ResourceManager.GetString("NameUsed_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NameUsed_EN() As String
            Get
                Return ResourceManager.GetString("NameUsed_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property New_Disc_CH() As String
            Get
                Return ResourceManager.GetString("New_Disc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property New_Disc_Collection_CH() As String
            Get
                Return ResourceManager.GetString("New_Disc_Collection_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property New_Disc_Collection_EN() As String
            Get
                Return ResourceManager.GetString("New_Disc_Collection_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property New_Disc_EN() As String
            Get
                Return ResourceManager.GetString("New_Disc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NotFoundDisc_CH() As String
            Get
                Return ResourceManager.GetString("NotFoundDisc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NotFoundDisc_EN() As String
            Get
                Return ResourceManager.GetString("NotFoundDisc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OK_CH() As String
            Get
                Return ResourceManager.GetString("OK_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OK_EN() As String
            Get
                Return ResourceManager.GetString("OK_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Open_Disc_CH() As String
            Get
                Return ResourceManager.GetString("Open_Disc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Open_Disc_EN() As String
            Get
                Return ResourceManager.GetString("Open_Disc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Option_CH() As String
            Get
                Return ResourceManager.GetString("Option_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Option_EN() As String
            Get
                Return ResourceManager.GetString("Option_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProductName_CH() As String
            Get
                Return ResourceManager.GetString("ProductName_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProductName_EN() As String
            Get
                Return ResourceManager.GetString("ProductName_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PromptInputColName_CH() As String
            Get
                Return ResourceManager.GetString("PromptInputColName_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PromptInputColName_EN() As String
            Get
                Return ResourceManager.GetString("PromptInputColName_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ReadOnly_CH() As String
            Get
                Return ResourceManager.GetString("ReadOnly_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ReadOnly_EN() As String
            Get
                Return ResourceManager.GetString("ReadOnly_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Refresh_CH() As String
            Get
                Return ResourceManager.GetString("Refresh_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Refresh_EN() As String
            Get
                Return ResourceManager.GetString("Refresh_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Return_CH() As String
            Get
                Return ResourceManager.GetString("Return_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Return_EN() As String
            Get
                Return ResourceManager.GetString("Return_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Save_All_CH() As String
            Get
                Return ResourceManager.GetString("Save_All_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Save_All_EN() As String
            Get
                Return ResourceManager.GetString("Save_All_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Save_Disc_CH() As String
            Get
                Return ResourceManager.GetString("Save_Disc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Save_Disc_EN() As String
            Get
                Return ResourceManager.GetString("Save_Disc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveAll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SCollection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SCollection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SDisc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDisc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Search_CH() As String
            Get
                Return ResourceManager.GetString("Search_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Search_EN() As String
            Get
                Return ResourceManager.GetString("Search_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Search_Result_CH() As String
            Get
                Return ResourceManager.GetString("Search_Result_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Search_Result_EN() As String
            Get
                Return ResourceManager.GetString("Search_Result_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SearchType_CH() As String
            Get
                Return ResourceManager.GetString("SearchType_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SearchType_EN() As String
            Get
                Return ResourceManager.GetString("SearchType_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SelectDisc_CH() As String
            Get
                Return ResourceManager.GetString("SelectDisc_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SelectDisc_EN() As String
            Get
                Return ResourceManager.GetString("SelectDisc_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SFolderClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SFolderClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SFolderOpen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SFolderOpen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Size_CH() As String
            Get
                Return ResourceManager.GetString("Size_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Size_EN() As String
            Get
                Return ResourceManager.GetString("Size_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SizeAndContains_CH() As String
            Get
                Return ResourceManager.GetString("SizeAndContains_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SizeAndContains_EN() As String
            Get
                Return ResourceManager.GetString("SizeAndContains_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SmallIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SmallIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SmallIcons_CH() As String
            Get
                Return ResourceManager.GetString("SmallIcons_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SmallIcons_EN() As String
            Get
                Return ResourceManager.GetString("SmallIcons_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SOption() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SOption", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Tile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Tiles_CH() As String
            Get
                Return ResourceManager.GetString("Tiles_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Tiles_EN() As String
            Get
                Return ResourceManager.GetString("Tiles_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Type_CH() As String
            Get
                Return ResourceManager.GetString("Type_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Type_EN() As String
            Get
                Return ResourceManager.GetString("Type_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Untitled_Collection_CH() As String
            Get
                Return ResourceManager.GetString("Untitled_Collection_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Untitled_Collection_EN() As String
            Get
                Return ResourceManager.GetString("Untitled_Collection_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Up_CH() As String
            Get
                Return ResourceManager.GetString("Up_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Up_EN() As String
            Get
                Return ResourceManager.GetString("Up_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property View_CH() As String
            Get
                Return ResourceManager.GetString("View_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property View_EN() As String
            Get
                Return ResourceManager.GetString("View_EN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WebSite() As String
            Get
                Return ResourceManager.GetString("WebSite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WelcomeMsg_CH() As String
            Get
                Return ResourceManager.GetString("WelcomeMsg_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WelcomeMsg_EN() As String
            Get
                Return ResourceManager.GetString("WelcomeMsg_EN", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
