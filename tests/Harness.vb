Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one long-lived thread, as the program runs on its one UI thread, each in a
''' fresh folder that is its working folder and APPDATA, with an empty stand-in device file.
''' </summary>
Friend Module Harness
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private WithEvents msgWatcher As System.Windows.Forms.Timer
    Public Folder, DeviceFile As String
    ' The text of each message box shown, and the button the next one is answered with.
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK

    Public Sub OnUiThread(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each item In work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             If msgWatcher Is Nothing Then msgWatcher = New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             CloseForms()
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(120000) Then Throw New TimeoutException("test body did not finish")
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub msgWatcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles msgWatcher.Tick
        For Each form In MessageBoxes().Where(Function(f) f.Visible)
            Messages.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
            form.DialogResult = Answer
        Next
    End Sub

    ' The message boxes open now (Mono's own form class for MsgBox).
    Private Function MessageBoxes() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
    End Function

    ''' <summary>A fresh folder and program state, as at a new start; settings become its mc1.ini.</summary>
    Public Sub Fresh(Optional ByVal settings As String = Nothing, Optional ByVal connected As Boolean = True)
        Folder = Path.Combine(Path.GetTempPath(), "mc1test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "MC1_Config"))
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), "mc1_ir.ini"), Path.Combine(Folder, "mc1_ir.ini"))
        If settings IsNot Nothing Then File.WriteAllText(SettingsFile, settings)
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("APPDATA", Folder)
        DeviceFile = Path.Combine(Folder, "iow")
        If connected Then File.WriteAllText(DeviceFile, "")
        Environment.SetEnvironmentVariable("IOWKIT_DEVICE", DeviceFile)
        iow.IowKitCloseDevice(1)
        Array.Clear(iow.IR_Code, 0, iow.IR_Code.Length)
        Array.Clear(iow.taste_ram, 0, iow.taste_ram.Length)
        Array.Clear(iow.data, 0, iow.data.Length)
        Array.Clear(iow.data_IR, 0, iow.data_IR.Length)
        iow.iowHandles(0) = 0
        iow.FN_Start = ""
        iow.start_OK = CheckState.Unchecked
        iow.stopp_OK = CheckState.Unchecked
        iow.beep_on = CheckState.Unchecked
        iow.log_off = CheckState.Unchecked
        iow.dklick = 0
        iow.Butt_regler = False
        Messages.Clear()
        Answer = DialogResult.OK
    End Sub

    ''' <summary>The program's own form instances, as its code reaches them.</summary>
    Public ReadOnly Property Forms As Global.MC1_Config.My.MyProject.MyForms
        Get
            Return Global.MC1_Config.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(Folder, "MC1_Config", "mc1.ini")
        End Get
    End Property

    Public Function LogText() As String
        Dim file = Path.Combine(Folder, "MC1_Config", "log.ini")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>What the program wrote to the stand-in device, one report a line.</summary>
    Public Function Written() As String
        Return If(File.Exists(DeviceFile & ".out"), File.ReadAllText(DeviceFile & ".out"), "")
    End Function

    ''' <summary>A report from the device, e.g. "0: 00 FF EF".</summary>
    Public Sub Report(ByVal line As String)
        File.AppendAllText(DeviceFile, line & vbLf)
    End Sub

    ''' <summary>Start.Main as the program runs it; the scenario runs inside its message loop.</summary>
    Public Sub RunProgram(ByVal scenario As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim kick As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler kick.Tick, Sub()
                                  ' Message boxes of the start come first; the scenario runs in the program's own loop.
                                  If MessageBoxes().Any() Then Return
                                  kick.Stop()
                                  Try
                                      scenario()
                                  Catch ex As Exception
                                      failure = ExceptionDispatchInfo.Capture(ex)
                                  End Try
                                  Application.ExitThread()
                              End Sub
        kick.Start()
        Start.Main()
        kick.Dispose()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Starts the program and waits until the device is set up.</summary>
    Public Sub RunConnected(ByVal scenario As Action)
        RunProgram(Sub()
                       Assert.True(WaitFor(Function() Forms.Start.CMS_Config.Enabled), "device not set up")
                       scenario()
                   End Sub)
    End Sub

    ''' <summary>Keeps the message loop running until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>The window in front, whose text box receives the program's keystrokes.</summary>
    Public Function FrontTextBox() As TextBox
        Dim front As New Form With {.Text = "front"}
        Dim box As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True}
        front.Controls.Add(box)
        front.Show()
        front.Activate()
        box.Focus()
        WaitFor(Function() box.Focused)
        Return box
    End Function

    Private Sub CloseForms()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        ' Tests that end without Beenden leave the tray icon shown; under Mono its finalizer then hangs at exit.
        If Forms.m_Start IsNot Nothing Then Forms.m_Start.NotifyIcon.Visible = False
        Forms.Start = Nothing
        Forms.StartScreen = Nothing
        Forms.MC1_Config = Nothing
        Forms.ir_Config = Nothing
        Forms.ir_lernen = Nothing
        Forms.startoptionen = Nothing
        Forms.AboutBox = Nothing
    End Sub
End Module
