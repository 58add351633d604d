' Stand-in for the Windows Shell's automation types (Shell32), reached through COM on Windows.
' Only the members that resolving a shortcut calls are declared, so that the program builds;
' COM activation can't run under Mono, so nothing implements them.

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
