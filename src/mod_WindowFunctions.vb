Imports System.Text

''' <summary>
''' Hides and shows other programs' windows for panic mode and the show list. What it hid is kept in
''' module state so that those windows, and only those, come back.
''' </summary>
Module mod_WindowFunctions

    'DECLARATIONS
    Private Delegate Function EnumWindowsProc(ByVal hWnd As IntPtr, ByVal lParam As IntPtr) As Boolean

    Private Declare Function EnumWindows Lib "user32" (ByVal lpEnumFunc As EnumWindowsProc, ByVal lParam As IntPtr) As Boolean
    Private Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    Private Declare Function IsWindowVisible Lib "user32" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function GetWindowText Lib "user32" (ByVal hWnd As IntPtr, ByVal lpString As StringBuilder, ByVal nMaxCount As Integer) As Integer

    Private Const SW_HIDE As Integer = 0
    Private Const SW_SHOW As Integer = 5

    ''' <summary>
    ''' True between a Hide and the following Show; the tests wait on it to tell that a hotkey was
    ''' handled.
    ''' </summary>
    Public PanicMode As Boolean = False

    ' Process names (file name without ".exe") of the hide list, rebuilt by RefreshMyList.
    Public ProcessesToHide As New List(Of String)

    ' Window handles of the show list, rebuilt by RefreshMyList from each row's Tag.
    Public hWndsToShow As New List(Of IntPtr)

    ' Each window hidden in panic mode, with the name of its process.
    Public HiddenHistory As New Dictionary(Of IntPtr, String)

    ' Whether panic mode hid the main window, so that only what it hid is brought back.
    Private MainWindowHidden As Boolean = False

    Public Sub MyHideList(ByVal action As String)

        Select Case action
            Case "Hide"
                ' HideListedWindow runs once per top-level window; lParam is not used.
                EnumWindows(AddressOf HideListedWindow, IntPtr.Zero)

                If My.Settings.HideMySelf = True Then
                    ' Taken before hiding, so a main window already in the tray stays there when
                    ' panic mode ends.
                    MainWindowHidden = frmMain.Visible
                    frmMain.Hide()
                    frmMain.TrayIcon.Visible = False
                End If

                PanicMode = True

            Case "Show"
                For Each hWnd As IntPtr In HiddenHistory.Keys
                    ShowWindow(hWnd, SW_SHOW)
                Next
                ' Cleared so the next panic mode starts with no stale handles.
                HiddenHistory.Clear()

                If MainWindowHidden = True Then frmMain.Show()
                MainWindowHidden = False
                frmMain.TrayIcon.Visible = True

                PanicMode = False
        End Select

        ' Both branches end here, and an action other than Hide or Show changes nothing but this
        ' refresh.
        RefreshMyList()

    End Sub

    Private Function HideListedWindow(ByVal hWnd As IntPtr, ByVal lParam As IntPtr) As Boolean

        If IsWindowVisible(hWnd) Then
            Dim WindowProcess As Process = GetWindowProcess(hWnd)
            If WindowProcess IsNot Nothing AndAlso ProcessesToHide.Contains(WindowProcess.ProcessName) Then
                ShowWindow(hWnd, SW_HIDE)
                ' Assigning through the indexer overwrites a handle seen before instead of
                ' throwing on a duplicate key.
                HiddenHistory(hWnd) = WindowProcess.ProcessName
            End If
        End If

        ' Returning True lets EnumWindows go on to the next window.
        Return True

    End Function

    Public Sub MyShowList(ByVal action As String)

        For Each hWnd As IntPtr In hWndsToShow
            ' Any action other than Show hides the windows.
            ShowWindow(hWnd, If(action = "Show", SW_SHOW, SW_HIDE))
        Next

    End Sub

    Public Sub AddActiveApplication(ByVal listName As String)

        Dim hWnd As IntPtr = GetForegroundWindow()
        Dim ActiveProcess As Process = GetWindowProcess(hWnd)

        Select Case listName
            Case "MyHideList"
                ' The hide list takes the executable's full path, not the process name.
                AddProgramToMyList(ActiveProcess.MainModule.FileName)
            Case "MyShowList"
                ' Titles longer than this buffer holds come back cut short.
                Dim WindowTitle As New StringBuilder(256)
                GetWindowText(hWnd, WindowTitle, WindowTitle.Capacity)
                AddhWndToMyShowList(hWnd, ActiveProcess.ProcessName, ActiveProcess.MainModule.FileName, WindowTitle.ToString)
        End Select

    End Sub

    ' Nothing when the window's process has ended since the window was found.
    Private Function GetWindowProcess(ByVal hWnd As IntPtr) As Process

        Dim ProcessId As Integer
        GetWindowThreadProcessId(hWnd, ProcessId)

        Try
            ' GetProcessById throws ArgumentException when no process has that id, and the Catch
            ' turns that into Nothing.
            Return Process.GetProcessById(ProcessId)
        Catch ex As ArgumentException
            Return Nothing
        End Try

    End Function

End Module
