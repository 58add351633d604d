' Manages two list views on the main form: a hide list of programs and a show list of single
' windows. A dropped or picked path has its shortcut resolved and is checked for an .exe
' extension, existence and duplicates. Its icon is then stored in an image list keyed by its file
' name, and a row is added. RefreshMyList then rebuilds the shared ProcessesToHide and hWndsToShow
' collections from the rows and saves the hide list as a comma-joined string of full paths.
' Loading replays each saved path through AddProgramToMyList.
Imports System.IO

Module mod_HideListFunctions

    Public Sub AddProgramToMyList(ByVal DroppedItem As String)

        Dim lvi(5) As String

        ' Shortcuts are resolved before the extension test, so a shortcut to a program is accepted
        ' while a shortcut to anything else fails the .exe check below.
        If UCase(Right(DroppedItem, 4)) = ".LNK" Then
            DroppedItem = ProcessLNKFile(DroppedItem)
        End If

        If UCase(Right(DroppedItem, 4)) <> ".EXE" Then Exit Sub

        If System.IO.File.Exists(DroppedItem) Then
            ' The duplicate test matches on Tag, which holds the full path, so the same file name
            ' in two folders gives two rows.
            If TestDuplicate(DroppedItem, frmMain.lvMyList) = False Then
                ExtractAssociatedIconEx(DroppedItem, ShortPath(DroppedItem, False), frmMain.ImageList1, frmMain.P1)
                lvi(0) = ShortPath(DroppedItem, True)
                lvi(1) = GetPublisherNameFromExe(GetCleanPath(DroppedItem))
                lvi(2) = IsProgramRunning(DroppedItem)
                lvi(3) = IsProgramHidden(DroppedItem)
                ' The columns are name, publisher, running, hidden, description and full path;
                ' RefreshMyList rewrites columns 2 and 3 by index, so this order must be kept.
                lvi(4) = "All " & ShortPath(DroppedItem, True) & " windows will be hidden"
                lvi(5) = DroppedItem
                Dim lstView As New ListViewItem(lvi, ShortPath(DroppedItem, False))
                lstView.Tag = DroppedItem
                lstView.ToolTipText = DroppedItem
                frmMain.lvMyList.Items.Add(lstView)
            End If
        End If

        ' This runs even when nothing was added, so ProcessesToHide and the saved setting are
        ' rebuilt on every call.
        RefreshMyList()

    End Sub

    Public Sub AddhWndToMyShowList(ByVal thehWnd As IntPtr, ByVal ProcessName As String, ByVal ExePath As String, ByVal WindowTitle As String)

        Dim lvi(5) As String

        If System.IO.File.Exists(ExePath) Then
            Application.DoEvents()
            If TestDuplicate(thehWnd, frmMain.lvMyShowList) = False Then
                ExtractAssociatedIconEx(ExePath, ShortPath(ExePath, False), frmMain.ImageList2, frmMain.P2)
                lvi(0) = WindowTitle
                lvi(1) = IsProgramHidden(ExePath)
                lvi(2) = ShortPath(ExePath, True)
                lvi(3) = "This " & ProcessName & " window will be shown"
                lvi(4) = ExePath
                ' The handle is stored here as text, while Tag keeps the IntPtr itself for
                ' hWndsToShow and the duplicate test.
                lvi(5) = thehWnd
                Dim lstView As New ListViewItem(lvi, ShortPath(ExePath, False))
                lstView.Tag = thehWnd
                lstView.ToolTipText = ExePath
                frmMain.lvMyShowList.Items.Add(lstView)

                If My.Settings.Balloons = True Then SetBalloonTip("Window Added to My Show List", ProcessName & ": " & WindowTitle & " has been added to My Show List", ToolTipIcon.Info)

            End If
        End If

        RefreshMyList()


    End Sub

    Sub RefreshMyList()

        Dim current As ListViewItem
        Dim pathsplit As String

        ' Rebuilt from scratch on each call, so a row removed from the list view stops being
        ' hidden at the next refresh.
        ProcessesToHide.Clear()

        For Each current In frmMain.lvMyList.Items

            current.SubItems.Item(2).Text = IsProgramRunning(current.Tag)

            current.SubItems.Item(3).Text = IsProgramHidden(current.Tag)

            ' For example, with "C:\Apps\Foo.exe" the last separator is at 8 and the length is 15,
            ' so Right keeps "Foo.exe" and Mid keeps "Foo", which is the form that
            ' Process.ProcessName uses.
            pathsplit = Strings.Right(current.Tag, Len(current.Tag) - InStrRev(current.Tag, IO.Path.DirectorySeparatorChar))

            pathsplit = Strings.Mid(pathsplit, 1, Len(pathsplit) - 4)

            ProcessesToHide.Add(pathsplit)

            ' Called once per row inside the loop; each call writes the whole list.
            SaveSettingMyHideList()

        Next


        Dim current2 As ListViewItem

        hWndsToShow.Clear()

        For Each current2 In frmMain.lvMyShowList.Items

            hWndsToShow.Add(current2.Tag)

        Next


    End Sub

    Sub AddProgramFromDialog(ByVal sPath As String, ByVal RedirectInitialDirectory As Boolean)

        'ok here we add the program using a classic file picker via the Open FileDialog

        Dim ofd As New OpenFileDialog
        ofd.Filter = "Programs Text Files (*.exe)|*.exe"

        ' ProcessLNKFile passes True to open the picker in a shortcut's folder when the shortcut
        ' cannot be read.
        If RedirectInitialDirectory = False Then
            ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms)
        Else
            ofd.Title = "Choose Program: Please select this program manually"
            ofd.InitialDirectory = sPath
        End If
        If ofd.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        AddProgramToMyList(ofd.FileName)

    End Sub

    Public Function IsProgramRunning(ByVal spath As String) As String

        'This function tests if a path is an exe and tests if that exe is running

        Dim ExeName As String = Right(spath, Len(spath) - InStrRev(spath, IO.Path.DirectorySeparatorChar))

        ' Drops the last four characters, the ".exe", so the name compares with ProcessName, which
        ' has no extension.
        ExeName = Mid(ExeName, 1, Len(ExeName) - 4)

        For Each myProc As Process In Process.GetProcesses()
            Try
                If myProc.ProcessName = ExeName Then
                    Return "Running"
                End If
            Catch exExited As InvalidOperationException
                ' A process that ended after the list was taken has no name left to compare.
            End Try
        Next


        Return "Not Running"

    End Function

    Public Function IsProgramHidden(ByVal spath As String)

        'For this, I'm going to use another classic VB6 trick
        Dim ExeName As String = Right(spath, Len(spath) - InStrRev(spath, IO.Path.DirectorySeparatorChar))

        ' Same name derivation as IsProgramRunning; the program counts as hidden when any
        ' HiddenHistory value equals its file name without the extension.
        ExeName = Mid(ExeName, 1, Len(ExeName) - 4)

        For Each item In HiddenHistory
            ' Each history entry holds the process name of a window that was hidden.
            If item.Value = ExeName Then
                Return "Hidden"
            End If
        Next

        Return "Not Hidden"

    End Function

    Public Sub SaveSettingMyHideList()

        'this sub saves the programs out as a comma separated list

        Dim FinalString As String = ""


        ' An empty list is stored as Nothing, so LoadSettingMyHideList exits at once on the next
        ' load.
        If frmMain.lvMyList.Items.Count = 0 Then
            My.Settings.MyHideList = Nothing
            My.Settings.Save()
            Exit Sub
        End If

        Dim current As ListViewItem

        For Each current In frmMain.lvMyList.Items

            FinalString = FinalString & current.Tag & ","

        Next

        ' Removes the trailing comma, turning "A,B," into "A,B"; loading splits on commas again.
        FinalString = Strings.Left(FinalString, Len(FinalString) - 1)

        My.Settings.MyHideList = FinalString

        My.Settings.Save()

    End Sub


    Public Sub LoadSettingMyHideList()

        ' The list is cleared and refilled from the setting; AddProgramToMyList skips missing
        ' files and paths that are not .exe, so those entries drop out at the next save.
        frmMain.lvMyList.Items.Clear()

        'ok, this sub takes the saved setting and parses it

        If My.Settings.MyHideList = Nothing Then Exit Sub

        Dim sArray() As String = Split(My.Settings.MyHideList, ",")

        If IsNothing(sArray) Then Exit Sub

        For Each subitem In sArray

            ' Each add calls RefreshMyList, which saves, so the setting is rewritten while
            ' loading.
            AddProgramToMyList(subitem)

        Next

        RefreshMyList()
    End Sub

    Public Function ProcessLNKFile(ByVal LNKPath As String) As String

        ' If sPath is a shortcut, please find the original target location

        'some helpful answers here -
        'http://stackoverflow.com/questions/1260043/get-target-folder-of-lnk-file-created-in-windows-7
        '

        'http://msdn.microsoft.com/en-us/library/windows/desktop/bb774950(v=vs.85).aspx


        Try

            Dim link As Shell32.ShellLinkObject
            Dim shell As Shell32.Shell
            Dim folder As Shell32.Folder
            Dim item As Shell32.FolderItem

            ' The late-bound Shell.Application object gives the shortcut's folder, the item inside
            ' it and its link target.
            shell = CreateObject("Shell.Application")

            LNKPath = Path.GetFullPath(LNKPath)
            folder = shell.NameSpace(Path.GetDirectoryName(LNKPath))
            item = folder.Items().Item(Path.GetFileName(LNKPath))
            link = item.GetLink
            ' With no target path, the .lnk path is returned unchanged and then fails the caller's
            ' .exe check.
            If link.Target.Path IsNot Nothing Then LNKPath = link.Target.Path

        Catch exUnauth As UnauthorizedAccessException

            ' Keeps everything up to and including the last backslash, which is the shortcut's
            ' folder, and opens the picker there. The folder path returned then fails the caller's
            ' .exe check, so only the picker's choice is added.
            LNKPath = Mid(LNKPath, 1, InStrRev(LNKPath, "\"))

            AddProgramFromDialog(LNKPath, True)
        Catch ex As Exception

        End Try

        Return LNKPath

    End Function


    'these functions take the name of the exe and extract the name and the icons

    Public Function TestDuplicate(ByVal ItemToCheck As String, ByVal LV As ListView)

        'this function checks for duplicates. it checks for for process name by substring

        'before calling it, call   Application.DoEvents for it to work

        If LV.Items.Count = 0 Then Return False

        Dim current As ListViewItem

        For i As Integer = 0 To LV.Items.Count - 1
            ' Searches item and subitem text from index i for text starting with ItemToCheck. Tag
            ' is compared exactly below, and trying each start index reaches later partial
            ' matches.
            current = LV.FindItemWithText(ItemToCheck, True, i)


            If Not current Is Nothing Then

                If current.Tag = ItemToCheck Then Return True

            End If
        Next

        Return False
    End Function

    Public Function ShortPath(ByVal path As String, ByVal StripExtension As Boolean) As String

        ' With no separator InStrRev gives 0, so Mid starts at 1 and keeps the whole string.
        path = Strings.Mid(path, InStrRev(path, IO.Path.DirectorySeparatorChar) + 1)

        If StripExtension = True Then
            ' Only ".exe" or ".EXE" are removed, wherever they occur; a mixed case such as ".Exe"
            ' stays.
            path = Strings.Replace(path, ".exe", Nothing)
            path = Strings.Replace(path, ".EXE", Nothing)
        End If

        Return path


    End Function

    Public Function GetCleanPath(ByVal PathToFile As String) As String

        'handles icons but not clean paths. Only call this when you're using a clean path.

        PathToFile = Left(PathToFile, InStr(UCase(PathToFile), ".EXE") + 4)

        ' For "\"C:\b.exe\" -x", ".EXE" is found at 6, so Left keeps 10 characters including the
        ' closing quote, and removing quotes gives C:\b.exe.
        PathToFile = Replace(PathToFile, Chr(34), vbNullString)

        Return PathToFile

    End Function

    Public Function GetPublisherNameFromExe(ByVal PathToFile As String) As String

        Try

            ' A missing file gives Nothing, while a failure while reading version info gives a
            ' single space.
            If System.IO.File.Exists(PathToFile) = False Then Return Nothing

            Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(PathToFile)
            Return myFileVersionInfo.CompanyName.ToString

        Catch ex As Exception

            Return " "

        End Try

    End Function

    Public Sub ExtractAssociatedIconEx(ByVal PathToFile As String, ByVal ProgramName As String, ByVal TheImageList As ImageList, ByVal DefaultImage As PictureBox)

        Try

            PathToFile = Replace(PathToFile, Chr(34), vbNullString)

            ' Cuts at the first comma, so an icon reference like "app.exe,0" becomes "app.exe".
            If InStr(PathToFile, ",") > 0 Then PathToFile = Left(PathToFile, InStr(PathToFile, ",") - 1)

            If File.Exists(PathToFile) = False Then

                ' A missing file gets the form's default picture under the same key, so the row
                ' still shows an image.
                TheImageList.Images.Add(ProgramName, DefaultImage.Image)

                Exit Sub
            End If

            ' Any failure is swallowed, leaving no image stored under that key.
            Dim sysIcon As Icon = Icon.ExtractAssociatedIcon(PathToFile)

            TheImageList.Images.Add(ProgramName, sysIcon)

        Catch ex As Exception

        End Try
    End Sub

End Module
