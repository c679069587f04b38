Imports System.Threading
Imports TicControlLibrary
Imports UsbRegistration

''' <summary>
''' The main window and its tray notifier on a UI thread of their own, as in the program, so that
''' plugging and unplugging reach Notify.WndProc; closed when the tests are done. A timer on that
''' thread (Mono ticks a timer on the thread that starts it) answers each modal box as it opens.
''' </summary>
Public Class UiThread
    Implements IDisposable

    Public ReadOnly Notifier As Notify
    ''' <summary>The messages of the popups shown, in turn.</summary>
    Public ReadOnly Popups As New List(Of String)
    Private ReadOnly ui As Thread
    Private closing As Boolean
    Private timer As Windows.Forms.Timer
    Private ReadOnly seen As New List(Of Form)
    ''' <summary>The replies given to answer, each with the list that its box's caption goes to.</summary>
    Private ReadOnly replies As New Queue(Of KeyValuePair(Of Object, List(Of String)))
    Private heldSince As Date

    Public Sub New()
        Dim made As Notify = Nothing
        Dim ready As New ManualResetEvent(False)
        ui = New Thread(Sub()
                            made = GuiFactory.getInstance.getNotifier
                            SynchronizationContext.SetSynchronizationContext(New UiContext(made))
                            ready.Set()
                            While Not closing
                                Application.DoEvents()
                                Thread.Sleep(5)
                            End While
                        End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        Notifier = made
        onUi(Sub()
                 timer = New Windows.Forms.Timer With {.Interval = 50}
                 AddHandler timer.Tick, AddressOf answerBox
                 timer.Start()
             End Sub)
    End Sub

    ''' <summary>
    ''' The balloons that connect shows hide themselves after 5 seconds; their timers must be done
    ''' before the tray icon goes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.Sleep(5500)
        onUi(Sub()
                 timer.Stop()
                 Notifier.Dispose()
                 GuiFactory.getInstance.Dispose()
             End Sub)
        closing = True
        ui.Join(5000)
    End Sub

    Public Sub onUi(ByVal work As MethodInvoker)
        Notifier.Invoke(work)
    End Sub

    Public Shared Function found(Of T As Control)(ByVal form As Control, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises a control's event as the mouse does (OnClick, OnDragDrop).</summary>
    Public Shared Sub raise(ByVal c As Control, ByVal handler As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Waits up to 5 seconds for the camera's connection to reach state.</summary>
    Public Shared Sub waitFor(ByVal state As ConnectionState.State)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While ConnectionState.CurrentState <> state AndAlso waited.ElapsedMilliseconds < 5000
            Thread.Sleep(10)
        End While
        Assert.Equal(state, ConnectionState.CurrentState)
    End Sub

    ''' <summary>Runs work with the stand-in camera unplugged, and plugs it back in after.</summary>
    Public Shared Sub whileUnplugged(ByVal work As Action)
        Camera.Unplug()
        waitFor(ConnectionState.State.disconnected)
        Try
            work()
        Finally
            Camera.Plug()
            waitFor(ConnectionState.State.connected)
        End Try
    End Sub

    ''' <summary>
    ''' Has the next modal boxes answered in turn with replies: a file name for a file dialog, a
    ''' DialogResult as the box's result, Nothing for its default button, or a TimeSpan to leave the box
    ''' open that long before its default button. Gives the boxes' captions.
    ''' </summary>
    Public Function answer(ByVal ParamArray replies As Object()) As List(Of String)
        Dim captions As New List(Of String)
        If replies Is Nothing Then replies = {Nothing}      ' answer(Nothing)
        SyncLock Me.replies
            For Each reply As Object In replies
                Me.replies.Enqueue(New KeyValuePair(Of Object, List(Of String))(reply, captions))
            Next
        End SyncLock
        Return captions
    End Function

    ''' <summary>
    ''' Notes a popup's message (it closes itself), and answers any other new modal box on top with the next
    ''' reply given to answer, a file name or Nothing with its AcceptButton; with none, with the first
    ''' of its Yes, OK and Close buttons.
    ''' </summary>
    Private Sub answerBox(ByVal sender As Object, ByVal e As EventArgs)
        Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If box Is Nothing OrElse seen.Contains(box) OrElse held(box) Then Return
        seen.Add(box)
        If TypeOf box Is PopupMessage Then Popups.Add(CType(box, PopupMessage).Message) : Return
        If TypeOf box Is PopupErrorMessage Then Popups.Add(CType(box, PopupErrorMessage).Message) : Return
        Dim reply As Object = Nothing, replied As Boolean
        SyncLock replies
            replied = replies.Count > 0
            If replied Then
                Dim given As KeyValuePair(Of Object, List(Of String)) = replies.Dequeue()
                reply = given.Key
                given.Value.Add(box.Text)
            End If
        End SyncLock
        If TypeOf reply Is DialogResult Then
            box.DialogResult = CType(reply, DialogResult)
            Return
        End If
        Dim all As List(Of Control) = descendants(box).ToList
        For Each name As ComboBox In all.OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            name.Text = CStr(reply)
        Next
        Dim button As Button = If(replied, CType(box.AcceptButton, Button), {"Yes", "OK", "Close"}.Select(Function(t) all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = t)).FirstOrDefault(Function(b) b IsNot Nothing))
        If button IsNot Nothing Then button.PerformClick()
    End Sub

    ''' <summary>True while the next reply, a TimeSpan, says to leave box (not a popup) open longer.</summary>
    Private Function held(ByVal box As Form) As Boolean
        SyncLock replies
            If TypeOf box Is PopupMessage OrElse replies.Count = 0 OrElse Not TypeOf replies.Peek.Key Is TimeSpan Then Return False
            If heldSince = Nothing Then heldSince = Date.Now
            If Date.Now - heldSince < CType(replies.Peek.Key, TimeSpan) Then Return True
            heldSince = Nothing
            Return False
        End SyncLock
    End Function

    Private Shared Function descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(descendants(k)))
    End Function

    ''' <summary>
    ''' Posts to the UI thread through the notifier, so BackgroundWorker ends there; Mono's own
    ''' WinForms context posts to whichever thread used WinForms first.
    ''' </summary>
    Private Class UiContext
        Inherits SynchronizationContext

        Private ReadOnly target As Control

        Public Sub New(ByVal target As Control)
            Me.target = target
        End Sub

        Public Overrides Sub Post(ByVal d As SendOrPostCallback, ByVal state As Object)
            target.BeginInvoke(d, state)
        End Sub

        Public Overrides Sub Send(ByVal d As SendOrPostCallback, ByVal state As Object)
            target.Invoke(d, state)
        End Sub

        Public Overrides Function CreateCopy() As SynchronizationContext
            Return Me
        End Function

    End Class

End Class

''' <summary>GuiFactory's gui is one per process, so tests that use it join this collection.</summary>
<CollectionDefinition("UI")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiThread)
End Class
