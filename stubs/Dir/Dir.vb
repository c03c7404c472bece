' Stand-in for Visual Basic's Dir function (Microsoft.VisualBasic.FileSystem.Dir). On Windows Dir
' matches names without regard to case; Mono's Dir matches them case-sensitively, so "*.jpg"
' misses the DSC_0001.JPG that cameras write. This Dir matches the name part without regard to
' case, as Windows does, and hands back names as the folder holds them. The module is in the
' global namespace, so VB binds the program's Dir calls to it ahead of the Microsoft.VisualBasic
' import. Only the forms the program calls are here: a path whose name part may hold the
' wildcards * and ?, with optional attributes (FileAttribute.Directory finds folders as well as
' files), and Dir() to go on with the last search.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic

Public Module WindowsDir

    ' Each thread has its own search, as with Visual Basic's Dir: the preview panels search
    ' their folders on background threads.
    <ThreadStatic> Private m_Matches As Queue(Of String)

    Public Function Dir(ByVal PathName As String, Optional ByVal Attributes As FileAttribute = FileAttribute.Normal) As String
        m_Matches = New Queue(Of String)
        Dim full As String = PathName.Replace("\"c, "/"c)
        Dim slash As Integer = full.LastIndexOf("/"c)
        Dim folder As String = If(slash < 0, ".", full.Substring(0, slash + 1))
        Dim name As String = full.Substring(slash + 1)
        ' As on Windows, "*.*" also matches names without an extension.
        If name = "*.*" Then name = "*"
        Dim pattern As String = "^" & Regex.Escape(name).Replace("\*", ".*").Replace("\?", ".") & "$"
        If Directory.Exists(folder) Then
            Dim entries As String() = If((Attributes And FileAttribute.Directory) = 0, Directory.GetFiles(folder), Directory.GetFileSystemEntries(folder))
            For Each entry As String In entries
                If Regex.IsMatch(Path.GetFileName(entry), pattern, RegexOptions.IgnoreCase) Then m_Matches.Enqueue(Path.GetFileName(entry))
            Next
        End If
        Return Dir()
    End Function

    Public Function Dir() As String
        If m_Matches Is Nothing OrElse m_Matches.Count = 0 Then Return ""
        Return m_Matches.Dequeue()
    End Function

End Module
