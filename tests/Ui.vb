Imports System.Threading

''' <summary>
''' Runs test code on one UI thread (the program's default form instances belong to the thread
''' that made them) and answers the modal dialogs that the program's own handlers open.
''' </summary>
Friend Module Ui
    Private ReadOnly ready As New ManualResetEvent(False)
    Private host As Control
    Private ReadOnly steps As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    ''' <summary>Captions of modal forms that came without a queued answer; they were closed.</summary>
    Friend ReadOnly Unexpected As New List(Of String)

    ' Started on first use, not in a type initializer: the UI thread uses this module's members.
    Private Sub start()
        If host IsNot Nothing Then Exit Sub
        Dim t As New Thread(
            Sub()
                host = New Control()
                host.CreateControl()
                Dim poll As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler poll.Tick, AddressOf answer
                poll.Start()
                ready.Set()
                Application.Run()
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the UI thread; fails after two minutes.</summary>
    Sub Run(action As Action)
        start()
        ' libgdiplus can corrupt its heap (and hang the run) when the finalizer frees fonts while the UI
        ' thread makes new ones: the garbage is finalized here, while the UI thread waits
        GC.Collect() : GC.WaitForPendingFinalizers()
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        host.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    err = ex
                End Try
                done.Set()
            End Sub))
        If Not done.WaitOne(120000) Then Throw New TimeoutException("UI action did not finish")
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>Queues answers for the next modal forms, in the order they will open.</summary>
    Sub Answer(ParamArray answers() As Action(Of Form))
        SyncLock steps
            For Each a In answers : steps.Enqueue(a) : Next
        End SyncLock
    End Sub

    Function Pending() As Integer
        SyncLock steps
            Return steps.Count
        End SyncLock
    End Function

    Private Sub answer(sender As Object, e As EventArgs)
        ' the newest modal form, unless it is being answered; a form is answered again only after it was hidden
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
        If f Is Nothing OrElse answered.Contains(f) Then Exit Sub
        Dim a As Action(Of Form) = Nothing
        SyncLock steps
            If steps.Count > 0 Then a = steps.Dequeue()
        End SyncLock
        If a Is Nothing Then
            Unexpected.Add(f.Text)
            a = Reply(DialogResult.Cancel)
        End If
        answered.Add(f)
        AddHandler f.VisibleChanged, AddressOf forget
        f.BeginInvoke(New MethodInvoker(Sub() a(f)))
    End Sub

    Private Sub forget(sender As Object, e As EventArgs)
        Dim f As Form = DirectCast(sender, Form)
        If f.Visible Then Exit Sub
        answered.Remove(f)
        RemoveHandler f.VisibleChanged, AddressOf forget
    End Sub

    ''' <summary>Closes a message box (or any modal form) with the given result.</summary>
    Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Captions of the message boxes that Said closed, in order.</summary>
    Friend ReadOnly Captions As New List(Of String)

    ''' <summary>Closes a message box with OK and records its caption in Captions.</summary>
    Function Said() As Action(Of Form)
        Return Sub(f)
                   Captions.Add(f.Text)
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Every queued answer was used, and no modal form came unasked.</summary>
    Sub Done()
        Assert.Equal(0, Pending())
        Assert.Empty(Unexpected)
    End Sub

    ''' <summary>Clicks the button, radio button or check box whose text is given.</summary>
    Function Click(text As String) As Action(Of Form)
        Return Sub(f) CObj(Find(Of ButtonBase)(f, Function(b) b.Text = text)).PerformClick()
    End Function

    ''' <summary>Runs the test's own code on the dialog, e.g. to fill in its controls.</summary>
    Function Use(Of T As Form)(act As Action(Of T)) As Action(Of Form)
        Return Sub(f) act(DirectCast(f, T))
    End Function

    ''' <summary>Types into the first text box (an InputBox, a file dialog's name box) and accepts.</summary>
    Function Type(text As String) As Action(Of Form)
        Return Sub(f)
                   ' an InputBox's text box, or a file dialog's name box (its type box is a drop-down list)
                   Dim box As Control = If(Find(Of TextBox)(f, Function(c) True), Find(Of ComboBox)(f, Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList))
                   box.Text = text
                   f.AcceptButton.PerformClick()
               End Sub
    End Function

    Function Find(Of T As Control)(parent As Control, match As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso match(DirectCast(c, T)) Then Return DirectCast(c, T)
            Dim inner As T = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Lets the message loop run (modeless forms, timers) for the given time.</summary>
    Sub Pump(ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub
End Module
