Namespace My
Partial Friend Class MyApplication
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        Dim objEncrypt As cls_Encryption
        Dim strcomputedkey, strSerial, strEmail As String

        'grab the registered users info
        Dim regKey As Microsoft.Win32.RegistryKey

        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\PrivacyKeysPro", Microsoft.Win32.RegistryKeyPermissionCheck.ReadSubTree)

        If IsNothing(regKey) Then
            MainForm = frmSplash
            Exit Sub
        End If

        strSerial = CStr(regKey.GetValue("Serial", "not found"))
        strEmail = CStr(regKey.GetValue("Email", "not found"))

        regKey.Close()

        If strSerial = "not found" Then
            MainForm = frmSplash
            Exit Sub
        End If

        'now we need to verify the email address and serial key entered by the user
        objEncrypt = New cls_Encryption
        strcomputedkey = strSerial
        strSerial = objEncrypt.encryptString(strEmail)

        'now format the encrypted email into serial form
        strSerial = FormatSerial(strSerial)

        If strSerial = strcomputedkey Then 'email entered is valid
            MainForm = frmMain
        Else
            MainForm = frmSplash
        End If
    End Sub
End Class
End Namespace
