Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's forms live on one thread with a message loop, as they do in the running program;
''' the tests hand their steps to it. The program's default instances (My.Forms) belong to that
''' thread.
''' </summary>
Friend Module Ui
    Private ReadOnly started As New ManualResetEvent(False)
    Private marshal As Control

    Private Sub Start()
        If marshal IsNot Nothing Then Return
        Dim thread As New Thread(Sub()
                                     marshal = New Control()
                                     marshal.CreateControl()
                                     Dim handle As IntPtr = marshal.Handle
                                     started.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        started.WaitOne()
        ' The forms are closed and the loop ended before the test domain goes, so that no window
        ' is left to finalize.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             Run(Sub()
                                                                     For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                                                         f.Dispose()
                                                                     Next
                                                                     Application.ExitThread()
                                                                 End Sub)
                                                             thread.Join()
                                                         End Sub
    End Sub

    ''' <summary>
    ''' The program's default form instances.
    ''' </summary>
    Public ReadOnly Property Forms As KJVCUVpySpeakFREE.My.MyProject.MyForms
        Get
            Return KJVCUVpySpeakFREE.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs a step on the forms' thread and returns what it returns.
    ''' </summary>
    Public Function Run(Of T)(ByVal action As Func(Of T)) As T
        Dim result As T
        Dim failure As Exception = Nothing
        Start()
        marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 result = action()
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                         End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
        Return result
    End Function

    Public Sub Run(ByVal action As Action)
        Run(Function()
                action()
                Return True
            End Function)
    End Sub

    ''' <summary>
    ''' Lets the forms' thread handle what is queued for it, such as posted events.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            Run(Sub() Application.DoEvents())
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Runs a step that shows a message box, closes the box and returns its text ("" if none
    ''' showed).
    ''' </summary>
    Public Function RunDismissing(ByVal action As Action) As String
        Dim text As String = ""
        Dim done As Boolean = False
        Dim watcher As New Thread(Sub()
                                      Do Until done
                                          Thread.Sleep(100)
                                          marshal.BeginInvoke(New MethodInvoker(Sub()
                                                                                    For Each f As Form In Application.OpenForms
                                                                                        If f.GetType().Name = "MessageBoxForm" Then
                                                                                            text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                                                            f.Close()
                                                                                            Exit For
                                                                                        End If
                                                                                    Next
                                                                                End Sub))
                                      Loop
                                  End Sub)
        watcher.Start()
        Try
            Run(action)
        Finally
            done = True
            watcher.Join()
        End Try
        Return text
    End Function

    ''' <summary>
    ''' Starts the program's main window afresh, as a new start with these saved settings would.
    ''' </summary>
    Public Sub StartProgram(Optional ByVal lastStudy As String = "", Optional ByVal simplified As Integer = 0)
        Run(Sub()
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                    f.Dispose()
                Next
                IO.File.WriteAllText(InFolder("InitParams.xml"), "<InitParams><Param><isSimplifiedC>" & simplified & _
                    "</isSimplifiedC><LastStudy>" & lastStudy & "</LastStudy><TTSEngine></TTSEngine></Param></InitParams>")
                IO.File.WriteAllText(InFolder("BookMarks.xml"), "<BookMarks />")
                IO.File.WriteAllText(InFolder("WebSites.xml"), "<WebSites />")
                DBTier.KJVOnOffFlag = 1
                DBTier.CUVOnOffFlag = 0
                DBTier.PaPYOnOffFlag = 0
                Forms.Browser.Show()
            End Sub)
    End Sub

    ''' <summary>
    ''' A file in the program's folder.
    ''' </summary>
    Public Function InFolder(ByVal name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
    End Function

    ''' <summary>
    ''' The texts of a list's rows, each row's cells joined by "|".
    ''' </summary>
    Public Function Rows(ByVal list As ListView) As List(Of String)
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(c) c.Text))).ToList()
    End Function

    ''' <summary>
    ''' Raises an event of a control as the user's input would, through its protected On... method
    ''' (such as "OnClick").
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Types a key into a control, as KeyPress sees it.
    ''' </summary>
    Public Sub Press(ByVal target As Object, ByVal key As Char)
        Raise(target, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    ''' <summary>
    ''' Right-clicks a list, as MouseDown sees it.
    ''' </summary>
    Public Sub RightClick(ByVal list As ListView)
        Raise(list, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
    End Sub
End Module
