' Stand-in for System.Diagnostics.Process.Start(fileName) with a document or a URL. On Windows the
' shell opens it with the program that its type is associated with; Mono here throws a
' Win32Exception for both. The class is in the global namespace, so VB binds the program's
' Process.Start calls to it ahead of the System.Diagnostics import. It hands the document or URL
' to the desktop's opener, xdg-open (Debian's xdg-utils), and returns without waiting, as the
' shell does. Only the member the program calls is here.
Option Strict On
Option Explicit On

Imports System
Imports System.IO

Public NotInheritable Class Process

    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        ' A document's path keeps the program's "\" separators: GetFullPath gives it in "/" form.
        If fileName.IndexOf("://", StringComparison.Ordinal) < 0 Then fileName = Path.GetFullPath(fileName)
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function

End Class
