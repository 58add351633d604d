Imports System.IO
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would. Each test body runs on a thread of its own, since the
''' program's default forms belong to the thread that uses them; keys and clicks go through the X
''' display with xdotool, and a message box is answered with its own button.
''' </summary>
Module UI

    Public ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property StampFile As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrivacyKeysPro\winprocesshideshow.dll"
        End Get
    End Property

    Private ReadOnly Started As New List(Of Process)

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     CleanUp()
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromSeconds(150)) Then
            worker.Abort()
            worker.Join(TimeSpan.FromSeconds(10))
            Throw New TimeoutException("The test did not finish, perhaps stuck in a message box.")
        End If
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Leaves the display, the settings, the registry and the trial stamp as a new user has them.
    Private Sub CleanUp()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf window Is frmMain Then
                For Each hotkeyID In {1, 2, 3, 11, 12, 13}
                    cls_Hotkey.UnregisterAHotkey(window, hotkeyID)
                Next
            End If
            window.Dispose()
        Next
        For Each program In Started
            If Not program.HasExited Then Process.Start("kill", program.Id.ToString).WaitForExit()
            program.WaitForExit(5000)
        Next
        Started.Clear()
        PanicMode = False
        HiddenHistory.Clear()
        UnMuteSystemSound()
        My.Settings.Reset()
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\PrivacyKeysPro", False)
        If File.Exists(StampFile) Then File.Delete(StampFile)
    End Sub

    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 15)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            Assert.True(Now < deadline, "Timed out waiting until " & what)
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Public Function Xdotool(ByVal arguments As String) As Integer
        Using running As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            running.StandardOutput.ReadToEnd()
            running.WaitForExit()
            Return running.ExitCode
        End Using
    End Function

    ' Openbox runs its startup command once it manages windows; the root window's mark of a
    ' window manager comes earlier, and an earlier test's openbox leaves it behind.
    Public Sub StartWindowManager()
        Dim ready As String = Path.Combine(Path.GetTempPath(), "bosskey-openbox-ready")
        File.Delete(ready)
        Launch(New ProcessStartInfo("openbox", "--startup ""touch " & ready & """"))
        WaitUntil(Function() File.Exists(ready), "the window manager is up")
    End Sub

    Public Sub Press(ByVal keys As String)
        Xdotool("key " & keys)
    End Sub

    Public Sub ClickOn(ByVal target As Control)
        Dim centre As Point = target.PointToScreen(New Point(target.Width \ 2, target.Height \ 2))
        Xdotool(String.Format("mousemove {0} {1} click 1", centre.X, centre.Y))
    End Sub

    ' Clicks where a control of the given form stands in another process's window of that title.
    Public Sub ClickInWindow(ByVal title As String, ByVal target As Control)
        Dim centre As New Point(target.Left + target.Width \ 2, target.Top + target.Height \ 2)
        Xdotool(String.Format("search --onlyvisible --name ""^{0}$"" mousemove --window %1 {1} {2} click 1", title, centre.X, centre.Y))
    End Sub

    ' Answers the next message box with its button of that name (Yes, No or OK).
    Public Sub AnswerMsgbox(ByVal button As String)
        Dim answer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    If Forms.frmMsgbox.Visible Then
                                        answer.Stop()
                                        ClickOn(Forms.frmMsgbox.Controls("btn" & button))
                                    End If
                                End Sub
        answer.Start()
    End Sub

    Public Function Launch(ByVal info As ProcessStartInfo) As Process
        Started.Add(Process.Start(info))
        Return Started.Last
    End Function

    Public Sub StartTray()
        Launch(New ProcessStartInfo("trayer", "--edge top --align left --widthtype pixel --width 32 --heighttype pixel --height 32"))
        WaitUntil(Function() Xdotool("search --name ""^panel$""") = 0, "the tray is up")
    End Sub

    ' An X program copied to NAME.exe runs as process NAME, in a window titled NAME.
    Public Function StartXProgram(ByVal name As String) As String
        Dim exe As String = MakeExe(name)
        File.Copy("/usr/bin/xclock", exe, True)
        Launch(New ProcessStartInfo(exe, "-title " & name & " -geometry 120x120+900+10"))
        WaitUntil(Function() IsShown(name), name & " shows its window")
        Return exe
    End Function

    Public Function MakeExe(ByVal name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bosskey-tests")
        Directory.CreateDirectory(folder)
        Dim exe As String = Path.Combine(folder, name & ".exe")
        File.WriteAllText(exe, "")
        Return exe
    End Function

    Public Function IsShown(ByVal title As String) As Boolean
        Return Xdotool("search --onlyvisible --name ""^" & title & "$""") = 0
    End Function

    Public Sub Focus(ByVal title As String)
        Xdotool("search --onlyvisible --name ""^" & title & "$"" windowfocus")
    End Sub

    Public Function Muted() As Boolean
        Return New CoreAudioApi.MMDeviceEnumerator().GetDefaultAudioEndpoint(CoreAudioApi.EDataFlow.eRender, CoreAudioApi.ERole.eMultimedia).AudioEndpointVolume.Mute
    End Function

End Module
