Imports Microsoft.Win32

''' <summary>
''' Works the dialogs from their buttons and checks what each answer leaves in the list, the
''' registry and the saved settings.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub RemovalConfirmedWithYesRemovesTheRowAndAnsweredNoKeepsIt()
        Run(Sub()
                Dim first As String = MakeExe("First")
                Dim second As String = MakeExe("Second")
                Dim main As frmMain = Forms.frmMain
                main.Show()
                AddProgramToMyList(first)
                AddProgramToMyList(second)

                main.lvMyList.Items(0).Selected = True
                ' Each answer is set before its click; No must leave the selected first row in
                ' place.
                AnswerMsgbox("No")
                main.RemoveProgram.PerformClick()
                Assert.Equal(2, main.lvMyList.Items.Count)

                AnswerMsgbox("Yes")
                main.RemoveProgram.PerformClick()
                Assert.Equal(second, main.lvMyList.Items(0).Tag)
                ' With one program left, the saved list is its path alone, with no comma.
                Assert.Equal(second, My.Settings.MyHideList)

                AnswerMsgbox("Yes")
                main.RemoveAllPrograms.PerformClick()
                Assert.Equal(0, main.lvMyList.Items.Count)
                ' Reload rereads the stored values, so this proves the empty list was saved and
                ' not just set in memory.
                My.Settings.Reload()
                Assert.True(String.IsNullOrEmpty(My.Settings.MyHideList))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegisterOpensFromTheSplashAndRefusesAWrongSerialOrAnEmptyEmail()
        Run(Sub()
                Forms.frmSplash.Show()
                ClickOn(Forms.frmSplash.btnRegister)
                Dim register As frmRegister = Forms.frmRegister
                WaitUntil(Function() register.Visible, "the registration window opens")

                ' One serial that does not fit its address and one empty address. Each must be
                ' refused with an OK box, with the window left open and nothing written to the
                ' registry.
                For Each entry As String() In {({"someone@example.com", "ABCD-EFGH-IJKL-MNOP"}), ({"", "ABCD-EFGH-IJKL-MNOP"})}
                    register.txtEmail.Text = entry(0)
                    register.txtSerial.Text = entry(1)
                    AnswerMsgbox("OK")
                    register.btnRegister.PerformClick()
                    Assert.Equal("OK", MsgboxResponse)
                    Assert.True(register.Visible)
                    ' The ?. operator makes a missing key read as Nothing as well.
                    Assert.Null(Registry.CurrentUser.OpenSubKey("SOFTWARE\PrivacyKeysPro")?.GetValue("Serial"))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsOpenFromTheMainWindowAndAToggledCheckBoxIsSaved()
        Run(Sub()
                Forms.frmMain.Show()
                ClickOn(Forms.frmMain.btnSettings)
                Dim settings As frmSettings = Forms.frmSettings
                WaitUntil(Function() settings.Visible, "the settings window opens")
                ClickOn(settings.chkMuteSystemSound)
                WaitUntil(Function() settings.chkMuteSystemSound.Checked, "the check box is ticked")
                ' Reload again, so the ticked box must already have been saved.
                My.Settings.Reload()
                Assert.True(My.Settings.MuteSystemSound)
            End Sub)
    End Sub

End Class
