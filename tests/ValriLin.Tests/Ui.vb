Imports System.Diagnostics
Imports System.Reflection
Imports ValriLin.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program on one UI thread for all tests, as the application framework would: the
''' splash is shown, it shows frmMain, and frmMain_Load closes it. Message boxes and dialogs that
''' the program opens are answered by handlers queued with OnDialog.
''' </summary>
Public NotInheritable Class Ui

    Private Shared Host As Control
    Private Shared ReadOnly Handlers As New List(Of Func(Of Form, Boolean))
    Public Shared ReadOnly Messages As New List(Of String)
    Private Shared ReadOnly Shown As New Dictionary(Of String, Date)

    ''' <summary>Starts the program once; every test calls it first.</summary>
    Public Shared Sub Start()
        If Host IsNot Nothing Then Exit Sub
        Dim Ready As New ManualResetEvent(False)
        Dim UiThread As New Thread(
            Sub()
                Host = New Control()
                Host.CreateControl()
                Dim Poll As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler Poll.Tick, AddressOf AnswerDialogs
                Poll.Start()
                Ready.Set()
                System.Windows.Forms.Application.Run()
            End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Ready.WaitOne()
        Run(Sub()
                MyProject.Forms.frmSplashScreen.Show()
            End Sub)
        WaitFor(Function() MyProject.Forms.frmMain.Visible AndAlso Not Variabili_Costanti.FlgOnLoad)
    End Sub

    ''' <summary>The program's default form instances: those of the UI thread, from any thread.</summary>
    Friend Shared ReadOnly Property Forms As MyProject.MyForms
        Get
            Return Run(Function() MyProject.Forms)
        End Get
    End Property

    ''' <summary>Runs an action on the UI thread and rethrows what it threw.</summary>
    Public Shared Sub Run(ByVal Action As Action)
        Dim Failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Action()
                        Catch ex As Exception
                            Failure = ex
                        End Try
                    End Sub)
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    Public Shared Function Run(Of T)(ByVal Func As Func(Of T)) As T
        Dim Result As T
        Run(Sub() Result = Func())
        Return Result
    End Function

    ''' <summary>Waits, letting the UI thread work, until the condition holds (read on the UI thread).</summary>
    Public Shared Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Run(Condition)
            If Now > Limit Then Throw New TimeoutException("condition not met in " & Seconds & " s")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Queues a handler for the next dialog or message box the program opens: it gets the open form
    ''' and returns True once it has dealt with it.
    ''' </summary>
    Public Shared Sub OnDialog(ByVal Handler As Func(Of Form, Boolean))
        SyncLock Handlers
            Handlers.Add(Handler)
        End SyncLock
    End Sub

    ''' <summary>Answers the next message box with the given result.</summary>
    Public Shared Sub AnswerMessage(ByVal Result As DialogResult)
        OnDialog(Answer(Result))
    End Sub

    ''' <summary>A handler that answers a message box with the given result.</summary>
    Public Shared Function Answer(ByVal Result As DialogResult) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not IsMessageBox(f) Then Return False
                   f.DialogResult = Result
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' A handler that types the name into the open or save file dialog and confirms it, again until
    ''' the dialog has closed.
    ''' </summary>
    Public Shared Function FileName(ByVal Name As String) As Func(Of Form, Boolean)
        Dim Clicked As Boolean
        Return Function(f)
                   If f.GetType().Name <> "DialogForm" Then Return Clicked AndAlso Not System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(o) o.Visible AndAlso o.GetType().Name = "DialogForm")
                   All(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Name
                   DirectCast(f.AcceptButton, Button).PerformClick()
                   Clicked = True
                   Return False
               End Function
    End Function

    ''' <summary>A control and all the controls inside it.</summary>
    Public Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ''' <summary>Calls a control's protected On... method, as the control does for the event.</summary>
    Public Shared Sub Raise(ByVal c As Control, ByVal Name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>A click on a grid cell, as the grid raises it.</summary>
    Public Shared Sub ClickCell(ByVal Grid As DataGridView, ByVal Col As Integer, ByVal Row As Integer)
        Grid.CurrentCell = Grid(Col, Row)
        Raise(Grid, "OnCellClick", New DataGridViewCellEventArgs(Col, Row))
    End Sub

    ''' <summary>
    ''' The serial line: COM&lt;PortaComPC+1&gt; in the working folder made a pseudo-terminal joined by
    ''' socat to the given port of this machine.
    ''' </summary>
    Public Shared Function SerialLine(ByVal Port As Integer) As Process
        Dim Link As String = Path.Combine(Environment.CurrentDirectory, "COM" & (MySettings.Default.PortaComPC + 1))
        File.Delete(Link)
        Dim P As Process = Process.Start(New ProcessStartInfo("socat", "PTY,link=" & Link & ",raw,echo=0 TCP:127.0.0.1:" & Port) With {.UseShellExecute = False})
        WaitFor(Function() File.Exists(Link), 10)
        Thread.Sleep(300)
        Return P
    End Function

    Public Shared Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>Caption and text of a message box, as "caption: text".</summary>
    Public Shared Function MessageText(ByVal f As Form) As String
        Dim Field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return f.Text & ": " & If(Field Is Nothing, String.Empty, CStr(Field.GetValue(f)))
    End Function

    Private Shared Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            Dim Key As String = MessageText(f) & "#" & f.GetHashCode()
            If IsMessageBox(f) AndAlso Not Messages.Contains(Key) Then
                Messages.Add(Key)
                If Not Shown.ContainsKey(Key) Then Shown(Key) = Now
            End If
            Dim Handler As Func(Of Form, Boolean) = Nothing
            SyncLock Handlers
                If Handlers.Count > 0 Then Handler = Handlers(0)
            End SyncLock
            ' A message box that nothing answers is closed after 15 s: its test fails, the run goes on.
            If Handler Is Nothing AndAlso Shown.ContainsKey(Key) AndAlso Now > Shown(Key).AddSeconds(15) Then f.DialogResult = DialogResult.Cancel
            If Handler IsNot Nothing AndAlso Handler(f) Then
                SyncLock Handlers
                    Handlers.RemoveAt(0)
                End SyncLock
                Exit For
            End If
        Next
    End Sub

    ''' <summary>The messages shown since the last call, and forgets them.</summary>
    Public Shared Function TakeMessages() As List(Of String)
        Return Run(Function()
                       Dim Copy As New List(Of String)(Messages)
                       Messages.Clear()
                       Return Copy
                   End Function)
    End Function

End Class
