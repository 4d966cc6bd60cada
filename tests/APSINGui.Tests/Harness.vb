Imports System.Collections.Concurrent
Imports System.Configuration
Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as its start does (the application framework's entry point, which shows the
''' main form's default instance) on one UI thread of its own, and carries the tests' steps onto
''' that thread. Message boxes and file dialogs are answered from the UI thread by a timer.
''' </summary>
Public Module Ui
    Public Const WAIT_MS As Integer = 15000
    ' The stand-in's address: 127.0.0.1, or another loopback address so that runs can go side by side
    Public ReadOnly Address As String = If(Environment.GetEnvironmentVariable("APSIN_TEST_ADDRESS"), "127.0.0.1")

    Public Form As Global.APSINGui.APSINGui
    Public Release As String = ""
    Private UiThread As Thread

    ' Every message box text shown so far, and the answers the next boxes get
    Public ReadOnly Messages As New ConcurrentQueue(Of String)
    Public ReadOnly Answers As New ConcurrentQueue(Of DialogResult)
    ' What the next file dialogs get: a path, or Nothing for Cancel
    Public ReadOnly Files As New ConcurrentQueue(Of String)

    Sub New()
        ' The program keeps its settings in the registry: a fresh one for the run
        Dim reg As String = Path.Combine(Path.GetTempPath(), "apsin-test-registry-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", reg)
        Environment.SetEnvironmentVariable("APSIN_DISCOVERY_HOSTS", Address)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(RepoDir(), "stubs", "regedit", "bin", "Debug", "net48") & ":" & Environment.GetEnvironmentVariable("PATH"))
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             StopProgram()
                                                             Device.StopDevice()
                                                         End Sub
    End Sub

    Public Function RepoDir() As String
        Dim d As String = Path.GetDirectoryName(GetType(Ui).Assembly.Location)
        While Not Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d)
        End While
        Return d
    End Function

    ''' <summary>
    ''' Starts the program in the given release (GuiVersion in the config file), with the device
    ''' stand-in running. A program already running in that release is kept.
    ''' </summary>
    Public Sub Start(Optional ByVal rel As String = "STANDARD")
        Device.EnsureRunning()
        If Form IsNot Nothing AndAlso Release = rel AndAlso Not Form.IsDisposed AndAlso Responds() Then Return
        StopProgram()
        ' The release is set in the appSettings of the loaded config file, where the program
        ' reads it (Mono's RefreshSection does not re-read a changed file).
        Dim sys As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim cfg As Configuration = CType(sys.GetType().GetProperty("Configuration", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(sys), Configuration)
        cfg.AppSettings.Settings.Remove("GuiVersion")
        cfg.AppSettings.Settings.Add("GuiVersion", rel)
        Release = rel
        Form = Nothing
        UiThread = New Thread(AddressOf UiMain)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Form Is Nothing And sw.ElapsedMilliseconds < WAIT_MS
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If TypeOf f Is Global.APSINGui.APSINGui Then Form = CType(f, Global.APSINGui.APSINGui)
            Next
            Thread.Sleep(50)
        End While
        Assert.True(Form IsNot Nothing, "the main window did not open")
        WaitFor(Function() Form.Visible And Form.IsHandleCreated, "main window shown")
    End Sub

    ''' <summary>
    ''' Waits, bounded, for the program's UI thread to end (after its main window closed).
    ''' </summary>
    Public Function UiThreadEnds() As Boolean
        Return UiThread.Join(WAIT_MS)
    End Function

    ''' <summary>
    ''' True while the UI thread takes steps; a program left hanging by a failed test is dropped.
    ''' </summary>
    Private Function Responds() As Boolean
        If Form.BeginInvoke(New MethodInvoker(Sub()
                                              End Sub)).AsyncWaitHandle.WaitOne(WAIT_MS) Then Return True
        Form = Nothing
        Return False
    End Function

    Public Sub StopProgram()
        If Form IsNot Nothing AndAlso Not Form.IsDisposed AndAlso UiThread.IsAlive Then

            Try
                Form.BeginInvoke(New MethodInvoker(AddressOf Form.Close))
            Catch
            End Try
            UiThread.Join(WAIT_MS)
        End If
        Form = Nothing
    End Sub

    Private Sub UiMain()
        Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick, AddressOf AnswerDialogs
        watch.Start()
        Try
            GetType(Global.APSINGui.APSINGui).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        Catch ex As Exception
            Console.WriteLine("program ended: " & ex.ToString())
        End Try
        watch.Stop()
        ' The program has ended: its windows go with it, as they would with its process
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.InvokeRequired Then f.Dispose()
        Next
    End Sub


    Private Function Member(ByVal obj As Object, ByVal name As String) As Object
        Dim t As Type = obj.GetType()
        While t IsNot Nothing
            Dim f As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If f IsNot Nothing Then Return f.GetValue(obj)
            t = t.BaseType
        End While
        Return Nothing
    End Function

    Private Sub Invoke(ByVal obj As Object, ByVal name As String)
        Dim t As Type = obj.GetType()
        While t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            t = t.BaseType
        End While
        t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(obj, New Object() {Nothing, EventArgs.Empty})
    End Sub


    ''' <summary>
    ''' Answers the open message boxes and file dialogs, as a user would.
    ''' </summary>
    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible Or f.IsDisposed Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                If f.DialogResult <> DialogResult.None Then Continue For
                Messages.Enqueue(CStr(Member(f, "msgbox_text")))
                Dim r As DialogResult
                If Not Answers.TryDequeue(r) Then
                    Select Case CType(Member(f, "msgbox_buttons"), MessageBoxButtons)
                        Case MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel
                            r = DialogResult.Yes
                        Case Else
                            r = DialogResult.OK
                    End Select
                End If
                f.DialogResult = r
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim dlg As Object = Member(f, "owner")
                If TypeOf dlg Is FileDialog And f.Tag Is Nothing Then
                    Dim name As String = Nothing
                    Files.TryDequeue(name)
                    f.Tag = "answered"
                    ' Answered outside this tick, so that a message box it raises is answered too
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        If name Is Nothing Then
                                                            Invoke(dlg, "OnClickCancelButton")
                                                        Else
                                                            CType(Member(dlg, "fileNameComboBox"), ComboBox).Text = name
                                                            Invoke(dlg, "OnClickOpenSaveButton")
                                                        End If
                                                        ' A dialog that stays open (a folder was opened) takes the next answer
                                                        f.Tag = Nothing
                                                    End Sub))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs a step on the UI thread and waits, bounded, for it to end.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Eval(Function()
                 action()
                 Return True
             End Function)
    End Sub

    Public Function Eval(Of T)(ByVal fn As Func(Of T)) As T
        Dim result As T
        Dim err As Exception = Nothing
        Dim ar As IAsyncResult = Form.BeginInvoke(New MethodInvoker(Sub()
                                                                        Try
                                                                            result = fn()
                                                                        Catch ex As Exception
                                                                            err = ex
                                                                        End Try
                                                                    End Sub))
        Assert.True(ar.AsyncWaitHandle.WaitOne(WAIT_MS), "the UI thread did not answer")
        If err IsNot Nothing Then Throw New Exception("step failed on the UI thread", err)
        Return result
    End Function

    Public Sub WaitFor(ByVal cond As Func(Of Boolean), ByVal what As String, Optional ByVal ms As Integer = WAIT_MS)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not Eval(cond)
            If sw.ElapsedMilliseconds > ms Then Assert.True(False, "timed out waiting for: " & what & "; messages: " & String.Join(" | ", Messages))
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>
    ''' Waits for a message box whose text holds the given text, and takes the boxes seen so far.
    ''' </summary>
    Public Function ExpectMessage(ByVal part As String) As String
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < WAIT_MS
            Dim m As String = Messages.FirstOrDefault(Function(x) x IsNot Nothing AndAlso x.Contains(part))
            If m IsNot Nothing Then
                ClearMessages()
                Return m
            End If
            Thread.Sleep(50)
        End While
        Assert.True(False, "no message box with: " & part & "; messages: " & String.Join(" | ", Messages))
        Return Nothing
    End Function

    Public Sub ClearMessages()
        Dim m As String = Nothing
        While Messages.TryDequeue(m)
        End While
    End Sub

    ''' <summary>
    ''' Brings the tab pages that hold a control to the front, as a user does before using it.
    ''' </summary>
    Public Sub ShowPage(ByVal c As Control)
        Run(Sub()
                Dim p As Control = c
                While p IsNot Nothing
                    If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
                    p = p.Parent
                End While
            End Sub)
    End Sub

    Public Sub Click(ByVal b As IButtonControl)
        ShowPage(CType(b, Control))
        Run(Sub() b.PerformClick())
    End Sub


    ''' <summary>
    ''' Clicks a check box: it toggles and raises Click, as under the mouse.
    ''' </summary>
    Public Sub Click(ByVal box As CheckBox)
        ShowPage(box)
        Run(Sub() GetType(CheckBox).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {EventArgs.Empty}))
    End Sub

    Public Sub Click(ByVal item As ToolStripItem)
        Run(Sub() item.PerformClick())
    End Sub

    ''' <summary>
    ''' Types text into a value control of the control library and presses Enter.
    ''' </summary>
    Public Sub Type(ByVal c As Control, ByVal text As String)
        ShowPage(c)
        Run(Sub()
                Dim box As TextBox = If(TypeOf c Is TextBox, CType(c, TextBox), c.Controls.OfType(Of TextBox)().First())
                box.Text = text
                box.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {New KeyEventArgs(Keys.Enter)})
            End Sub)
    End Sub

    ''' <summary>
    ''' Keys typed into a text box as the keyboard sends them (WM_CHAR through its message handling),
    ''' so that a read-only box takes none.
    ''' </summary>
    Public Sub KeyIn(ByVal box As TextBox, ByVal text As String)
        ShowPage(box)
        Run(Sub()
                box.Focus()
                box.SelectAll()
                Dim wndProc As MethodInfo = box.GetType().GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
                For Each ch As Char In text
                    wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Waits, bounded, for a window of the given type to show, and gives it.
    ''' </summary>
    Public Function Shown(Of T As Form)() As T
        Dim f As T = Nothing
        WaitFor(Function()
                    f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                    Return f IsNot Nothing
                End Function, GetType(T).Name & " shown")
        Return f
    End Function

    ''' <summary>
    ''' A key pressed in the main window (KeyPreview passes every key to the form first).
    ''' </summary>
    Public Sub Press(ByVal key As Keys)
        Run(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, New Object() {New KeyEventArgs(key)}))
    End Sub

    ''' <summary>
    ''' Writes a file for a test: in the temp folder, under a new name unless one is given.
    ''' </summary>
    Public Function TempFile(ByVal text As String, Optional ByVal name As String = Nothing) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), If(name, "apsin-" & Guid.NewGuid().ToString() & ".txt"))
        File.WriteAllText(f, text)
        Return f
    End Function

    ''' <summary>
    ''' Connects to the device stand-in through Connect to... with its address.
    ''' </summary>
    Public Sub Connect()
        If Eval(Function() Form.apc.connected()) Then Return
        Run(Sub() Form.tbIPAddr.Text = Address)
        Device.ClearLines()
        Click(Form.btnConnectTo)
        WaitFor(Function() Form.apc.connected(), "connected")
        ' The defaults have gone out once polling has begun
        Device.ExpectLine("OUTP:STAT?")
    End Sub

    Public Sub Disconnect()
        If Eval(Function() Form.apc.connected()) Then Click(Form.btnConnect)
        WaitFor(Function() Not Form.apc.connected(), "disconnected")
    End Sub
End Module

''' <summary>
''' The instrument stand-in, started by the tests on Address (127.0.0.1 unless APSIN_TEST_ADDRESS
''' names another). Its output lists each command
''' it received.
''' </summary>
Public Module Device
    Private Proc As Process
    Public ReadOnly Lines As New ConcurrentQueue(Of String)

    Public Sub EnsureRunning()
        If Proc IsNot Nothing AndAlso Not Proc.HasExited Then Return
        Start()
    End Sub

    Public Sub Start(Optional ByVal args As String = "")
        StopDevice()
        ' A stand-in left over from an interrupted run would hold port 18
        Process.Start("pkill", "-f ""APSINDevice.exe --address " & Address & """").WaitForExit(WAIT_MS)
        Dim exe As String = Path.Combine(RepoDir(), "stubs", "APSINDevice", "bin", "Debug", "net48", "APSINDevice.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ --address " & Address & " " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ClearLines()
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' It says when it listens; while an old one still holds the port it ends, and is started again
        While Not Lines.Any(Function(l) l.StartsWith("# ready"))
            If Proc Is Nothing OrElse Proc.HasExited Then
                Proc = Process.Start(psi)
                AddHandler Proc.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Lines.Enqueue(e.Data)
                Proc.BeginOutputReadLine()
            End If
            Assert.True(sw.ElapsedMilliseconds < WAIT_MS, "the device stand-in did not start")
            Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>
    ''' Stops the stand-in's process, which then takes connections and data but answers nothing,
    ''' or lets it go on.
    ''' </summary>
    Public Sub Pause(ByVal paused As Boolean)
        Process.Start("kill", If(paused, "-STOP ", "-CONT ") & Proc.Id).WaitForExit(WAIT_MS)
    End Sub


    Public Sub StopDevice()
        If Proc IsNot Nothing AndAlso Not Proc.HasExited Then
            Proc.Kill()
            Proc.WaitForExit(WAIT_MS)
        End If
        Proc = Nothing
    End Sub

    ''' <summary>
    ''' Asks the device for a value over a connection of the test's own.
    ''' </summary>
    Public Function Query(ByVal cmd As String) As String
        Using c As New TcpClient(Address, 18)
            c.ReceiveTimeout = WAIT_MS
            Dim s As NetworkStream = c.GetStream()
            Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes(cmd & vbLf)
            s.Write(b, 0, b.Length)
            Return New StreamReader(s).ReadLine().Trim()
        End Using
    End Function

    ''' <summary>
    ''' Waits, bounded, until the device holds the value, then asserts it.
    ''' </summary>
    Public Sub Holds(ByVal query As String, ByVal value As String)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Device.Query(query) <> value And sw.ElapsedMilliseconds < WAIT_MS
            Thread.Sleep(50)
        End While
        Assert.Equal(value, Device.Query(query))
    End Sub

    ''' <summary>
    ''' Sends a command over a connection of the test's own; a command gets no reply.
    ''' </summary>
    Public Sub Send(ByVal cmd As String)
        Using c As New TcpClient(Address, 18)
            Dim b() As Byte = Text.Encoding.ASCII.GetBytes(cmd & vbLf)
            c.GetStream().Write(b, 0, b.Length)
        End Using
    End Sub

    Public Function Seen(ByVal line As String) As Integer
        Return Device.Lines.Where(Function(l) l = line).Count()
    End Function

    Public Sub ExpectExact(ByVal line As String)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not Device.Lines.Contains(line) And sw.ElapsedMilliseconds < WAIT_MS
            Thread.Sleep(50)
        End While
        Assert.Contains(line, Device.Lines)
    End Sub

    Public Sub ClearLines()
        Dim l As String = Nothing
        While Lines.TryDequeue(l)
        End While
    End Sub

    ''' <summary>
    ''' Waits for the device to receive a command line that starts with the given text.
    ''' </summary>
    Public Function ExpectLine(ByVal start As String) As String
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < WAIT_MS
            Dim l As String = Lines.FirstOrDefault(Function(x) x.StartsWith(start))
            If l IsNot Nothing Then Return l
            Thread.Sleep(50)
        End While
        Assert.True(False, "the device did not receive: " & start)
        Return Nothing
    End Function
End Module
