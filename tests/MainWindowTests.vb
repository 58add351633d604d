Imports System.IO
Imports System.Reflection
Imports System.Text

''' <summary>
''' Runs the main window end to end: hotkeys pressed through the X server, files dropped on the
''' list, the tray, and the program's exit in a process of its own.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowRegistersTheHotkeysFromTheSettingsAndLoadsTheSavedList()
        Run(Sub()
                Dim kept As String = MakeExe("Kept")
                ' The second path is never created, so loading must drop it and keep one row.
                My.Settings.MyHideList = kept & "," & kept.Replace("Kept", "NeverMade")
                ' Only the key changes; the modifier keeps its CTRL + ALT default, hence
                ' ctrl+alt+j below.
                My.Settings.HotKeyBossKey = "J"
                Forms.frmMain.Show()
                Assert.Equal(kept, Forms.frmMain.lvMyList.Items.Cast(Of ListViewItem).Single().Tag)
                Press("ctrl+alt+j")
                WaitUntil(Function() PanicMode, "the panic hotkey from the settings works")
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedExeIsAddedOnceOtherFilesAreRefusedAndTheListSurvivesARestart()
        Run(Sub()
                Dim dropped As String = MakeExe("Dropped")
                Dim text As String = Path.ChangeExtension(dropped, ".txt")
                File.WriteAllText(text, "")
                Dim broken As String = Path.ChangeExtension(dropped, ".lnk")
                ' Too short for the 0x4C-byte header, so reading it as a shell link throws and the
                ' drop is refused.
                File.WriteAllText(broken, "no shell link")
                ' A shell link: its header with HasLinkTargetIDList and HasLinkInfo, an ID list,
                ' then LinkInfo whose local base path is the linked program.
                Dim linked As String = MakeExe("Linked")
                Dim shortcut As String = Path.ChangeExtension(linked, ".lnk")
                ' Two terminators: the first ends the local base path, and the second is the empty
                ' common path suffix.
                Dim target As Byte() = Encoding.Default.GetBytes(linked & vbNullChar & vbNullChar)
                Dim header(&H4B) As Byte
                ' The first int is the header size, 0x4C; LinkFlags 3 sets HasLinkTargetIDList and
                ' HasLinkInfo.
                header(0) = &H4C : header(&H14) = 3
                Dim linkInfo As New List(Of Byte)
                ' Seven ints, 0x1C bytes in all, form LinkInfo's header: its size, the header
                ' size, flags 1 for VolumeIDAndLocalBasePath, a zero, LocalBasePathOffset 0x1C
                ' just past the header, a zero, and CommonPathSuffixOffset 0x1B plus the target
                ' length. That last offset lands on the final zero byte, so the resolved path is
                ' linked followed by nothing.
                For Each value As Integer In {&H1C + target.Length, &H1C, 1, 0, &H1C, 0, &H1B + target.Length}
                    linkInfo.AddRange(BitConverter.GetBytes(value))
                Next
                ' The ID list is a two-byte size of 2 followed by two bytes, so LinkInfo starts at
                ' 0x4C + 2 + 2 = 0x50.
                File.WriteAllBytes(shortcut, header.Concat(New Byte() {2, 0, 0, 0}).Concat(linkInfo).Concat(target).ToArray())
                Dim list As ListView = Forms.frmMain.lvMyList
                Forms.frmMain.Show()
                For Each droppedFile In {dropped, dropped, text, broken, shortcut}
                    Dim files As New DataObject(DataFormats.FileDrop, New String() {droppedFile})
                    ' OnDragDrop is protected, so it is called by reflection; it raises the list's
                    ' DragDrop event as a real drop would.
                    GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New DragEventArgs(files, 0, 0, 0, DragDropEffects.All, DragDropEffects.All)})
                Next
                ' Of the five drops, only the first exe and the shortcut's target stay; the
                ' repeat, the text file and the broken link are refused.
                Assert.Equal(2, list.Items.Count)

                My.Settings.Reload()
                ' Rebuilding from the reloaded setting shows that the list was saved, in drop
                ' order.
                LoadSettingMyHideList()
                Assert.Equal({dropped, linked}, list.Items.Cast(Of ListViewItem).Select(Function(row) row.Tag))
            End Sub)
    End Sub

    <Fact>
    Public Sub HotKeySettingsResetToDefaultsAndUpdateRegistersTheNewKeyAndCloses()
        Run(Sub()
                Forms.frmMain.Show()
                ClickOn(Forms.frmMain.ChangeHotKeySettings)
                Dim keys As frmHotKeySettings = Forms.frmHotKeySettings
                WaitUntil(Function() keys.Visible, "the hotkey settings window opens")
                keys.cboHotKeyBossKeyMod.Text = "CTRL + SHIFT"
                keys.cboHotKeyAddToShowList.Text = "Z"
                ClickOn(keys.lnkResetToDefaults)
                ' Waits on the show list key, which the reset changes back from Z.
                WaitUntil(Function() My.Settings.HotKeyAddToShowList = "+", "the defaults are back")
                Assert.Equal({"CTRL + ALT", "CTRL + ALT", "CTRL + ALT", "H", "L", "+"},
                             {My.Settings.HotKeyBossKeyMod, My.Settings.HotKeyAddToHideListMod, My.Settings.HotKeyAddToShowListMod,
                              My.Settings.HotKeyBossKey, My.Settings.HotKeyAddToHideList, My.Settings.HotKeyAddToShowList})

                keys.cboHotKeyBossKey.Text = "K"
                keys.cboHotKeyAddToShowList.Text = "S"
                ClickOn(keys.btnUpdateHotKeys)
                WaitUntil(Function() keys.IsDisposed, "the window closes")
                StartXProgram("KeyClock")
                Focus("KeyClock")
                ' The replaced key's numpad twin would act before the panic key that follows it.
                Press("ctrl+alt+KP_Add")
                Press("ctrl+alt+k")
                WaitUntil(Function() PanicMode, "the new panic hotkey works")
                ' The old show list key was pressed while KeyClock had the focus, yet nothing was
                ' added.
                Assert.Equal(0, Forms.frmMain.lvMyShowList.Items.Count)
                Press("ctrl+alt+s")
                WaitUntil(Function() Forms.frmMain.lvMyShowList.Items.Count = 1, "the new show list hotkey works")
            End Sub)
    End Sub

    <Fact>
    Public Sub TrayRestoresTheMinimisedWindowAndExitAnsweredNoKeepsTheProgram()
        Run(Sub()
                ' Minimising is a window manager's work, and the icon sits in a tray at the top left.
                StartWindowManager()
                StartTray()
                Dim main As frmMain = Forms.frmMain
                main.Show()
                Xdotool("search --onlyvisible --name ""^Privacy Keys Pro$"" windowminimize")
                ' With MinimiseToSystemTray at its default, minimising hides the form.
                WaitUntil(Function() Not main.Visible, "the main window goes to the tray")
                ' A double click on the icon at 16,16 restores it.
                Xdotool("mousemove 16 16 click --repeat 2 --delay 80 1")
                WaitUntil(Function() IsShown("Privacy Keys Pro") And main.WindowState = FormWindowState.Normal, "the main window is restored")

                AnswerMsgbox("No")
                ' The tray's Exit asks first; No must keep the window shown and the hotkeys
                ' registered.
                main.mnuTrayExit.PerformClick()
                Assert.Equal("NO", MsgboxResponse)
                Assert.True(IsShown("Privacy Keys Pro"))
                Press("ctrl+alt+h")
                WaitUntil(Function() PanicMode, "the hotkeys still work")
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitConfirmedFromTheTrayShowsHiddenWindowsUnmutesSavesTheListAndEnds()
        Run(Sub()
                ' clock is the started program's path, used below as a hide list entry.
                Dim clock As String = StartXProgram("ExitClock")
                Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BossKeyNET.exe")
                ' A home of its own, so the program's settings are read from and written to a file
                ' this test controls.
                Dim home As String = Path.Combine(Path.GetTempPath(), "bosskey-exit-" & Guid.NewGuid.ToString("N"))
                ' Mono keeps the program's user settings under a hash of its address; these say mute,
                ' stay in view during panic mode, and hide a list with one program that is gone.
                Dim hash As String = BitConverter.ToString(Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("file://" & exe))).Replace("-", "").ToLower()
                Dim config As String = Path.Combine(home, ".local/share/BossKeyNET/BossKeyNET.exe_Url_" & hash, "user.config")
                Directory.CreateDirectory(Path.GetDirectoryName(config))
                File.WriteAllText(config, "<?xml version=""1.0"" encoding=""utf-8""?><configuration><configSections><sectionGroup name=""userSettings"" type=""System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089""><section name=""BossKey_NET.My.MySettings"" type=""System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"" /></sectionGroup></configSections><userSettings><BossKey_NET.My.MySettings>" &
                                  "<setting name=""MuteSystemSound"" serializeAs=""String""><value>True</value></setting><setting name=""HideMySelf"" serializeAs=""String""><value>False</value></setting>" &
                                  "<setting name=""MyHideList"" serializeAs=""String""><value>" & clock & "," & clock.Replace("ExitClock", "NeverMade") & "</value></setting></BossKey_NET.My.MySettings></userSettings></configuration>")
                StartTray()
                Dim info As New ProcessStartInfo("mono", exe) With {.UseShellExecute = False, .RedirectStandardOutput = True}
                ' HOME points the launched program at that settings file.
                info.EnvironmentVariables("HOME") = home
                Dim program As Process = Launch(info)
                Dim output As New Concurrent.ConcurrentQueue(Of String)
                ' Lines the program writes to standard output are gathered here; the sound's mute
                ' state is reported this way.
                AddHandler program.OutputDataReceived, Sub(sender, e) output.Enqueue(e.Data)
                program.BeginOutputReadLine()

                WaitUntil(Function() IsShown("Privacy Keys Pro - 3 Day Free Trial"), "the splash shows")
                ' The fresh frmSplash made in this process only supplies btnTrial; the splash
                ' being clicked belongs to the launched program.
                ClickInWindow("Privacy Keys Pro - 3 Day Free Trial", New frmSplash().btnTrial)
                WaitUntil(Function() IsShown("Privacy Keys Pro"), "the main window shows")
                Press("ctrl+alt+h")
                ' HideMySelf is False in the settings file, so the main window and tray icon stay
                ' while ExitClock hides.
                WaitUntil(Function() Not IsShown("ExitClock") And output.Contains("Sound muted"), "panic mode hides the program and mutes")

                ' A right click on the tray icon opens its menu, and the wait gives it a second to
                ' appear.
                Xdotool("mousemove 16 16 click 3")
                Dim menuOpen As Date = Now.AddSeconds(1)
                WaitUntil(Function() Now > menuOpen, "the tray menu opens")
                ' Clicks this spot in the open menu, which the next wait shows to be Exit.
                Xdotool("mousemove 70 50 click 1")
                WaitUntil(Function() IsShown("Close Privacy Keys Pro"), "Exit asks first")
                ClickInWindow("Close Privacy Keys Pro", New frmMsgbox().btnYes)
                WaitUntil(Function() IsShown("ExitClock") And output.Contains("Sound unmuted"), "the hidden program is shown and the sound unmuted")
                ' Mono's shutdown may wait 40 seconds for its finalizer thread.
                WaitUntil(Function() program.HasExited, "the program ends", 60)
                ' The saved list keeps only the program that exists: the NeverMade entry was
                ' dropped on load and is not written back.
                Assert.Contains("<value>" & clock & "</value>", File.ReadAllText(config))
            End Sub)
    End Sub

    <Fact>
    Public Sub ShowAllWindowsShowsTheWindowsOfBothLists()
        Run(Sub()
                My.Settings.HideMySelf = False
                Dim hidden As String = StartXProgram("ListedClock")
                StartXProgram("WindowClock")
                Forms.frmMain.Show()
                AddProgramToMyList(hidden)
                Focus("WindowClock")
                ' The default show list key is plus, pressed here on the numpad, so the focused
                ' WindowClock joins the show list.
                Press("ctrl+alt+KP_Add")
                WaitUntil(Function() Forms.frmMain.lvMyShowList.Items.Count = 1, "the window is on the show list")
                Press("ctrl+alt+h")
                WaitUntil(Function() Not IsShown("ListedClock"), "panic mode hides the listed program")
                ' Unmapping hides WindowClock outside the program, so bringing it back is left to
                ' the show list.
                Xdotool("search --name ""^WindowClock$"" windowunmap")

                ' Show All Windows must bring back both the window that panic mode hid and the
                ' show list window.
                Forms.frmMain.mnuShowAllWindows.PerformClick()
                Assert.True(IsShown("ListedClock") And IsShown("WindowClock"))
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpAsksFirstThenOpensTheSupportPage()
        Run(Sub()
                Dim browser As String = Path.Combine(Path.GetTempPath(), "bosskey-browser")
                Dim opened As String = Path.Combine(browser, "opened")
                Directory.CreateDirectory(browser)
                File.Delete(opened)
                ' An xdg-open script that writes its first argument to the opened file instead of
                ' starting a browser.
                File.WriteAllText(Path.Combine(browser, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
                Process.Start("chmod", "+x " & Path.Combine(browser, "xdg-open")).WaitForExit()
                Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
                ' Putting its folder first on PATH makes it the one found.
                Environment.SetEnvironmentVariable("PATH", browser & ":" & searchPath)
                Try
                    Forms.frmMain.Show()
                    ' Help asks first; OK lets it go on to open the page.
                    AnswerMsgbox("OK")
                    ClickOn(Forms.frmMain.btnHelp)
                    WaitUntil(Function() File.Exists(opened), "the web page is opened")
                    Assert.Equal(strWebSupportURL, File.ReadAllText(opened).Trim())
                Finally
                    ' Restores PATH even when an assertion fails, so later tests find the real
                    ' tools.
                    Environment.SetEnvironmentVariable("PATH", searchPath)
                End Try
            End Sub)
    End Sub

End Class
