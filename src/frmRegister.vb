''' <summary>
''' Takes the e-mail address and the serial that was bought, and keeps them when they fit.
''' </summary>
Public Class frmRegister

    ''' <summary>
    ''' Checks the pair by the rule the startup uses, so a stored pair opens the main window next time.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        If txtEmail.Text = "" Or txtSerial.Text = "" Then
            CMsgbox("Register", False, False, True, "Please enter the e-mail address and the serial key that you bought.")
            Exit Sub
        End If

        Dim objEncrypt As New cls_Encryption
        If FormatSerial(objEncrypt.encryptString(txtEmail.Text)) <> txtSerial.Text Then
            CMsgbox("Register", False, False, True, "This serial key does not fit the e-mail address. Please check both and try again.")
            Exit Sub
        End If

        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\PrivacyKeysPro")
        regKey.SetValue("Email", txtEmail.Text)
        regKey.SetValue("Serial", txtSerial.Text)
        regKey.Close()

        frmMain.Show()
        frmSplash.Close()
        Me.Close()

    End Sub

End Class
