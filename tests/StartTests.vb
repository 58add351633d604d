Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32

''' <summary>
''' FirstForm reaches both non-public members by reflection. It calls the Startup handler with the
''' application as sender and Nothing as its arguments, without running the application, then reads
''' the MainForm property the handler assigned.
''' </summary>
Public Class StartTests

    ' The form that the program's Startup handler chooses to start with.
    Private Shared Function FirstForm() As Form
        Dim application As New My.MyApplication
        GetType(My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, {application, Nothing})
        Return CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(application), Form)
    End Function

    <Fact>
    Public Sub NewUserAndSerialThatDoesNotFitTheEmailGetTheSplash()
        Run(Sub()
                ' With no registry values at all, the handler picks the splash.
                Assert.IsType(Of frmSplash)(FirstForm())

                ' A serial that has the right shape but is paired with an email it does not fit
                ' must still leave the splash as the first form.
                Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\PrivacyKeysPro")
                    key.SetValue("Email", "someone@example.com")
                    key.SetValue("Serial", "ABCD-EFGH-IJKL-MNOP")
                End Using
                Assert.IsType(Of frmSplash)(FirstForm())
            End Sub)
    End Sub

    <Fact>
    Public Sub FirstTrialUseWritesTheStampAndOpensTheMainWindow()
        Run(Sub()
                Dim splash As frmSplash = Forms.frmSplash
                splash.Show()
                ' The real mouse clicks the button's screen centre, so the splash's handlers run
                ' as they would for a user.
                ClickOn(splash.btnTrial)
                ' WaitUntil pumps messages while it polls, so the click's handlers run on this
                ' thread.
                WaitUntil(Function() Forms.frmMain.Visible, "the main window opens")
                Assert.True(File.Exists(StampFile))
                Assert.True(splash.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' The theory runs twice. False backdates the stamp; True writes only the registry marker.
    ''' </summary>
    <Theory, InlineData(False), InlineData(True)>
    Public Sub TrialEndsAfterThreeDaysOrWithTheRegistryMarker(ByVal marked As Boolean)
        Run(Sub()
                If marked Then
                    Registry.CurrentUser.CreateSubKey("SOFTWARE\PrivacyKeysPro").SetValue("ExplorerhWnd", "x62ge8shr93hdtrf37dj")
                Else
                    ' StampFile uses backslashes, so they are swapped for slashes before
                    ' GetDirectoryName can find the folder where the separator is the slash.
                    Directory.CreateDirectory(Path.GetDirectoryName(StampFile.Replace("\", "/")))
                    ' The encrypted stamp reads 3.1 days ago, just past three days, in the current
                    ' culture's date format.
                    File.WriteAllText(StampFile, New cls_Encryption().encryptString(CStr(Now.AddDays(-3.1))))
                End If
                Dim splash As frmSplash = Forms.frmSplash
                splash.Show()
                ' The answering timer is armed before the click, since it polls for the message
                ' box that the click raises.
                AnswerMsgbox("OK")
                ClickOn(splash.btnTrial)
                WaitUntil(Function() Not splash.btnTrial.Enabled, "Start Trial is disabled")
                ' Either way the stamp reads TrialFinished.
                Assert.Equal("TrialFinished", splash.GetDateTimeStamp())
                Assert.False(Forms.frmMain.Visible)
            End Sub)
    End Sub

End Class
