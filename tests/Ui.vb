Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows on one UI thread, as the program runs them (default form instances
''' belong to the thread that made them), and answers the dialogs that they open.
''' </summary>
Public Module Ui
    Private _marshal As Control
    Private ReadOnly _answers As New Queue(Of Action(Of Form))
    Private ReadOnly _seen As New HashSet(Of Form)
    ''' <summary>Titles of the dialogs that opened with no answer queued; they were cancelled.</summary>
    Public ReadOnly Unanswered As New List(Of String)

    Private Sub EnsureStarted()
        If _marshal IsNot Nothing Then Return
        ' The program's data files go to a folder of the test run's own.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), "lordania-tests-" & Process.GetCurrentProcess().Id))
        Dim ready As New ManualResetEvent(False)
        Dim uiThread As New Thread(Sub()
                                       _marshal = New Control()
                                       _marshal.CreateControl()
                                       Dim poll As New System.Windows.Forms.Timer With {.Interval = 100}
                                       AddHandler poll.Tick, AddressOf AnswerDialogs
                                       poll.Start()
                                       ready.Set()
                                       Application.Run()
                                   End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it, dialogs and all.</summary>
    Public Sub Run(action As Action)
        EnsureStarted()
        _marshal.Invoke(action)
    End Sub

    Public Function Run(Of T)(func As Func(Of T)) As T
        EnsureStarted()
        Return CType(_marshal.Invoke(func), T)
    End Function

    ''' <summary>Lets the UI thread handle its pending work (timers, Async continuations).</summary>
    Public Sub Settle(Optional milliseconds As Integer = 300)
        Dim until = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Run(Sub() Application.DoEvents())
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Queues the answer to the next dialog that opens.</summary>
    Public Sub Answer(answer As Action(Of Form))
        SyncLock _answers
            _answers.Enqueue(answer)
        End SyncLock
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Sub AnswerMessage(result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Answers the next message box with OK and hands its text (a field of Mono's message box) to read.</summary>
    Public Sub AnswerMessageAndRead(read As Action(Of String))
        Answer(Sub(f)
                   read(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                   f.DialogResult = DialogResult.OK
               End Sub)
    End Sub

    ''' <summary>Answers the next file dialog with the given file names.</summary>
    Public Sub AnswerFile(ParamArray paths() As String)
        Answer(Sub(f)
                   Dim nameBox = Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   nameBox.Text = String.Join(" ", paths.Select(Function(p) """" & p & """"))
                   If paths.Length = 1 Then nameBox.Text = paths(0)
                   Descendants(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
               End Sub)
    End Sub

    ''' <summary>Raises a control's mouse or click event, for controls with no PerformClick.</summary>
    Public Sub Raise(target As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ''' <summary>Every control inside the parent, at any depth.</summary>
    Public Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ''' <summary>Forgets queued answers, so one test's leftovers don't answer the next.</summary>
    Public Sub Reset()
        SyncLock _answers
            _answers.Clear()
        End SyncLock
        Unanswered.Clear()
    End Sub

    ''' <summary>
    ''' The main window, shown once as the licence window shows it; its load's message that no
    ''' reseller data came from the licence server is answered.
    ''' </summary>
    Public ReadOnly Property Main As FrmMain
        Get
            Return Run(Function()
                           Dim frm = LordaNia.My.MyProject.Forms.FrmMain
                           If Not frm.Visible Then
                               AnswerMessage(DialogResult.OK)
                               frm.Show()
                           End If
                           Return frm
                       End Function)
        End Get
    End Property

    Private Sub ForgetHidden(sender As Object, e As EventArgs)
        If Not CType(sender, Form).Visible Then _seen.Remove(CType(sender, Form))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        _seen.RemoveWhere(Function(f) Not f.Visible)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not _seen.Contains(f) Then
                _seen.Add(f)
                ' A dialog shown again before the next tick is new again once it hides.
                RemoveHandler f.VisibleChanged, AddressOf ForgetHidden
                AddHandler f.VisibleChanged, AddressOf ForgetHidden
                Dim answer As Action(Of Form) = Nothing
                SyncLock _answers
                    If _answers.Count > 0 Then answer = _answers.Dequeue()
                End SyncLock
                If answer Is Nothing Then
                    Unanswered.Add(f.Text)
                    f.DialogResult = DialogResult.Cancel
                Else
                    answer(f)
                End If
                Exit For
            End If
        Next
    End Sub
End Module
