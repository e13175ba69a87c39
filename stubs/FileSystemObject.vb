' Stand-in for the COM class Scripting.FileSystemObject, which this host does not have: compiled into
' the program so that CreateObject("Scripting.FileSystemObject") makes it. Only the members that the
' program calls, on this host's paths (the Windows "\" made "/").
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function FolderExists(ByVal folderSpec As String) As Boolean
        Return Directory.Exists(folderSpec.Replace("\", "/"))
    End Function

    ''' <summary>Makes one level: the parent folder must exist, and the folder must not.</summary>
    Public Sub CreateFolder(ByVal folderSpec As String)
        Dim folder = folderSpec.Replace("\", "/").TrimEnd("/"c)
        If Not Directory.Exists(Path.GetDirectoryName(folder)) Then Throw New DirectoryNotFoundException("Path not found: " & folderSpec)
        If Directory.Exists(folder) Then Throw New IOException("File already exists: " & folderSpec)
        Directory.CreateDirectory(folder)
    End Sub

End Class
