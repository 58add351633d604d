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

    ' Under Mono a binding copies a new choice into its setting only when it is told to.
    Private Sub cboHotKey_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHotKeyBossKey.SelectedIndexChanged, cboHotKeyBossKeyMod.SelectedIndexChanged, cboHotKeyAddToHideList.SelectedIndexChanged, cboHotKeyAddToHideListMod.SelectedIndexChanged, cboHotKeyAddToShowList.SelectedIndexChanged, cboHotKeyAddToShowListMod.SelectedIndexChanged
        For Each settingBinding As Binding In CType(sender, ComboBox).DataBindings
            settingBinding.WriteValue()
        Next
    End Sub

    Private Sub btnUpdateHotKeys_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateHotKeys.Click
        Call RegisterHotKeySettings()
        Me.Close()
    End Sub

End Class
