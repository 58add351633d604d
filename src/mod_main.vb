Module mod_main

    Public DynamicModeEnabled As Boolean = False

    Public strWebSupportURL As String = "http://support-site.example/stepbystep"

    Public strWebPurchaseURL As String = "http://support-site.example/buyitnow"


    Public Sub SetBalloonTip(ByVal BalloonTitle As String, ByVal BalloonText As String, ByVal BalloonIcon As ToolTipIcon)

        ''Set the BalloonTip fields.
        frmMain.TrayIcon.BalloonTipTitle = BalloonTitle
        frmMain.TrayIcon.BalloonTipText = BalloonText
        frmMain.TrayIcon.BalloonTipIcon = BalloonIcon
        ' The balloon appears only while the tray icon is visible.
        frmMain.TrayIcon.Visible = True
        ''Display the balloon for five seconds.
        frmMain.TrayIcon.ShowBalloonTip(5000)

    End Sub

    Public MsgboxResponse As String
    Public Sub CMsgbox(ByVal Caption As String, ByVal ButtonYes As Boolean, ByVal ButtonNo As Boolean, ByVal ButtonOK As Boolean, ByVal Msg As String)
        ' The sentinel is reset before showing the form, and the loop below waits for a button to
        ' change it.
        MsgboxResponse = "EMPTY"
        With frmMsgbox
            .Text = Caption
            .btnNo.Visible = ButtonNo
            .btnYes.Visible = ButtonYes
            .btnOK.Visible = ButtonOK
            .btnNo.Enabled = ButtonNo
            .btnYes.Enabled = ButtonYes
            .btnOK.Enabled = ButtonOK
            .lblMessage.Text = Msg
        End With
        ' The form is modeless, and this loop blocks the caller while still pumping messages.
        frmMsgbox.Show()

        Do Until MsgboxResponse <> "EMPTY"
            Application.DoEvents()
        Loop

    End Sub

    Public Sub OpenWebPage(ByVal WebAddress As String)
        Try
            Process.Start(WebAddress)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono's shell execute fails for a web address instead of handing it to the desktop's
            ' opener, so it is handed to xdg-open here.
            Process.Start("xdg-open", WebAddress)
        End Try
    End Sub

    ' Under Mono a binding copies a control's new value into its setting only when it is told to,
    ' and only after the control's own change handlers have run.
    Public Sub WriteBoundSettings(ByVal boundControl As Control)
        For Each settingBinding As Binding In boundControl.DataBindings
            settingBinding.WriteValue()
        Next
    End Sub

    Public Sub SaveCheckBoxSettings()
        My.Settings.Save()
    End Sub

    Public Sub RegisterHotKeySettings()

        ' Ids 1 to 3, and their numpad and special key twins 11 to 13, are released first so they
        ' can be registered again with the new key choices.
        cls_Hotkey.UnregisterAHotkey(frmMain, 1)

        cls_Hotkey.UnregisterAHotkey(frmMain, 2)

        cls_Hotkey.UnregisterAHotkey(frmMain, 3)

        cls_Hotkey.UnregisterAHotkey(frmMain, 11)

        cls_Hotkey.UnregisterAHotkey(frmMain, 12)

        cls_Hotkey.UnregisterAHotkey(frmMain, 13)

        cls_Hotkey.RegisterAHotkey(frmMain, 1, frmHotKeySettings.cboHotKeyBossKey.Text, frmHotKeySettings.cboHotKeyBossKeyMod.Text)

        cls_Hotkey.RegisterAHotkey(frmMain, 2, frmHotKeySettings.cboHotKeyAddToHideList.Text, frmHotKeySettings.cboHotKeyAddToHideListMod.Text)

        cls_Hotkey.RegisterAHotkey(frmMain, 3, frmHotKeySettings.cboHotKeyAddToShowList.Text, frmHotKeySettings.cboHotKeyAddToShowListMod.Text)
    End Sub


    Public Function FormatSerial(ByVal GeneratedSerial As String) As String

        GeneratedSerial = UCase(GeneratedSerial)

        ' Takes at most 16 characters, e.g. "abcd1234efgh5678" becomes "ABCD-1234-EFGH-5678".
        ' Shorter input leaves empty groups, e.g. "ab" becomes "AB---".
        GeneratedSerial = Left(GeneratedSerial, 16)


        Dim firstfour As String = Mid(GeneratedSerial, 1, 4)
        Dim secondfour As String = Mid(GeneratedSerial, 5, 4)
        Dim thirdfour As String = Mid(GeneratedSerial, 9, 4)
        Dim fourthfour As String = Mid(GeneratedSerial, 13, 4)

        Return firstfour & "-" & secondfour & "-" & thirdfour & "-" & fourthfour

    End Function


End Module
