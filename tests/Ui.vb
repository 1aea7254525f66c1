<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on a thread of its own, where the program's default form instances start anew,
''' in a working folder of its own, and answers the modal boxes that the program opens there.
''' </summary>
Friend Module Ui

    Private Answers As New Queue(Of Action(Of Form))
    Private Watch As Timer
    ''' <summary>The text of each box answered, in order; an unexpected box is cancelled.</summary>
    Friend Messages As New List(Of String)

    Friend Function NewFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "mdh-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>Runs Body on a new STA thread with Folder as the working folder.</summary>
    Friend Sub Run(ByVal Body As Action, Optional ByVal Folder As String = Nothing)
        Dim Failure As Exception = Nothing
        Environment.CurrentDirectory = If(Folder, NewFolder())
        Config_File_Path = IO.Path.GetFullPath("Data\Collections.cfg")
        Answers.Clear()
        Messages.Clear()
        Dim Worker As New Threading.Thread(
            Sub()
                Try
                    Watch = New Timer With {.Interval = 40}
                    AddHandler Watch.Tick, AddressOf Watch_Tick
                    Watch.Start()
                    Body()
                Catch ex As Exception
                    Failure = ex
                Finally
                    Watch.Dispose()
                    For Each OpenForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        OpenForm.Dispose()
                    Next
                End Try
            End Sub)
        Worker.SetApartmentState(Threading.ApartmentState.STA)
        Worker.Start()
        Worker.Join()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>The main form's default instance, shown and loaded as the program starts it.</summary>
    Friend Function StartMain() As FormMain
        Dim Main As FormMain = Global.MyDiscHelper.My.MyProject.Forms.FormMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>Queues the answers to the next modal boxes, one step to each box that opens.</summary>
    Friend Sub Answer(ByVal ParamArray Steps() As Action(Of Form))
        For Each StepToTake As Action(Of Form) In Steps
            Answers.Enqueue(StepToTake)
        Next
    End Sub

    ''' <summary>A step that closes a box with Result.</summary>
    Friend Function Press(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(Box As Form) Box.DialogResult = Result
    End Function

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(OpenForm) OpenForm.Modal AndAlso OpenForm.Visible)
        If Box Is Nothing Then Exit Sub
        ' The step may open a box of its own, so a fresh timer watches while it runs.
        Watch.Dispose()
        Watch = New Timer With {.Interval = 40}
        AddHandler Watch.Tick, AddressOf Watch_Tick
        Watch.Start()
        Dim MessageField As Reflection.FieldInfo = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Messages.Add(If(MessageField IsNot Nothing, CStr(MessageField.GetValue(Box)), Box.Text))
        If Answers.Count = 0 Then
            Box.DialogResult = DialogResult.Cancel
        Else
            Answers.Dequeue()(Box)
        End If
    End Sub
    ''' <summary>
    ''' Makes the folder that stands in for a drive, such as "E:", holding 4 folders (one empty)
    ''' and 4 files of 8008 bytes in all.
    ''' </summary>
    Friend Sub MakeDrive(ByVal Drive As String)
        IO.Directory.CreateDirectory(Drive & "/Docs")
        IO.Directory.CreateDirectory(Drive & "/Empty")
        IO.Directory.CreateDirectory(Drive & "/Music/Rock")
        IO.File.WriteAllBytes(Drive & "/Docs/Note.TXT", New Byte(1) {})
        IO.File.WriteAllBytes(Drive & "/Music/song.mp3", New Byte(4999) {})
        IO.File.WriteAllBytes(Drive & "/Music/Rock/a.mp3", New Byte(2999) {})
        IO.File.WriteAllBytes(Drive & "/readme.txt", New Byte(5) {})
    End Sub

    ''' <summary>A step that chooses Drive in the New Disc dialog, names the disc and presses OK.</summary>
    Friend Function ChooseDrive(ByVal Drive As String, ByVal Name As String, Optional ByVal CollectionIndex As Integer = 0) As Action(Of Form)
        Return Sub(Box As Form)
                   Dim Dialog As SelectDisc = CType(Box, SelectDisc)
                   Dialog.ListView.Items.Cast(Of ListViewItem).First(Function(Item) Item.Text.EndsWith("(" & Drive & ")")).Selected = True
                   Dialog.TextBoxDiscName.Text = Name
                   Dialog.ComboBox1.SelectedIndex = CollectionIndex
                   Dialog.OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>Adds a disc through the New Disc button into the collection at CollectionIndex.</summary>
    Friend Sub AddDisc(ByVal Main As FormMain, ByVal Drive As String, ByVal Name As String, Optional ByVal CollectionIndex As Integer = 0)
        Answer(ChooseDrive(Drive, Name, CollectionIndex))
        Main.ToolNewDisc.PerformClick()
    End Sub

    ''' <summary>Starts the main form with disc Disc1, scanned from drive E:, in the first collection.</summary>
    Friend Function StartWithDisc() As FormMain
        Dim Main As FormMain = StartMain()
        MakeDrive("E:")
        Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
        AddDisc(Main, "E:", "Disc1")
        Return Main
    End Function

    ''' <summary>Calls the form's own handler Name, as its control would.</summary>
    Friend Sub Raise(ByVal Target As Form, ByVal Name As String, Optional ByVal Args As EventArgs = Nothing)
        Target.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Target, If(Args, EventArgs.Empty)})
    End Sub

    Friend Function Texts(ByVal Nodes As TreeNodeCollection) As String()
        Return Nodes.Cast(Of TreeNode).Select(Function(Node) Node.Text).ToArray()
    End Function

End Module
