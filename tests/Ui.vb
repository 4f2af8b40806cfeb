Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread as a user would meet them: FmMain as the program's
''' default instance, each modal dialog answered by the test that expects it. Also starts the real
''' servers and the child processes that some tests need.
''' </summary>
Public Module Ui
    ''' <summary>The texts of the message boxes that were answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Dir As String = IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
    Private ReadOnly answers As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private host As Control
    Private poll As Timer
    Private waited As Integer

    ''' <summary>Runs action on the UI thread; fails when a dialog it expected did not open.</summary>
    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then StartUiThread()
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                           Try
                                               action()
                                               If answers.Count > 0 Then Throw New Exception("no " & answers.Dequeue().Key & " opened")
                                           Catch ex As Exception
                                               err = ex
                                           Finally
                                               answers.Clear()
                                           End Try
                                       End Sub))
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub StartUiThread()
        Dim ready As New Threading.ManualResetEvent(False)
        Dim t As New Threading.Thread(Sub()
                                host = New Control()
                                Dim h As IntPtr = host.Handle
                                StartPoll()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        ' The runner unloads the test domain at the end; the UI thread ends first, or the runner
        ' stops before its summary.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             host.Invoke(New MethodInvoker(Sub()
                                                                                               Closing()
                                                                                               Application.ExitThread()
                                                                                           End Sub))
                                                             t.Join(5000)
                                                         End Sub
    End Sub

    ''' <summary>
    ''' The next modal form of the type named gets act (a message box is "MessageBoxForm"). Works
    ''' on the thread that calls it, so a child process uses it too.
    ''' </summary>
    Public Sub Answer(ByVal typeName As String, ByVal act As Action(Of Form))
        If host IsNot Nothing AndAlso host.InvokeRequired Then
            host.Invoke(New MethodInvoker(Sub() Answer(typeName, act)))
            Return
        End If
        answers.Enqueue(New KeyValuePair(Of String, Action(Of Form))(typeName, act))
        If poll Is Nothing Then StartPoll()
    End Sub

    Private Sub StartPoll()
        poll = New Timer With {.Interval = 50}
        AddHandler poll.Tick, AddressOf Poll_Tick
        poll.Start()
    End Sub

    Public Sub AnswerBox(ByVal result As DialogResult)
        Answer("MessageBoxForm", Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>
    ''' Answers the open modal form; one that no test expects is closed after three seconds and
    ''' noted in Messages, so that nothing waits for ever.
    ''' </summary>
    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim open As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible And f.Modal)
        If open Is Nothing Then Return
        Dim text As String = open.Text
        If open.GetType().Name = "MessageBoxForm" Then text = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open)
        If answers.Count > 0 AndAlso answers.Peek().Key = open.GetType().Name Then
            waited = 0
            If open.GetType().Name = "MessageBoxForm" Then Messages.Add(text)
            answers.Dequeue().Value.Invoke(open)
        Else
            waited += 1
            If waited < 60 Then Return
            waited = 0
            Messages.Add("unexpected " & open.GetType().Name & ": " & text)
            open.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' A new user's start: no settings and no trial in the registry, the trial notice turned off
    ''' unless note, then prepare, then FmMain loads as the program's main form.
    ''' </summary>
    Public Function Start(Optional ByVal prepare As Action = Nothing, Optional ByVal note As Boolean = False) As FmMain
        Dim f As FmMain = Nothing
        Run(Sub()
                Closing()
                VellaLix.My.MyProject.Forms.FmMain = Nothing
                Messages.Clear()
                Registry.CurrentUser.DeleteSubKeyTree("Software\FP\VellaLix", False)
                VellaLix.My.Settings.Reset()
                VellaLix.My.Settings.NODISP_NOTE = Not note
                If prepare IsNot Nothing Then prepare()
                f = VellaLix.My.MyProject.Forms.FmMain
                f.Show()
            End Sub)
        Return f
    End Function

    ''' <summary>Stores a trial that started on start and was last run on last.</summary>
    Public Sub SetTrial(ByVal start As Date, ByVal last As Date)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\FP\VellaLix")
            key.SetValue("StartDate", start.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
            key.SetValue("LastDate", last.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
            key.SetValue("Boot", "2025/01/01 00:00:00")
        End Using
    End Sub

    ''' <summary>
    ''' Lets FmMain close without ending the test run (FormClosed ends the process unless
    ''' P_CloseNormal), its cells' timers stopped.
    ''' </summary>
    Private Sub Closing()
        Dim f As FmMain = VellaLix.My.MyProject.Forms.m_FmMain
        If f Is Nothing Then Return
        For Each t As Timer In f.Ptimer.Where(Function(x) x IsNot Nothing)
            t.Enabled = False
        Next
        VellaLix.My.Settings.SAMPLING = False
        f.P_CloseNormal = True
    End Sub

    ''' <summary>Clicks a menu item as a user does, with the cell index in the cell menu's Tag.</summary>
    Public Sub Click(ByVal item As ToolStripMenuItem, Optional ByVal cell As Integer = 0)
        Run(Sub()
                If item.Owner IsNot Nothing Then item.Owner.Tag = cell
                item.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Runs Class.Method of these tests in a child process (Child.Main) under home, with stubs/bin
    ''' first on PATH; returns what it printed.
    ''' </summary>
    Public Function RunChild(ByVal home As String, ByVal scenario As String, Optional ByVal proxy As String = "http://127.0.0.1:9/") As String
        Dim psi As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ " & scenario)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.EnvironmentVariables("HOME") = home
        psi.EnvironmentVariables("http_proxy") = proxy
        psi.EnvironmentVariables("PATH") = IO.Path.GetFullPath(IO.Path.Combine(Dir, "../../../../stubs/bin")) & ":" & psi.EnvironmentVariables("PATH")
        Using p As Process = Process.Start(psi)
            Dim output As Threading.Tasks.Task(Of String) = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(90000) Then p.Kill()
            Return output.Result
        End Using
    End Function

    Public Function NewHome() As String
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(home)
        Return home
    End Function

    ''' <summary>
    ''' Starts a server (Debian's python3 by default) on a free port of 127.0.0.1 and waits until
    ''' it listens; {0} in args is the port. What it prints is gathered in printed.
    ''' </summary>
    Public Function StartServer(ByVal args As String, ByRef port As Integer, ByVal printed As Text.StringBuilder, Optional ByVal program As String = "/usr/bin/python3") As Process
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim psi As New ProcessStartInfo(program, String.Format(args, port))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Dim p As Process = Process.Start(psi)
        AddHandler p.OutputDataReceived, Sub(s, e)
                                             SyncLock printed
                                                 printed.AppendLine(e.Data)
                                             End SyncLock
                                         End Sub
        p.BeginOutputReadLine()
        p.BeginErrorReadLine()
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return p
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New Exception("server did not start: " & args)
    End Function
End Module
