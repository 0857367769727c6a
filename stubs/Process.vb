' STAND-IN for the Windows shell behind Process.Start(String): under this Mono (since 6.6),
' Process.Start with a web address, a mailto: address or a document throws and opens nothing. The
' program's unqualified Process.Start calls resolve to this class in the root namespace before the
' imported System.Diagnostics. It hands the address or file to the desktop's opener xdg-open, as
' the shell hands it to the browser, mail program or player. Like the shell, it takes an address
' that names no file and has no scheme (www.…) as a web address.
Friend Class Process

    Public Shared Function Start(ByVal fileName As String) As Global.System.Diagnostics.Process
        If IO.File.Exists(fileName) Then
            fileName = fileName.Replace("\"c, IO.Path.DirectorySeparatorChar)
        ElseIf Not fileName.Contains(":") Then
            fileName = "http://" & fileName
        End If
        Dim öffner As New Global.System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """")
        öffner.UseShellExecute = False
        Return Global.System.Diagnostics.Process.Start(öffner)
    End Function

End Class
