''' <summary>
''' Drives the main window's hotkeys against real X programs. Where windows must map, a test starts
''' a window manager, launches a clock copied under a chosen name, and shows the main window before
''' pressing any key. It then presses keys through the display and polls until a window or a list
''' view changes. Each test that presses Ctrl+Alt+H presses it twice, returning from panic mode.
''' Rows are read by column: sub-item 2 holds the running state and sub-item 3 the hidden state.
''' </summary>
Public Class WindowListTests

    <Fact>
    Public Sub PanicHotkeyHidesTheListedProgramAndASecondPressShowsIt()
        Run(Sub()
                StartWindowManager()
                Dim clock As String = StartXProgram("PanicClock")
                Forms.frmMain.Show()
                AddProgramToMyList(clock)
                ' The same row object is kept, so the later asserts read the item the hotkey
                ' updates in place.
                Dim row As ListViewItem = Forms.frmMain.lvMyList.Items(0)

                Press("ctrl+alt+h")
                WaitUntil(Function() Not IsShown("PanicClock"), "the listed program's window is hidden")
                Assert.Equal("Hidden", row.SubItems(3).Text)

                Press("ctrl+alt+h")
                WaitUntil(Function() IsShown("PanicClock"), "the listed program's window is shown again")
                Assert.Equal("Not Hidden", row.SubItems(3).Text)

                ' Programs that end while the list is refreshed leave the refresh going.
                AddProgramToMyList(MakeExe("IdleClock"))
                ' The loop spawns /bin/true over and over, so processes keep ending while the
                ' fifty refreshes below enumerate them.
                Launch(New ProcessStartInfo("sh", "-c ""while :; do /bin/true; done"""))
                For refresh As Integer = 1 To 50
                    RefreshMyList()
                Next
                Assert.Equal("Not Running", Forms.frmMain.lvMyList.Items(1).SubItems(2).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PanicHotkeyMutesTheSoundWhenSetAndUnmutesItAfter()
        Run(Sub()
                ' The mute option is set before the panic key, so panic mode mutes the sound and
                ' leaving it unmutes.
                Forms.frmSettings.chkMuteSystemSound.Checked = True
                Forms.frmMain.Show()
                Press("ctrl+alt+h")
                WaitUntil(Function() Muted(), "the sound is muted")
                Press("ctrl+alt+h")
                WaitUntil(Function() Not Muted(), "the sound is unmuted")
            End Sub)
    End Sub

    <Fact>
    Public Sub AddToShowListHotkeyAddsTheActiveWindowWhichPanicModeShowsAndThenHides()
        Run(Sub()
                StartWindowManager()
                StartXProgram("ShownClock")
                Forms.frmMain.Show()
                Focus("ShownClock")
                Press("ctrl+alt+KP_Add")
                WaitUntil(Function() Forms.frmMain.lvMyShowList.Items.Count = 1, "the active window is on the show list")
                Assert.Equal("ShownClock", Forms.frmMain.lvMyShowList.Items(0).Text)

                ' The clock is unmapped first, so only panic mode can make it visible.
                Xdotool("search --name ""^ShownClock$"" windowunmap")
                Press("ctrl+alt+h")
                WaitUntil(Function() IsShown("ShownClock"), "panic mode shows the window")
                Press("ctrl+alt+h")
                WaitUntil(Function() Not IsShown("ShownClock"), "the window is hidden after panic mode")
            End Sub)
    End Sub

    <Fact>
    Public Sub AddToHideListHotkeyAddsTheActiveWindowsProgram()
        Run(Sub()
                StartWindowManager()
                Dim clock As String = StartXProgram("ActiveClock")
                Forms.frmMain.Show()
                Focus("ActiveClock")
                Press("ctrl+alt+l")
                WaitUntil(Function() Forms.frmMain.lvMyList.Items.Count = 1, "the program is on the hide list")
                ' The row's Tag holds the program's full exe path, not its title.
                Assert.Equal(clock, Forms.frmMain.lvMyList.Items(0).Tag)
                Assert.Equal("Running", Forms.frmMain.lvMyList.Items(0).SubItems(2).Text)
            End Sub)
    End Sub

End Class
