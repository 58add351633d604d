''' <summary>
''' Decides whether the trial button opens the main form, using a registry marker and an encrypted
''' timestamp file in the roaming application-data folder. The first run writes the current time to
''' that file. Later runs compare the stored time with now and end the trial after more than three
''' days. Ending the trial writes the finished text to the file and the marker to the registry, so
''' both checks block later attempts. The form also offers register and purchase buttons.
''' </summary>
Public Class frmSplash
    Private Sub btnTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrial.Click
        Dim TrialDateStamp As String
        Dim strConfigFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrivacyKeysPro\" & "winprocesshideshow.dll"

        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\PrivacyKeysPro", True)
        If Not RegKey Is Nothing Then
            ' A matching marker under the current-user key ends the trial before the file is read,
            ' so the trial stays finished even if the stamp file is missing.
            If RegKey.GetValue("ExplorerhWnd") = "x62ge8shr93hdtrf37dj" Then
                CMsgbox("Privacy Keys Pro - Trial Finished", False, False, True, "Thank you for trying Privacy Keys Pro. Your 3 Day Trial is now finished" & vbCrLf & "Please click the Buy It Now button to buy Privacy Keys Pro")
                ' Only an "OK" response disables the button and records the finish; any other
                ' response falls through to the file check below.
                If MsgboxResponse = "OK" Then
                    btnTrial.Enabled = False
                    MarkTrialAsFinsihed()
                    RegKey.Close()
                    RegKey.Dispose()
                    Exit Sub
                End If
            End If
        End If

        ' A missing stamp file is treated as a first run: stamp the current time and go straight
        ' to the main form.
        If Not System.IO.File.Exists(strConfigFile) Then
            SetDateTimeStamp(False)
            frmMain.Show()
            Me.Close()
        Else
            TrialDateStamp = GetDateTimeStamp()
            If TrialDateStamp = "TrialFinished" Then
                CMsgbox("Privacy Keys Pro - Trial Finished", False, False, True, "Thank you for trying Privacy Keys Pro. Your 3 Day Trial is now finished" & vbCrLf & "Please click the Buy It Now button to buy Privacy Keys Pro")
                If MsgboxResponse = "OK" Then
                    btnTrial.Enabled = False
                    MarkTrialAsFinsihed()
                    Exit Sub
                End If
            End If
            Dim TrialTime As System.TimeSpan
            ' Elapsed time since the stamp, for example 74 hours gives about 3.08 days and ends
            ' the trial, while exactly 72 hours is 3.0 and still passes.
            TrialTime = Now.Subtract(CDate(TrialDateStamp))
            Dim TrialDays As Double = TrialTime.TotalDays
            If TrialDays > 3 Then
                CMsgbox("Privacy Keys Pro - Trial Finished", False, False, True, "Thank you for trying Privacy Keys Pro. Your 3 Day Trial is now finished" & vbCrLf & "Please click the Buy It Now button to buy Privacy Keys Pro")
                If MsgboxResponse = "OK" Then
                    btnTrial.Enabled = False
                    MarkTrialAsFinsihed()
                    Exit Sub
                End If
            Else
                frmMain.Show()
                Me.Close()
            End If
        End If
    End Sub
    Public Sub MarkTrialAsFinsihed()
        ' The file is written first, then the marker; OpenSubKey does not create the key, so the
        ' marker is set only when the key already exists.
        SetDateTimeStamp(True)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\PrivacyKeysPro", True)
        If Not RegKey Is Nothing Then
            RegKey.SetValue("ExplorerhWnd", "x62ge8shr93hdtrf37dj")
            RegKey.Close()
            RegKey.Dispose()
        End If
    End Sub
    Public Sub SetDateTimeStamp(ByVal TrialHasFinished As Boolean)
        Dim enc As New cls_Encryption
        Dim strConfigFile, strConfigFile2 As String

        strConfigFile = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrivacyKeysPro"
        strConfigFile2 = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrivacyKeysPro\" & "winprocesshideshow.dll"

        If Not System.IO.Directory.Exists(strConfigFile2) Then
            ' Creating the parent folder lets WriteAllText below create the stamp file;
            ' CreateDirectory does nothing if the folder already exists.
            System.IO.Directory.CreateDirectory(strConfigFile)
        End If
        If TrialHasFinished = True Then
            System.IO.File.WriteAllText(strConfigFile2, enc.encryptString("TrialFinished"))
        Else
            ' Now is stored as text in the current culture's format, which GetDateTimeStamp
            ' returns and btnTrial_Click parses back with CDate.
            System.IO.File.WriteAllText(strConfigFile2, enc.encryptString(CStr(Now)))
        End If
    End Sub
    Public Function GetDateTimeStamp() As String
        Dim enc As New cls_Encryption
        Dim TrialDateStamp, strConfigFile2 As String

        strConfigFile2 = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrivacyKeysPro\" & "winprocesshideshow.dll"
        ' ReadAllText throws if the file is absent; btnTrial_Click calls this only after checking
        ' that it exists.
        TrialDateStamp = enc.decryptString(System.IO.File.ReadAllText(strConfigFile2))


        ' An empty decrypted result counts as a finished trial; any other non-empty text is
        ' returned unchanged for parsing as a date.
        If TrialDateStamp = "TrialFinished" Then
            Return TrialDateStamp
        ElseIf TrialDateStamp.Length > 0 Then
            Return TrialDateStamp
        Else
            Return "TrialFinished"
        End If

    End Function

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        frmRegister.Show()
    End Sub

    Private Sub btnBuyItNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyItNow.Click
        ' The purchase page opens only after the user confirms this message with OK.
        CMsgbox("Privacy Keys Pro - Online Purchase", False, False, True, "You will now be forwarded to our Purchase Page at shop.example/buyitnow")
        If MsgboxResponse = "OK" Then
            OpenWebPage(strWebPurchaseURL)
        End If

    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub
End Class
