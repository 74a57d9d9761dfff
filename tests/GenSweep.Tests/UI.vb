<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on a thread of their own, with a message loop as the program has, and
''' lets each test act on them there. The default form instances belong to that thread.
''' </summary>
Module UI
    Private Pump As Control

    Private Sub StartPump()
        Dim Ready As New Threading.ManualResetEvent(False)
        Dim FormsThread As New Threading.Thread(Sub()
                                               Pump = New Control()
                                               Pump.CreateControl()
                                               Ready.Set()
                                               Application.Run()
                                           End Sub)
        FormsThread.IsBackground = True
        FormsThread.SetApartmentState(Threading.ApartmentState.STA)
        FormsThread.Start()
        Ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Starts a step on the forms' thread without waiting, for one that opens a modal dialog.
    ''' </summary>
    Function Begin(ByVal Work As Action) As IAsyncResult
        If Pump Is Nothing Then StartPump()
        Return Pump.BeginInvoke(Work)
    End Function

    ''' <summary>
    ''' Waits for a step that Begin started. One that has not ended within a minute, held by a
    ''' modal box say, fails the test.
    ''' </summary>
    Sub Finish(ByVal Started As IAsyncResult)
        If Not Started.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The forms' thread is held")
        Pump.EndInvoke(Started)
    End Sub

    Sub Run(ByVal Work As Action)
        Finish(Begin(Work))
    End Sub

    Function Run(Of T)(ByVal Work As Func(Of T)) As T
        Dim Result As T
        Run(Sub() Result = Work())
        Return Result
    End Function

    ''' <summary>
    ''' Waits, while the program runs, until the condition holds on the forms' thread.
    ''' </summary>
    Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 30)
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do Until Run(Condition)
            If Now > Deadline Then Throw New TimeoutException("The condition never held")
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' The default form instances of the forms' thread.
    ''' </summary>
    ReadOnly Property Forms As Global.GenSweep.My.MyProject.MyForms
        Get
            Return Global.GenSweep.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Raises a protected event of a control, such as OnMouseMove, as Windows Forms does.
    ''' </summary>
    Sub Raise(ByVal Target As Control, ByVal Name As String, ByVal E As EventArgs)
        Target.GetType().GetMethod(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, {E})
    End Sub

    ''' <summary>
    ''' The main window as a new start of the program shows it: the forms of earlier tests gone,
    ''' the module's state as its initializers set it and, unless kept, no settings files.
    ''' </summary>
    Sub Fresh(Optional ByVal KeepSettings As Boolean = False)
        Run(Sub()
                Forms.Markers = Nothing
                Forms.AD9850Cal = Nothing
                Forms.AD8307Cal = Nothing
                Forms.Channels = Nothing
                Forms.sweeper = Nothing
                If Not KeepSettings Then
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "myoption.txt"))
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "mychannel.txt"))
                End If
                CurrentCurve = New curve(2) {}
                SavedCurve = New curve(2) {}
                VScale = 0
                VOffset = 0
                LevelRef = 0
                CurMode = 0
                AD9851Flg = False
                A2DAvg = 1
                CommsUp = False
                InEdit = False
                SportsMode = False
                For i As Integer = 0 To 2
                    NormalizeIt(i) = False
                    MarkersOn(i) = False
                    LevelIt(i) = False
                Next
                Forms.sweeper.Show()
            End Sub)
    End Sub

    ''' <summary>
    ''' Starts a step that opens a modal dialog and waits until the dialog titled so is shown. The
    ''' test works in it with Run, closes it, then calls Finish.
    ''' </summary>
    Function OpenDialog(ByVal Open As Action, ByVal Title As String, ByRef Dialog As Form) As IAsyncResult
        Dim Started As IAsyncResult = Begin(Open)
        Dim Shown As Form = Nothing
        WaitFor(Function()
                    Shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible And F.Text = Title)
                    Return Shown IsNot Nothing
                End Function)
        Dialog = Shown
        Return Started
    End Function

    ''' <summary>
    ''' Starts a step that shows a message box titled so, closes the box and waits for the step.
    ''' </summary>
    Sub CloseTheBoxShown(ByVal Open As Action, ByVal Title As String)
        Dim Box As Form = Nothing
        Dim Started As IAsyncResult = OpenDialog(Open, Title, Box)
        Run(Sub() Box.Close())
        Finish(Started)
    End Sub

    ''' <summary>
    ''' Connects the main window to the board's stand-in, as a user does with Start.
    ''' </summary>
    Sub Connect()
        Run(Sub()
                Forms.sweeper.PortSelect.SelectedItem = "/dev/ttyUSB0"
                Forms.sweeper.btnCom.PerformClick()
            End Sub)
    End Sub
End Module
