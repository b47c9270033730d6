' Stand-in for the Windows service manager (System.ServiceProcess), which Mono leaves
' unimplemented. Services are the keys under HKLM\SYSTEM\CurrentControlSet\Services, as Windows
' keeps them, with their DisplayName; the state of each is kept there in the value "Status".
Imports Microsoft.Win32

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
        Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"
        Private ReadOnly Name As String

        ''' <summary>Takes a service name or a display name, as on Windows.</summary>
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Dim services As New List(Of ServiceController)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                If key IsNot Nothing Then
                    For Each serviceName As String In key.GetSubKeyNames()
                        services.Add(New ServiceController(serviceName))
                    Next
                End If
            End Using
            Return services.ToArray()
        End Function

        ' The service's key, found by name and then by display name; an unknown service throws.
        Private Function OpenService(ByVal writable As Boolean) As RegistryKey
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                If key IsNot Nothing Then
                    For Each serviceName As String In key.GetSubKeyNames()
                        Dim service As RegistryKey = key.OpenSubKey(serviceName, writable)
                        If String.Equals(serviceName, Name, StringComparison.OrdinalIgnoreCase) OrElse
                           String.Equals(CStr(service.GetValue("DisplayName")), Name, StringComparison.OrdinalIgnoreCase) Then Return service
                        service.Close()
                    Next
                End If
            End Using
            Throw New InvalidOperationException("Service " & Name & " was not found on computer '.'.")
        End Function

        Public ReadOnly Property DisplayName As String
            Get
                Using service As RegistryKey = OpenService(False)
                    Return CStr(service.GetValue("DisplayName", Name))
                End Using
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Using service As RegistryKey = OpenService(False)
                    ' Each read goes to the registry, whereas the real ServiceController keeps the
                    ' status it last read until Refresh is called.
                    Return CType(service.GetValue("Status", ServiceControllerStatus.Stopped), ServiceControllerStatus)
                End Using
            End Get
        End Property

        Public ReadOnly Property CanStop As Boolean
            Get
                Return Status = ServiceControllerStatus.Running
            End Get
        End Property

        Public Sub Start()
            ' The status changes to Running at once, with no StartPending, so a WaitForStatus for
            ' Running returns on its first check.
            SetStatus(ServiceControllerStatus.Stopped, ServiceControllerStatus.Running, "An instance of the service is already running.")
        End Sub

        Public Sub [Stop]()
            SetStatus(ServiceControllerStatus.Running, ServiceControllerStatus.Stopped, "The service has not been started.")
        End Sub

        Private Sub SetStatus(ByVal fromStatus As ServiceControllerStatus, ByVal toStatus As ServiceControllerStatus, ByVal refusal As String)
            Using service As RegistryKey = OpenService(True)
                If CType(service.GetValue("Status", ServiceControllerStatus.Stopped), ServiceControllerStatus) <> fromStatus Then
                    Throw New InvalidOperationException("Cannot change the state of service " & Name & ". " & refusal)
                End If
                service.SetValue("Status", CInt(toStatus))
            End Using
        End Sub

        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
            Dim deadline As DateTime = DateTime.UtcNow + timeout
            Do Until Status = desiredStatus
                If DateTime.UtcNow > deadline Then Throw New TimeoutException("Time out has expired and the operation has not been completed.")
                Threading.Thread.Sleep(100)
            Loop
        End Sub
    End Class

End Namespace
