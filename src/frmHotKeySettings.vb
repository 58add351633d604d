''' <summary>
''' Edits three hotkeys (boss key, add to hide list, add to show list), each a modifier drop-down
''' paired with a key drop-down. Any selection change passes its drop-down to WriteBoundSettings.
''' The update button calls RegisterHotKeySettings and then closes the form.
''' </summary>
Public Class frmHotKeySettings

    Private Sub lnkResetToDefaults_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkResetToDefaults.LinkClicked
        ' Each value must be an item of its drop-down list; the bindings copy it into
        ' My.MySettings at once.
        cboHotKeyBossKeyMod.Text = "CTRL + ALT"
        cboHotKeyAddToHideListMod.Text = "CTRL + ALT"
        cboHotKeyAddToShowListMod.Text = "CTRL + ALT"
        cboHotKeyBossKey.Text = "H"
        cboHotKeyAddToHideList.Text = "L"
        cboHotKeyAddToShowList.Text = "+"
    End Sub

    Private Sub cboHotKey_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHotKeyBossKey.SelectedIndexChanged, cboHotKeyBossKeyMod.SelectedIndexChanged, cboHotKeyAddToHideList.SelectedIndexChanged, cboHotKeyAddToHideListMod.SelectedIndexChanged, cboHotKeyAddToShowList.SelectedIndexChanged, cboHotKeyAddToShowListMod.SelectedIndexChanged
        ' One handler serves all six drop-downs, so the sender tells WriteBoundSettings which one
        ' changed.
        WriteBoundSettings(sender)
    End Sub

    Private Sub btnUpdateHotKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateHotKeys.Click
        Call RegisterHotKeySettings()
        Me.Close()
    End Sub

End Class
