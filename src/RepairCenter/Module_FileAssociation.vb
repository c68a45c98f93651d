Imports Microsoft.Win32

Namespace RepairCenter
Module Module_FileAssociation
    ''' <summary>
    ''' The core file types that malware breaks, each with its file type under HKCR and the command
    ''' that opens it (Nothing for shortcuts, which Windows opens through their target).
    ''' </summary>
    Public ReadOnly FileAssociations As (Extension As String, FileType As String, OpenCommand As String)() = {
        (".exe", "exefile", """%1"" %*"),
        (".com", "comfile", """%1"" %*"),
        (".bat", "batfile", """%1"" %*"),
        (".cmd", "cmdfile", """%1"" %*"),
        (".lnk", "lnkfile", Nothing),
        (".reg", "regfile", "regedit.exe ""%1"""),
        (".txt", "txtfile", "%SystemRoot%\system32\NOTEPAD.EXE %1")}

    ''' <summary>
    ''' Restores the default association of one file type and deletes the user's own choice, which
    ''' would otherwise still override it.
    ''' </summary>
    Public Sub RestoreFileAssociation(ByVal association As (Extension As String, FileType As String, OpenCommand As String))
        Registry.ClassesRoot.CreateSubKey(association.Extension).SetValue("", association.FileType)
        If association.OpenCommand Is Nothing Then
            Registry.ClassesRoot.CreateSubKey(association.FileType).SetValue("IsShortcut", "")
        Else
            Registry.ClassesRoot.CreateSubKey(association.FileType & "\shell\open\command").SetValue("", association.OpenCommand, RegistryValueKind.ExpandString)
        End If
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & association.Extension & "\UserChoice", False)
    End Sub
End Module
End Namespace
