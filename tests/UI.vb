Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs every test step on one STA thread, where Form1 is loaded once as the program loads it,
''' in a fresh working folder holding the language files, with the device stand-in on COM 1.
''' </summary>
Module UI

    ''' <summary>
    ''' Queue of steps that the one worker thread runs in order; Start is queued ahead of the first
    ''' test step.
    ''' </summary>
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    ''' <summary>
    ''' Set only when Start throws; every later Run then fails with it as the inner exception.
    ''' </summary>
    Private startError As Exception
    Public Dir As String
    Public DevicePort As Integer
    Public Device As Process
    ''' <summary>
    ''' Texts of every message box answered so far, in order; tests clear it before the step they
    ''' check.
    ''' </summary>
    Public ReadOnly Boxes As New List(Of String)
    ''' <summary>
    ''' Result given to every box; a test that changes it sets it back to OK.
    ''' </summary>
    Public Answer As DialogResult = DialogResult.OK

    ''' <summary>
    ''' SyncLock makes concurrent first calls create a single thread. The thread is STA, as Windows
    ''' Forms needs, and background, so it does not keep the process alive. The caller blocks until
    ''' its step has run, and a failure is rethrown with its original stack.
    ''' </summary>
    Sub Run(ByVal a As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf Worker) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
                work.Add(Sub()
                             Try
                                 Start()
                             Catch ex As Exception
                                 startError = ex
                             End Try
                         End Sub)
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         If startError IsNot Nothing Then Throw New InvalidOperationException("start failed", startError)
                         a()
                     Catch ex As Exception
                         err = ex
                     Finally
                         ' Set in Finally, so Run never waits forever on a failing step.
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub Worker()
        ' Nothing ever completes the queue, so this loop lasts as long as the process.
        For Each a In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub Start()
        Dim bin As String = IO.Path.GetDirectoryName(GetType(UI).Assembly.Location)
        ' The folder name carries the process id, so separate test processes do not share files,
        ' and making it the current directory makes the program's relative file names resolve
        ' there.
        Dir = IO.Path.Combine(IO.Path.GetTempPath(), "e103test" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(Dir)
        For Each f In IO.Directory.GetFiles(bin, "Lng103*.txt")
            IO.File.Copy(f, IO.Path.Combine(Dir, IO.Path.GetFileName(f)), True)
        Next
        Environment.CurrentDirectory = Dir
        ' The edit fields take the comma as decimal separator, as in the culture the program runs in.
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        DevicePort = FreePort()
        Device = StartDevice(DevicePort, "50")
        ' The device is killed when the domain unloads, so it does not outlive the run.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Device.Kill()
        Environment.SetEnvironmentVariable("MSCOMM_COM1", "127.0.0.1:" & DevicePort)
        ' Every message box is read and answered, so that no modal box stops the run.
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        ' A Forms timer ticks on this thread even inside the modal loop of a box, which is how
        ' boxes get answered while a step waits on them.
        AddHandler t.Tick, AddressOf CloseBoxes
        t.Start()
        Dim f1 As New Form1
        f1.Show()
        Pump(300)
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            ' Message boxes are picked out by the type name of the runtime's form and their text
            ' is read from a private field; OpenForms is copied first so the loop does not walk
            ' the live collection while boxes close.
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Boxes.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                ' Setting DialogResult closes the modal box with that result.
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Function FreePort() As Integer
        ' Port 0 makes the system choose a free loopback port, and the listener is stopped at once
        ' so the device can bind it.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    Function StartDevice(ByVal port As Integer, ByVal args As String) As Process
        Dim exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(UI).Assembly.Location), "EU103Device.exe")
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """ 127.0.0.1:" & port & " " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Blocks until the device writes its first line, so callers only get a device that has
        ' already started.
        p.StandardOutput.ReadLine()
        Return p
    End Function

    ''' <summary>
    ''' Lets the program's timers and the serial stand-in run for ms milliseconds, or until done.
    ''' </summary>
    Function Form(Of T As Form)() As T
        ' Last returns the most recently opened form of type T and throws when none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Pumps messages in 10 ms steps. With done it returns True as soon as done holds and False
    ''' once ms has passed; without done it waits the full time and returns True, e.g. Pump(200)
    ''' after about 200 ms.
    ''' </summary>
    Function Pump(ByVal ms As Integer, Optional ByVal done As Func(Of Boolean) = Nothing) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Return True
            Thread.Sleep(10)
        Loop
        Return done Is Nothing
    End Function

End Module
