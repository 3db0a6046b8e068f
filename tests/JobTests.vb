Namespace tracker
' The jobs of the tracker, run as the program joins Form1 and mesg, on real windows of the X
' display through the user32 stand-in. Each test starts xterms of a Windows class.
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Every xterm a test starts is kept here, so that Dispose can kill any that are still running.
    ''' </summary>
    Private ReadOnly windows As New List(Of Process)
    ''' <summary>
    ''' Created on first use by Launch, so each test runs one Form1 and one timer.
    ''' </summary>
    Private tracker As Form1

    ''' <summary>
    ''' Module1's fields are shared by every test, so each one is reset here. The stored password is
    ''' set to "secret" so that Form1_Load has a known value to copy.
    ''' </summary>
    Public Sub New()
        Module1.userPWD = "" : Module1._skin = "" : Module1.lockedApp = "" : Module1.allowedApp = "" : Module1.appHW = IntPtr.Zero
        Module1.adminToolsUnlocked = False : Module1.ieUnlocked = False : Module1.fileTempUnlocked = False : Module1.setupUnlocked = False : Module1.taskmanUnLocked = False
        My.Settings.Password = "secret" : My.Settings.Skin = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because disposing a form takes it out of OpenForms while the
        ' loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList : f.Dispose() : Next
        For Each p In windows : If Not p.HasExited Then p.Kill()
        Next
    End Sub

    ''' <summary>
    ''' Runs the message loop so that the tracker's timer ticks and the forms react. It stops as
    ''' soon as done is true or the time is up, then checks done once more, so a result of False
    ''' means the condition never held.
    ''' </summary>
    Private Function Pump(done As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until done() OrElse Date.Now > until
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ' Starts the tracker, then brings an xterm of the class to the front and returns its window.
    Private Function Launch(className As String) As IntPtr
        If tracker Is Nothing Then tracker = New Form1 : tracker.Show()
        ' The xterm gets the class and its title set to the same name, so FindWindow can look up
        ' both. It returns 0 until the window is mapped.
        windows.Add(Process.Start("xterm", "-class " & className & " -T " & className))
        Pump(Function() wgengine.FindWindow(className, className) <> 0)
        Return wgengine.FindWindow(className, className)
    End Function

    Private Function OpenMesg() As mesg
        ' Waits up to 5 seconds for a timer tick to open mesg, and returns Nothing if none opens.
        Pump(Function() Application.OpenForms.OfType(Of mesg).Any, 5)
        Return Application.OpenForms.OfType(Of mesg).FirstOrDefault
    End Function

    ' Runs the action and closes the message box it shows; returns the box's caption and text.
    Private Function MessageOf(action As Action) As String
        ' MessageBox is modal, so action does not return while the box is open. This timer still
        ' ticks inside the box's loop, every 100 ms, reads its private text and closes it. shown
        ' stays Nothing if no box appears.
        Dim shown As String = Nothing, watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If f.GetType.Name = "MessageBoxForm" Then
                                           shown = f.Text & "|" & f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        ' The timer is disposed straight after action, so later boxes are not caught.
        watch.Start() : action() : watch.Dispose()
        Return shown
    End Function

    <Fact>
    Public Sub Start_OpensForm1_WhichLoadsTheSettings()
        My.Settings.Skin = "Dark"
        Dim app = My.Application
        ' Builds the main form as the application start would, then reads it back through the
        ' MainForm property.
        app.GetType.GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        tracker = app.GetType.GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app)
        tracker.Show()
        Assert.Equal("secret", Module1.userPWD)
        Assert.Equal("Dark", Module1._skin)
        Assert.True(tracker.tmrtracker.Enabled)
    End Sub

    <Fact>
    Public Sub Block_HidesTheWindowAndOpensMesg()
        ' With skin "Stop" the panel is expected to be red; with "Purple" it keeps ActiveCaption.
        My.Settings.Skin = "Stop"
        Dim hw = Launch("TaskManagerWindow")
        Dim box = OpenMesg()
        Assert.Equal(hw, Module1.appHW)
        ' ShowWindow returns whether the window was visible before the call, so False means it is
        ' still hidden.
        Assert.False(ShowWindow(hw, 0))
        Assert.Equal("Task Manager", box.Label1.Text)
        Assert.Equal(Color.Red, box.Panel1.BackColor)
        Assert.Equal("This app is protected with a password.", box.Label3.Text)
        ' Checks that boxy is centred to within 1 pixel. For example, with a client width of 400
        ' and a box width of 200, Left must be 100: 100*2+200-400 = 0.
        Assert.InRange(box.boxy.Left * 2 + box.boxy.Width - box.ClientSize.Width, -1, 1)
        Assert.InRange(box.boxy.Top * 2 + box.boxy.Height - box.ClientSize.Height, -1, 1)
    End Sub

    <Fact>
    Public Sub Unlock_ShowsTheWindowAgainAndLeavesTheKindAlone()
        Dim hw = Launch("MMCMainFrame")
        Dim box = OpenMesg()
        box.txtpwd.Text = "secret"
        ' The caption is empty, so the text follows the "|".
        Assert.Equal("|All Administrator tools are allowed to run for this Windows session.", MessageOf(Sub() box.cmdcontinue.PerformClick()))
        Assert.True(box.IsDisposed)
        Assert.True(Module1.adminToolsUnlocked)
        Assert.Equal("Administrator Tools", Module1.allowedApp)
        Assert.Equal(hw, GetForegroundWindow())
        ' The window is in front again, yet no new mesg opens, because the kind is now unlocked.
        Assert.False(Pump(Function() Application.OpenForms.OfType(Of mesg).Any, 1.5))
    End Sub

    <Fact>
    Public Sub Refuse_ClosesTheProgramThenMesg()
        Launch("IEFrame")
        Dim box = OpenMesg()
        ' Cancel ends every process whose main window is appHW; it must be the xterm's.
        Assert.NotEqual(IntPtr.Zero, Module1.appHW)
        ' Checks that Cancel does not return for at least 3 seconds.
        Dim clock = Stopwatch.StartNew()
        box.cmdclose.PerformClick()
        Assert.True(clock.ElapsedMilliseconds >= 3000)
        Assert.True(box.IsDisposed)
        Assert.True(windows(0).WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub Help_ShowsThePasswordHelp()
        Launch("MsiDialogCloseClass")
        Dim box = OpenMesg()
        ' Calls LinkLabel's protected OnLinkClicked with the first link, which raises LinkClicked
        ' as a click would.
        Dim help = MessageOf(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box.cmdhelp, {New LinkLabelLinkClickedEventArgs(box.cmdhelp.Links(0))}))
        Assert.StartsWith("Password Help|Sometimes you cannot Cancel the Password dialog", help)
    End Sub

    <Fact>
    Public Sub WrongPassword_LeavesMesgOpenAndTheWindowHidden()
        Dim hw = Launch("TaskManagerWindow")
        Dim box = OpenMesg()
        box.txtpwd.Text = "wrong"
        box.cmdcontinue.PerformClick()
        ' Pump returning False means the box stayed open and visible for the whole second.
        Assert.False(Pump(Function() box.IsDisposed OrElse Not box.Visible, 1))
        Assert.False(Module1.taskmanUnLocked)
        Assert.Equal("", Module1.allowedApp)
        Assert.False(ShowWindow(hw, 0))
    End Sub

    <Fact>
    Public Sub NoPassword_SaysSoAndFileManagerUnlocksWithoutMessage()
        ' An empty stored password gives the "No Password Found." text and an unlock with no
        ' message box.
        My.Settings.Password = "" : My.Settings.Skin = "Purple"
        Launch("CabinetWClass")
        Dim box = OpenMesg()
        Assert.StartsWith("No Password Found.", box.Label3.Text)
        Assert.Equal(SystemColors.ActiveCaption, box.Panel1.BackColor)
        Assert.Null(MessageOf(Sub() box.cmdcontinue.PerformClick()))
        Assert.True(Module1.fileTempUnlocked)
    End Sub

    <Fact>
    Public Sub UnlockedAllowedAndOtherWindows_AreLeftAlone()
        ' IEFrame is skipped by its flag, MsiDialogCloseClass because it is allowedApp, and XTerm
        ' because it is not a locked class. lockedApp is only set when a window is blocked, so it
        ' stays empty.
        Module1.ieUnlocked = True : Module1.allowedApp = "Installation Package"
        For Each className In {"IEFrame", "MsiDialogCloseClass", "XTerm"}
            Launch(className)
            Assert.False(Pump(Function() Application.OpenForms.OfType(Of mesg).Any, 1.5))
        Next
        Assert.Equal("", Module1.lockedApp)
    End Sub

    <Fact>
    Public Sub ResizeBegin_PutsMesgInFront()
        Launch("TaskManagerWindow")
        Dim box = OpenMesg()
        ' A plain xterm is brought in front of the open mesg.
        Dim front = Launch("XTerm")
        Assert.True(Pump(Function() GetForegroundWindow() = front))
        ' Invokes OnResizeBegin directly, which raises ResizeBegin; afterwards the xterm is no
        ' longer the foreground window.
        box.GetType.GetMethod("OnResizeBegin", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
        Assert.NotEqual(front, GetForegroundWindow())
    End Sub
End Class
End Namespace
