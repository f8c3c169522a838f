''' <summary>
''' Stand-in for the Windows service manager's ServiceController, built into CcmNotify only off
''' Windows, where there is no service manager to ask. A service counts as installed once it has
''' written the file "service name.pid" in the temp folder, and as running while that file holds the
''' id of a live process.
''' </summary>
Friend Class ServiceController
    Dim msServiceName As String

    Public Sub New(ByVal sServiceName As String)

        msServiceName = sServiceName

    End Sub

    Public ReadOnly Property Status As System.ServiceProcess.ServiceControllerStatus
        Get
            ' As the service manager does, refuse a service that is not installed
            Dim sPidFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), msServiceName & ".pid")
            If Not System.IO.File.Exists(sPidFile) Then Throw New InvalidOperationException("Service " & msServiceName & " is not installed")
            Try
                ' Look up the process named in the pid file; a process that has gone throws
                Using serviceProcess As Process = Process.GetProcessById(CInt(System.IO.File.ReadAllText(sPidFile)))
                    ' Mono may still know a process that has gone, so ask whether it has exited
                    If Not serviceProcess.HasExited Then Return System.ServiceProcess.ServiceControllerStatus.Running
                End Using
            Catch ex As Exception
            End Try
            Return System.ServiceProcess.ServiceControllerStatus.Stopped
        End Get
    End Property

End Class
