Imports System
Imports System.IO
Imports System.Security.AccessControl

Public Class Permission

    Public Shared Sub PreventDelete(FilePath1 As String)
        '' Windows file permissions only; Mono elsewhere has none to set
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub

        '' Block file delete permission
        Dim MyUserName1 As String = "Everyone"
        Dim MyFileToHide1 As New FileInfo(FilePath1)
        Dim FSecurity1 As New FileSecurity()
        FSecurity1.AddAccessRule(New FileSystemAccessRule(MyUserName1, FileSystemRights.Delete, AccessControlType.Deny))
        MyFileToHide1.SetAccessControl(FSecurity1)

        '' Do the same for the Users group
        Dim MyUserName2 As String = "Users"
        FSecurity1.AddAccessRule(New FileSystemAccessRule(MyUserName2, FileSystemRights.Delete, AccessControlType.Deny))
        MyFileToHide1.SetAccessControl(FSecurity1)

    End Sub
    Public Shared Sub AllowDelete(FilePath1 As String)
        '' Windows file permissions only; Mono elsewhere has none to set
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub

        '' Allow file delete permission
        Dim MyUserName1 As String = "Everyone"
        Dim MyFileToHide1 As New FileInfo(FilePath1)
        Dim FSecurity1 As New FileSecurity()
        FSecurity1.AddAccessRule(New FileSystemAccessRule(MyUserName1, FileSystemRights.Delete, AccessControlType.Allow))
        MyFileToHide1.SetAccessControl(FSecurity1)

        '' Do the same for the Users group
        Dim MyUserName2 As String = "Users"
        FSecurity1.AddAccessRule(New FileSystemAccessRule(MyUserName2, FileSystemRights.Delete, AccessControlType.Allow))
        MyFileToHide1.SetAccessControl(FSecurity1)

    End Sub
End Class
