' Test harness: starts the program once for all tests as the user does (EntryPoint.main on an STA thread of its
' own, which runs Application.Run(_mainForm)) on a store and a print folder of its own, and lets a test act on the
' program's UI thread, wait for it, find its windows and answer its message boxes (under Mono a message box is a
' Form in Application.OpenForms). Also the child mode (ChildRun.Main) for jobs that need a program run of their
' own: the start warning and the exit, which ends the process.

<Assembly: TidyBetweenTests>

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramHarness)
End Class

Public Class ProgramHarness
    Implements IDisposable

    Public ReadOnly Store As String
    Public ReadOnly PrintDir As String
    Public Main As frmMain
    ''' <summary>The running harness, for the tidying before each test.</summary>
    Friend Shared Current As ProgramHarness

    ''' <summary>The shared program of the tests, on a new store with their changes (ChangeStore).</summary>
    Public Sub New()
        Me.New(NewStore(AddressOf ChangeStore))
    End Sub

    Friend Sub New(storeFolder As String)
        Store = storeFolder
        PrintDir = NewFolder()
        Current = Me
        Environment.SetEnvironmentVariable("VELRILIA_STORE", Store)
        Environment.SetEnvironmentVariable("VELRILIA_PRINT_DIR", PrintDir)
        ' Read before the program's thread starts: Mono's first use of the culture's comparer on two threads at once
        ' (here the local time zone, there the program's first string comparer) was seen to deadlock a child run.
        Dim deadline As Date = Now.AddSeconds(120)
        Dim ui As New Thread(Sub() EntryPoint.main(New String() {})) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ' The program makes frmMain on its own thread; it is touched only once it is open.
        Do While Main Is Nothing AndAlso Now < deadline
            Thread.Sleep(100)
            Try
                Main = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
            Catch ex As InvalidOperationException
            End Try
        Loop
        ' Loaded: the tree is built and the fiscal years are listed (the end of frmMain_Load), and the background
        ' masterfiles are in.
        If Main Is Nothing OrElse Not WaitFor(Function() Main.tvMasterfiles.Nodes.Count > 0 AndAlso Main.qcboFilter.Items.Count > 0 AndAlso EntryPoint.BackgroundMFReceived, 90) Then
            Throw New TimeoutException("The program did not show its tree")
        End If
    End Sub

    ''' <summary>Runs f on the program's UI thread (queued: Mono's Invoke runs it on the caller's thread while the
    ''' form loads); fails when the UI thread does not take it within 30 seconds.</summary>
    Public Function Ui(Of T)(f As Func(Of T)) As T
        Dim queued As IAsyncResult = Main.BeginInvoke(f)
        If Not queued.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(30)) Then Throw New TimeoutException("The program's UI thread is busy")
        Return CType(Main.EndInvoke(queued), T)
    End Function

    Public Sub Ui(a As Action)
        Ui(Function()
               a()
               Return True
           End Function)
    End Sub

    ''' <summary>Closes what an earlier test left open (every window but the main one, message boxes included). Then
    ''' the finalizer thread frees what was let go of while the UI thread waits, and is held at FinalizerGate until the
    ''' next test's tidying: under Mono, libgdiplus frees fonts and pictures on the finalizer thread and is not safe
    ''' while the UI thread draws (the test host died of a double free).</summary>
    Public Sub Tidy()
        For round As Integer = 1 To 8
            Dim open As Form() = Ui(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Main).ToArray())
            If open.Length = 0 Then Exit For
            For Each f As Form In open.Reverse()
                If round < 6 Then Post(Sub() f.Close()) Else Post(Sub() f.Dispose())
            Next
            Thread.Sleep(300)
        Next
        FinalizerGate.Set()
        Ui(Sub()
               GC.Collect()
               GC.WaitForPendingFinalizers()
           End Sub)
        FinalizerGate.Reset()
        Dim holdsTheFinalizer As New FinalizerStop()
    End Sub

    Private Shared ReadOnly FinalizerGate As New ManualResetEvent(True)

    ''' <summary>Its finalizer waits at the gate: it holds Mono's finalizer thread from the next collection on.</summary>
    Private Class FinalizerStop
        Protected Overrides Sub Finalize()
            FinalizerGate.WaitOne()
        End Sub
    End Class

    ''' <summary>Starts an action that opens a modal window, without waiting for it; IsCompleted tells when it has run.</summary>
    Public Function Post(a As Action) As IAsyncResult
        Return Main.BeginInvoke(a)
    End Function

    ''' <summary>Checks the condition on the UI thread until it holds or the time is up.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 30) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            If Ui(condition) Then Return True
            If Now > deadline Then Return False
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>Types the file into Mono's file dialog and presses its Open or Save button, the file's folder first, as a
    ''' user does: the dialog opens in the folder it used last, and refuses any name while that folder is gone.</summary>
    Public Sub TypeFileName(dialog As FileDialog, file As String)
        Ui(Sub()
               Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
               For Each typed As String In {Path.GetDirectoryName(file), file}
                   CType(field("fileNameComboBox"), ComboBox).Text = typed
                   CType(field("openSaveButton"), Button).PerformClick()
               Next
           End Sub)
    End Sub

    Public Function OpenForm(Of T As Form)(Optional seconds As Double = 10) As T
        Dim found As T = Nothing
        WaitFor(Function()
                    found = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                    Return found IsNot Nothing
                End Function, seconds)
        Return found
    End Function

    ''' <summary>Waits for a message box of the program, closes it and gives its text (Nothing when none came).</summary>
    Public Function TakeMessage(Optional seconds As Double = 10) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    Return box IsNot Nothing
                End Function, seconds)
        If box Is Nothing Then Return Nothing
        Return Ui(Function()
                      Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                      box.Close()
                      Return text
                  End Function)
    End Function

    ''' <summary>Raises a control's protected event method (a mouse click on a node, a key, a header click).</summary>
    Public Shared Sub Raise(control As Control, onEvent As String, e As EventArgs)
        Dim t As Type = control.GetType()
        Do While t.GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        Loop
        t.GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(control, New Object() {e})
    End Sub

    ''' <summary>Hands a key's message (down or up) to the focused control of the window, as the message loop does.</summary>
    Public Shared Sub KeyWhereFocused(window As Form, key As Keys, message As Integer)
        Dim target As Control = window
        Do While TypeOf target Is ContainerControl AndAlso CType(target, ContainerControl).ActiveControl IsNot Nothing
            target = CType(target, ContainerControl).ActiveControl
        Loop
        Dim msg As Message = System.Windows.Forms.Message.Create(target.Handle, message, New IntPtr(key), IntPtr.Zero)
        If message <> &H100 OrElse Not target.PreProcessMessage(msg) Then
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {msg})
        End If
    End Sub

    ''' <summary>After the last test the program's UI thread is parked, so that it draws nothing while the test host
    ''' ends: Mono then frees every font and picture on the finalizer thread (see Tidy), let go at the gate.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim parked As New ManualResetEvent(False)
        Post(Sub()
                 parked.Set()
                 Thread.Sleep(Timeout.Infinite)
             End Sub)
        parked.WaitOne(TimeSpan.FromSeconds(30))
        FinalizerGate.Set()
    End Sub

    ''' <summary>The stand-in server's store of the running program.</summary>
    Public Shared Function ServerStore() As Object
        Dim engine As Object = TELTANORSystem.StandIn.ServerLocator.Engine
        Return engine.GetType().GetField("_store", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(engine)
    End Function

    ''' <summary>The stand-in server's session (user, year, server data type), which a test may switch for a while.</summary>
    Public Shared Function ServerSession() As Dictionary(Of String, String)
        Dim store As Object = ServerStore()
        Return CType(store.GetType().GetField("Session").GetValue(store), Dictionary(Of String, String))
    End Function

    Public Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "velrilia-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A new store made from the seed by the stand-in server, then changed.</summary>
    Public Shared Function NewStore(change As Action(Of String)) As String
        Dim folder As String = NewFolder()
        Dim seeded As New TELTANORSystem.StandIn.StandInServer(folder)
        If change IsNot Nothing Then change(folder)
        Return folder
    End Function

    ''' <summary>The tests' data: security flags (MFID|position|value) for the tree (J2) and the refusals (J12), and
    ''' saved settings (J6, J7).</summary>
    Private Shared Sub ChangeStore(folder As String)
        SetFlags(folder, "SK  |63|O", "TM  |63|R", "EX  |63|X", "CT  |99|N")
        IO.File.WriteAllLines(Path.Combine(folder, "settings.txt"), {
            "JDOE" & vbTab & "HRE" & vbTab & "VELRILIA" & vbTab & "GENERAL|ExpandTree" & vbTab & "True",
            "JDOE" & vbTab & "HRE" & vbTab & "VELRILIA" & vbTab & "GENERAL|MainTreeBackColor" & vbTab & Color.Honeydew.ToArgb().ToString()})
    End Sub

    ''' <summary>Sets security flags of the store's masterfiles: "MFID|position|value".</summary>
    Public Shared Sub SetFlags(folder As String, ParamArray flags() As String)
        Dim file As String = Path.Combine(folder, "security.txt")
        Dim rows As List(Of String) = IO.File.ReadAllLines(file).ToList()
        For Each flag As String In flags
            Dim p() As String = flag.Split("|"c)
            Dim i As Integer = rows.FindIndex(Function(r) Mid(r, 18, 4) = p(0))
            rows(i) = Left(rows(i), CInt(p(1)) - 1) & p(2) & rows(i).Substring(CInt(p(1)))
        Next
        IO.File.WriteAllLines(file, rows)
    End Sub

    ''' <summary>Runs the program in a process of its own (ChildRun) on the store; gives the exit code and what it printed.</summary>
    Public Shared Function RunAlone(storeFolder As String, Optional clearSettings As Boolean = False) As Tuple(Of Integer, String)
        FinalizerGate.Set()  ' a child run needs the finalizer thread (J02 hung while it was held)
        Dim exe As String = New Uri(GetType(ProgramHarness).Assembly.CodeBase).LocalPath  ' not the shadow copy
        Dim args As String = """" & storeFolder & """" & If(clearSettings, " clear", "")
        Dim start As New ProcessStartInfo With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = Path.GetDirectoryName(exe)}
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            start.FileName = "mono" : start.Arguments = """" & exe & """ " & args
        Else
            start.FileName = exe : start.Arguments = args
        End If
        Using child As Process = Process.Start(start)
            Dim output = child.StandardOutput.ReadToEndAsync()
            Dim errors = child.StandardError.ReadToEndAsync()
            If Not child.WaitForExit(150000) Then
                child.Kill()
                child.WaitForExit()
            End If
            Return Tuple.Create(child.ExitCode, output.Result & errors.Result)
        End Using
    End Function

End Class

''' <summary>Child mode (VelriLia.Tests.exe STORE [clear]): one program run on the store. Once its tree is up it prints
''' each message box shown at the start ("MSG:"), its first-level folders ("FOLDER:") and "STARTED", sets Clear Settings on Exit when asked and leaves
''' through File, Exit; the program ends the process itself.</summary>
Public Module ChildRun

    Public Function Main(args As String()) As Integer
        Dim h As ProgramHarness
        Try
            h = New ProgramHarness(args(0))
        Catch ex As TimeoutException
            Console.WriteLine("FAILED:" & ex.Message)
            Environment.Exit(2)
        End Try
        Dim text As String = h.TakeMessage(3)
        Do While text IsNot Nothing
            Console.WriteLine("MSG:" & text)
            text = h.TakeMessage(1)
        Loop
        For Each folder As String In h.Ui(Function() h.Main.tvMasterfiles.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList())
            Console.WriteLine("FOLDER:" & folder)
        Next
        Console.WriteLine("STARTED")
        Console.Out.Flush()
        If args.Length > 1 Then h.Ui(Sub() h.Main.tsmClearSettingsOnExit.PerformClick())
        h.Post(Sub() h.Main.tsmExit.PerformClick())
        Thread.Sleep(60000)
        Return 99
    End Function

End Module

''' <summary>Before each test, closes what an earlier test of the shared program left open.</summary>
<AttributeUsage(AttributeTargets.Assembly Or AttributeTargets.Class Or AttributeTargets.Method)>
Public NotInheritable Class TidyBetweenTestsAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub Before(methodUnderTest As Reflection.MethodInfo)
        If ProgramHarness.Current IsNot Nothing AndAlso ProgramHarness.Current.Main IsNot Nothing Then ProgramHarness.Current.Tidy()
    End Sub
End Class
