''' <summary>
''' Pins small rules by their visible effect: how a generated string becomes a serial, and which key
''' presses start panic mode for a given modifier and key setting.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' The first sixteen characters go upper case in groups of four. A longer string loses its
    ''' tail, and a two-character one still gets all three dashes.
    ''' </summary>
    <Theory>
    <InlineData("abcd1234efgh5678", "ABCD-1234-EFGH-5678")>
    <InlineData("abcd1234efgh5678tail", "ABCD-1234-EFGH-5678")>
    <InlineData("ab", "AB---")>
    Public Sub FormatSerialGroupsTheFirstSixteenCharacters(ByVal generated As String, ByVal serial As String)
        Assert.Equal(serial, FormatSerial(generated))
    End Sub

    ''' <summary>
    ''' An empty modifier falls back to CTRL + ALT, and 7 answers on both the numpad and the top
    ''' row.
    ''' </summary>
    <Theory>
    <InlineData("CTRL", "Q", "ctrl+q")>
    <InlineData("CTRL + SHIFT", "7", "ctrl+shift+KP_7")>
    <InlineData("CTRL + SHIFT", "7", "ctrl+shift+7")>
    <InlineData("CTRL + ALT", "Up Arrow", "ctrl+alt+Up")>
    <InlineData("", "M", "ctrl+alt+m")>
    Public Sub PanicHotkeyTakesTheChosenModifierAndKey(ByVal modifier As String, ByVal key As String, ByVal pressed As String)
        Run(Sub()
                My.Settings.HotKeyBossKeyMod = modifier
                My.Settings.HotKeyBossKey = key
                Forms.frmMain.Show()
                Press(pressed)
                WaitUntil(Function() PanicMode, pressed & " starts panic mode")
            End Sub)
    End Sub

    <Fact>
    Public Sub NamedTriggerKeyLeavesTheLetterItBeginsWithFree()
        Run(Sub()
                My.Settings.HotKeyBossKey = "Enter"
                Forms.frmMain.Show()
                Press("ctrl+alt+e")
                Dim handled As Date = Now.AddSeconds(1)
                WaitUntil(Function() Now > handled, "CTRL+ALT+E has had time to arrive")
                Assert.False(PanicMode, "CTRL+ALT+E started panic mode")
                Press("ctrl+alt+Return")
                WaitUntil(Function() PanicMode, "ctrl+alt+Return starts panic mode")
            End Sub)
    End Sub

End Class
