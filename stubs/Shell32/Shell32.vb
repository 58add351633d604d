' Stand-in for the Windows Shell's automation types (Shell32), made on Windows through COM as
' Shell.Application; here Visual Basic's CreateObject finds ShellApplication by its ProgId.
' Only the members that resolving a shortcut calls are here: a folder's item, read as a shell
' link (.lnk), gives the local path that the link holds. A file that is no shell link, or one
' that holds no local path, throws.

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Public Interface Shell
    Function [NameSpace](ByVal vDir As Object) As Folder
End Interface

Public Interface Folder
    Function Items() As FolderItems
End Interface

Public Interface FolderItems
    Function Item(ByVal index As Object) As FolderItem
End Interface

Public Interface FolderItem
    ReadOnly Property GetLink As Object
    ReadOnly Property Path As String
End Interface

Public Interface ShellLinkObject
    ReadOnly Property Target As FolderItem
End Interface

<ProgId("Shell.Application")>
Public Class ShellApplication
    Implements Shell

    Public Function [NameSpace](ByVal vDir As Object) As Folder Implements Shell.NameSpace
        Return New ShellFolder(CStr(vDir))
    End Function
End Class

Public Class ShellFolder
    Implements Folder, FolderItems

    Private ReadOnly folderPath As String

    Public Sub New(ByVal folderPath As String)
        Me.folderPath = folderPath
    End Sub

    Public Function Items() As FolderItems Implements Folder.Items
        Return Me
    End Function

    Public Function Item(ByVal index As Object) As FolderItem Implements FolderItems.Item
        Return New ShellFolderItem(System.IO.Path.Combine(folderPath, CStr(index)))
    End Function
End Class

Public Class ShellFolderItem
    Implements FolderItem

    Private ReadOnly itemPath As String

    Public Sub New(ByVal itemPath As String)
        Me.itemPath = itemPath
    End Sub

    Public ReadOnly Property Path As String Implements FolderItem.Path
        Get
            Return itemPath
        End Get
    End Property

    ' The item read as a shell link: the header (0x4C bytes, LinkFlags at 0x14), the target's ID
    ' list when HasLinkTargetIDList (0x1) is set, then LinkInfo when HasLinkInfo (0x2) is set. With
    ' VolumeIDAndLocalBasePath (0x1) in its flags, the target is the string at LocalBasePathOffset
    ' followed by the one at CommonPathSuffixOffset, both counted from the start of LinkInfo.
    Public ReadOnly Property GetLink As Object Implements FolderItem.GetLink
        Get
            Dim link As Byte() = File.ReadAllBytes(itemPath)
            If link.Length < &H4C OrElse BitConverter.ToInt32(link, 0) <> &H4C Then Throw New InvalidDataException(itemPath & " is no shell link")
            Dim flags As Integer = BitConverter.ToInt32(link, &H14)
            Dim linkInfo As Integer = &H4C
            If (flags And &H1) <> 0 Then linkInfo += 2 + BitConverter.ToUInt16(link, linkInfo)
            If (flags And &H2) = 0 OrElse (BitConverter.ToInt32(link, linkInfo + 8) And &H1) = 0 Then Throw New InvalidDataException(itemPath & " holds no local path")
            Return New ShellLink(New ShellFolderItem(ReadString(link, linkInfo + BitConverter.ToInt32(link, linkInfo + &H10)) &
                                                     ReadString(link, linkInfo + BitConverter.ToInt32(link, linkInfo + &H18))))
        End Get
    End Property

    Private Shared Function ReadString(ByVal link As Byte(), ByVal start As Integer) As String
        Return Encoding.Default.GetString(link, start, Array.IndexOf(link, CByte(0), start) - start)
    End Function
End Class

Public Class ShellLink
    Implements ShellLinkObject

    Private ReadOnly linkTarget As FolderItem

    Public Sub New(ByVal linkTarget As FolderItem)
        Me.linkTarget = linkTarget
    End Sub

    Public ReadOnly Property Target As FolderItem Implements ShellLinkObject.Target
        Get
            Return linkTarget
        End Get
    End Property
End Class
