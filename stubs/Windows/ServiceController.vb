' Stand-in for the Windows service control manager (Mono's ServiceController throws
' NotImplementedException here). Its database is the key the program already reads,
' HKLM\SYSTEM\CurrentControlSet\Services: a service is a subkey with a DisplayName and a Win32
' service Type, and its status is kept there in the value Status, so that every controller and
' process sees the same state. It fails as Windows does, with InvalidOperationException.
Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Inherits ComponentModel.Component

        Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"
        ' Type bits of a Win32 service, own process or shared; drivers have neither.
        Private Const Win32Service As Integer = &H30
        Private Const Disabled As Integer = 4

        Private ReadOnly name As String

        Public Sub New(ByVal name As String)
            Me.name = name
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Dim found As New List(Of ServiceController)
            Using services As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                If services Is Nothing Then Return found.ToArray()
                For Each subName As String In services.GetSubKeyNames()
                    Using key As RegistryKey = services.OpenSubKey(subName)
                        If key.GetValue("DisplayName") IsNot Nothing AndAlso (CInt(key.GetValue("Type", 0)) And Win32Service) <> 0 Then
                            found.Add(New ServiceController(subName))
                        End If
                    End Using
                Next
            End Using
            Return found.ToArray()
        End Function

        ''' <summary>
        ''' Opens the service's key; a name is a service name or else a display name, as on Windows.
        ''' </summary>
        Private Function Open(Optional ByVal writable As Boolean = False) As RegistryKey
            Using services As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                If services IsNot Nothing Then
                    Dim key As RegistryKey = services.OpenSubKey(name, writable)
                    If key IsNot Nothing Then Return key
                    For Each subName As String In services.GetSubKeyNames()
                        key = services.OpenSubKey(subName, writable)
                        If String.Equals(CStr(key.GetValue("DisplayName")), name, StringComparison.OrdinalIgnoreCase) Then Return key
                        key.Close()
                    Next
                End If
            End Using
            Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
        End Function

        ''' <summary>
        ''' Mono shares one store entry among the open keys of a service and empties it when one of
        ''' them closes, so a key is opened for each read or write and closed at once.
        ''' </summary>
        Friend Function Read(ByVal valueName As String, ByVal fallback As Object) As Object
            Using key As RegistryKey = Open()
                Return key.GetValue(valueName, fallback)
            End Using
        End Function

        Public ReadOnly Property ServiceName As String
            Get
                Using key As RegistryKey = Open()
                    Return key.Name.Substring(key.Name.LastIndexOf("\") + 1)
                End Using
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return CStr(Read("DisplayName", name))
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Return CType(CInt(Read("Status", ServiceControllerStatus.Stopped)), ServiceControllerStatus)
            End Get
        End Property

        Public ReadOnly Property CanStop As Boolean
            Get
                Return Status = ServiceControllerStatus.Running
            End Get
        End Property

        Private Sub SetStatus(ByVal value As ServiceControllerStatus)
            Using key As RegistryKey = Open(True)
                key.SetValue("Status", CInt(value), RegistryValueKind.DWord)
            End Using
        End Sub

        ''' <summary>
        ''' Starts the services this one depends on first, as the service control manager does.
        ''' </summary>
        Public Sub Start()
            If CInt(Read("Start", 3)) = Disabled Then
                Throw New InvalidOperationException("Cannot start service " & name & " on computer '.'. The service cannot be started because it is disabled.")
            End If
            If Status <> ServiceControllerStatus.Stopped Then
                Throw New InvalidOperationException("Cannot start service " & name & " on computer '.'. An instance of the service is already running.")
            End If
            For Each dependency As String In CType(Read("DependOnService", New String() {}), String())
                Dim required As New ServiceController(dependency)
                If required.Status = ServiceControllerStatus.Stopped Then required.Start()
            Next
            SetStatus(ServiceControllerStatus.Running)
        End Sub

        ''' <summary>
        ''' Stops the running services that depend on this one first, as the service control manager does.
        ''' </summary>
        Public Sub [Stop]()
            If Status <> ServiceControllerStatus.Running Then
                Throw New InvalidOperationException("Cannot stop " & name & " service on computer '.'. The service has not been started.")
            End If
            Dim own As String = ServiceName
            For Each dependent As ServiceController In GetServices()
                Dim needs As String() = CType(dependent.Read("DependOnService", New String() {}), String())
                If dependent.Status = ServiceControllerStatus.Running AndAlso
                   Array.Exists(needs, Function(n) String.Equals(n, own, StringComparison.OrdinalIgnoreCase)) Then
                    dependent.Stop()
                End If
            Next
            SetStatus(ServiceControllerStatus.Stopped)
        End Sub

        ''' <summary>
        ''' Returns once the service has the status, or throws TimeoutException when the time runs out first.
        ''' </summary>
        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
            Dim deadline As Date = Date.UtcNow + timeout
            While Status <> desiredStatus
                If Date.UtcNow >= deadline Then Throw New TimeoutException("Service " & name & " did not reach the status " & desiredStatus.ToString() & " in time.")
                Threading.Thread.Sleep(250)
            End While
        End Sub
    End Class

    Public Class TimeoutException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
