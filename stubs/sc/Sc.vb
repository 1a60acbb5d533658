' Stand-in for Windows' sc.exe, run by Mono: "sc config <service> start= auto|demand|disabled|delayed-auto"
' writes Start (2, 3, 4, 2) and DelayedAutoStart (0, 0, 0, 1) of that service in the service-manager
' stand-in's store, HKLM\SYSTEM\CurrentControlSet\Services. An unknown service or a bad command line
' writes nothing and exits with sc's error code.
Module Sc
    Private Const InvalidCommandLine As Integer = 1639
    Private Const ServiceDoesNotExist As Integer = 1060

    Function Main(ByVal args As String()) As Integer
        Dim start As Integer
        Dim delayed As Integer = 0
        If args.Length <> 4 OrElse args(0) <> "config" OrElse args(2) <> "start=" Then Return Usage()
        Select Case args(3)
            Case "auto" : start = 2
            Case "delayed-auto" : start = 2 : delayed = 1
            Case "demand" : start = 3
            Case "disabled" : start = 4
            Case Else : Return Usage()
        End Select
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & args(1), True)
            If key Is Nothing Then
                Console.WriteLine("[SC] OpenService FAILED " & ServiceDoesNotExist & ":" & Environment.NewLine & Environment.NewLine & "The specified service does not exist as an installed service.")
                Return ServiceDoesNotExist
            End If
            key.SetValue("Start", start, RegistryValueKind.DWord)
            key.SetValue("DelayedAutoStart", delayed, RegistryValueKind.DWord)
        End Using
        Console.WriteLine("[SC] ChangeServiceConfig SUCCESS")
        Return 0
    End Function

    Private Function Usage() As Integer
        Console.WriteLine("USAGE:" & Environment.NewLine & "        sc config [service name] start= <auto|demand|disabled|delayed-auto>")
        Return InvalidCommandLine
    End Function
End Module
