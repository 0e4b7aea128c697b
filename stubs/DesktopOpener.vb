' Stand-in for the Windows shell's "open" (Process.Start on a document or web address). Mono 6.8
' tries to run the file itself and never reaches the desktop's opener, so this hands the file or
' address to xdg-open. As with the shell, a missing file or a missing opener throws.
Friend Module DesktopOpener
    Public Function Start(ByVal target As String) As System.Diagnostics.Process
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return System.Diagnostics.Process.Start(target)
        If Not target.Contains("://") AndAlso Not IO.File.Exists(target) Then Throw New IO.FileNotFoundException("The file is not there.", target)
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
    End Function
End Module
