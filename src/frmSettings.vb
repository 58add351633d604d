''' <summary>
''' Saves each of the four checkbox toggles as soon as it changes, by writing the sender's bound
''' setting and then saving the checkbox settings, and opens the hotkey settings form.
''' </summary>
Public Class frmSettings
    Private Sub chkMuteSystemSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMuteSystemSound.CheckedChanged, chkMinimiseToSystemTray.CheckedChanged, chkBalloons.CheckedChanged, chkHideMySelf.CheckedChanged
        WriteBoundSettings(sender)
        SaveCheckBoxSettings()
    End Sub

    Private Sub ChangeHotKeySettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ChangeHotKeySettings.LinkClicked
        frmHotKeySettings.Show()
    End Sub
End Class
