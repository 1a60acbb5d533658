' Stand-in for Interaction.Shell where Mono fails: Mono parses the command line as a Unix shell
' does, so the backslashes of a Windows path (StartupPath & "\MzUltimateToolsUpdater.exe") are
' dropped and no program starts. Backslashes become the system's directory separator, and the
' command is handed on to Interaction.Shell.
Public Module ShellCommand
    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Return Interaction.Shell(PathName.Replace("\"c, IO.Path.DirectorySeparatorChar), Style, Wait, Timeout)
    End Function
End Module
