' Main window of a tool that hides and shows two lists of windows from global hotkeys. Load
' registers the hotkeys and reads the saved hide list. WndProc passes each WM_HOTKEY id to
' handleHotKeyEvent, which either toggles panic mode (hide list hidden, show list shown, sound
' optionally muted) or adds the active application to a list, then refreshes the view. Buttons and
' drag-and-drop edit the lists behind confirmation boxes, whose answer is read back from
' MsgboxResponse. Closing, once confirmed, releases hotkeys 1 to 3, shows the listed windows,
' restores sound, saves the hide list and ends the process.
Imports System.Runtime.InteropServices

Public Class frmMain


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs first, so that hotkey messages can reach WndProc as soon as the form is up.
        RegisterHotKeySettings()

        'FORCE LOAD THESE HERE - OTHERWISE CORRUPTION PROBLEMS WITH MULTIPLE COPIES
        LoadSettingMyHideList()

        ' Both panels get the same colour: red 42, green 122, blue 209.
        pnlHideList.BackColor = Color.FromArgb(42, 122, 209)
        pnlShowList.BackColor = Color.FromArgb(42, 122, 209)

    End Sub

    Private Declare Ansi Function ShowScrollBar Lib "user32" (ByVal hwnd As System.IntPtr, _
            ByVal wBar As Integer, ByVal bShow As Boolean) As Long


    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any answer other than YES cancels the close and leaves the hotkeys, hidden windows and
        ' mute state as they were.
        CMsgbox("Close Privacy Keys Pro", True, True, False, "Are you sure you want to close Privacy Keys Pro?")
        If MsgboxResponse <> "YES" Then
            e.Cancel = True
            Exit Sub
        End If


        cls_Hotkey.UnregisterAHotkey(Me, 1)
        cls_Hotkey.UnregisterAHotkey(Me, 2)
        cls_Hotkey.UnregisterAHotkey(Me, 3)

        ' Both lists are shown so that no window listed in either stays hidden after the program
        ' exits.
        MyHideList("Show")

        MyShowList("Show")

        ' Sound is unmuted only when this program muted it, so a mute set by the user stays in
        ' place.
        If WeMutedSound = True Then
            UnMuteSystemSound()
        End If


        ' Saved last, after the lists are restored. The End that follows stops the whole process,
        ' so nothing runs after this handler.
        SaveSettingMyHideList()

        End

    End Sub

    'Register ALL hot keys within the form's wndproc 
    ' - handle any values passed in to this function
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' WParam carries the id the hotkey was registered with. The message still goes on to the
        ' base WndProc.
        If m.Msg = cls_Hotkey.WM_HOTKEY Then
            handleHotKeyEvent(m.WParam)
        End If

        MyBase.WndProc(m)
    End Sub

    'Handle of the hotkeys based on passed in ID
    ' - add in for each new hotkey.. 
    Public Sub handleHotKeyEvent(ByVal hotkeyID As IntPtr)

        Try
            ' The IntPtr id is compared with each integer case. An id with no matching case does
            ' nothing here but still reaches RefreshMyList.
            Select Case hotkeyID

                ' Ids 1 and 11 both toggle panic mode. When already in panic mode, the hide list
                ' is restored and the show list hidden again. Muting follows the checkbox as it is
                ' at the moment of the key press; unmuting follows whether that press muted.
                Case 1, 11

                    If PanicMode = True Then
                        MyHideList("Show")
                        MyShowList("Hide")

                        If WeMutedSound = True Then
                            UnMuteSystemSound()
                        End If
                    Else
                        MyHideList("Hide")
                        MyShowList("Show")

                        If frmSettings.chkMuteSystemSound.Checked Then
                            MuteSystemSound()
                        End If
                    End If

                ' Ids 2/12 and 3/13 put the active application into the hide list or the show
                ' list, chosen by the list name passed.
                Case 2, 12

                    AddActiveApplication("MyHideList")

                Case 3, 13

                    AddActiveApplication("MyShowList")

            End Select
        Catch ex As Exception

        End Try

        ' Runs after every hotkey, including when the Try block above swallowed an exception.
        RefreshMyList()

    End Sub


    Private Sub lvMyList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvMyList.DragDrop

        ' Drops that carry no file paths are ignored.
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Exit Sub
        End If

        Dim Files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

        ' Only the first path is used; when several files are dropped, the rest are discarded.
        AddProgramToMyList(Files(0))

    End Sub

    Private Sub lvMyList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvMyList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only a file drop gets an effect here, and lvMyList_DragDrop checks the same format
            ' again before using the data.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub AddProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddProgram.Click
        AddProgramFromDialog("", False)
    End Sub

    Private Sub RemoveProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveProgram.Click

        If lvMyList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' The first selected row is the one named and removed, even when more rows are selected.
        CMsgbox("Remove Program", True, True, False, "Remove " & lvMyList.SelectedItems(0).Text & " from the list?")
        If MsgboxResponse = "YES" Then
            lvMyList.SelectedItems(0).Remove()
            ' The hide list is written to settings as soon as a row is removed. RefreshMyList
            ' below runs whatever the answer was.
            SaveSettingMyHideList()
        End If
        RefreshMyList()

    End Sub

    Private Sub RemoveAllPrograms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllPrograms.Click

        If lvMyList.Items.Count = 0 Then
            Exit Sub
        End If

        CMsgbox("Remove All Programs", True, True, False, "Remove All Programs from: My Hide List ?")
        If MsgboxResponse = "YES" Then
            lvMyList.Items.Clear()
            SaveSettingMyHideList()
        End If
        RefreshMyList()

    End Sub


    Private Sub RemoveWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveWindow.Click

        If lvMyShowList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        CMsgbox("Remove Window", True, True, False, "Remove Window: " & lvMyShowList.SelectedItems(0).Text & " from My Show List?")
        If MsgboxResponse = "YES" Then
            ' Unlike the hide list, removal from the show list is not followed by a settings save.
            lvMyShowList.SelectedItems(0).Remove()
        End If
        RefreshMyList()

    End Sub

    Private Sub RemoveAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllWindows.Click

        If lvMyShowList.Items.Count = 0 Then
            Exit Sub
        End If

        CMsgbox("Remove All Windows", True, True, False, "Remove All Windows from: My Show List ?")
        If MsgboxResponse = "YES" Then
            lvMyShowList.Items.Clear()
        End If
        RefreshMyList()

    End Sub

    Private Sub btnUpdateHotKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RegisterHotKeySettings()
    End Sub

    Private Sub ChangeHotKeySettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ChangeHotKeySettings.LinkClicked
        Call frmHotKeySettings.Show()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        'MINIMIZE TO SYSTEM TRAY

        If frmSettings.chkMinimiseToSystemTray.Checked And Me.WindowState = FormWindowState.Minimized Then
            ' Hiding needs both the tray checkbox to be ticked and the window to be minimised.
            ' TrayIcon_MouseDoubleClick brings the form back.
            Hide()
        End If

    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Call frmSettings.Show()
    End Sub

    Private Sub mnuShowAllWindows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowAllWindows.Click
        ' Shows the windows of both lists, the same restore that is done on closing.
        MyShowList("Show")
        MyHideList("Show")
    End Sub

    Private Sub mnuTrayExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayExit.Click
        Me.Close()
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        ' Show comes before the state change because frmMain_Resize hid the form when it was
        ' minimised to the tray. Activate and Focus then bring it to the front.
        Show()
        WindowState = FormWindowState.Normal
        Activate()
        Focus()
    End Sub

    Private Sub TrayIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseMove
        ' The tooltip is reset to the product name on every mouse move over the icon.
        TrayIcon.Text = Application.ProductName
    End Sub

    Private Sub lvMyList_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMyList.Validated

    End Sub

    Private Sub lvMyList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvMyList.SelectedIndexChanged

    End Sub

    Private Sub lvMyList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMyList.Resize

        ' The last column takes the width left after the first four and a 20-pixel margin. For
        ' example, a 600-pixel list with columns of 100, 80, 80 and 100 gives 600 - 360 - 20 =
        ' 220.
        lvMyList.Columns(4).Width = lvMyList.Width - lvMyList.Columns(0).Width - lvMyList.Columns(1).Width - lvMyList.Columns(2).Width - _
            lvMyList.Columns(3).Width - 20

    End Sub


    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        CMsgbox("Privacy Keys Pro - Online Help", False, False, True, "You will now be forwarded to our Step By Step page at support.example/stepbystep")
        ' The web page opens only on an OK answer.
        If MsgboxResponse = "OK" Then
            OpenWebPage(strWebSupportURL)
        End If

    End Sub

End Class
