' Stand-in for the programs that this machine lacks and the code starts: the updater (Shell
' "Launcher.exe"), the Windows shell that opens the download page (Shell "cmd /c start <page>") and
' the desktop's web browser (Process.Start <site>, through xdg-open). The README's start command
' puts it on the PATH under each of those names. It opens nothing: it adds a line to the log file
' that OPENER_LOG names, with the name it was started under and what it was asked to open.
Module Opener
    Sub Main(ByVal args As String())
        Dim name = IO.Path.GetFileName(Environment.GetCommandLineArgs()(0))
        IO.File.AppendAllText(Environment.GetEnvironmentVariable("OPENER_LOG"), DateTime.Now.ToString("s") & " " & name & " " & String.Join(" ", args) & vbLf)
    End Sub
End Module
