''' <summary>
''' Stand-in for the Windows service manager's ServiceController, built into CcmNotify only off
''' Windows, where there is no service manager to ask. A service counts as running while the file
''' "service name.pid" in the temp folder holds the id of a live process.
''' </summary>
Friend Class ServiceController
    Dim msServiceName As String

    Public Sub New(ByVal sServiceName As String)

        msServiceName = sServiceName

    End Sub

    Public ReadOnly Property Status As System.ServiceProcess.ServiceControllerStatus
        Get
            Try
                ' Look up the process named in the pid file; a missing file or process throws
                Dim sPidFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), msServiceName & ".pid")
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
