''' <summary>
''' Stand-in for CcmService, the Windows service that owns the USB array, a device that is not
''' rebuilt here. It answers the notification pipe with a status word made from the device state,
''' named by the words usb, ccm, power, open, io and error: the starting state as its arguments,
''' then one line on standard input for each new state (an empty line: none). It runs until it is
''' stopped with Ctrl+C or kill.
''' </summary>
Module CcmService
    ReadOnly mConditionBits As New Dictionary(Of String, UInteger) From {
        {"usb", &H1UI}, {"ccm", &H2UI}, {"power", &H4UI}, {"open", &H20UI}, {"io", &H40UI}, {"error", &H8000UI}}
    Dim mdwDeviceStatus As UInteger

    Sub Main(ByVal args As String())

        ' Write the process id where the service-manager stand-in looks for it
        System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CcmService.pid"),
                                    Process.GetCurrentProcess().Id.ToString())

        ' Take the starting state from the arguments
        SetDeviceStatus(args)

        ' Serve the pipe on its own thread
        Dim pipeThread As New System.Threading.Thread(AddressOf ServePipe)
        pipeThread.Start()

        ' Each line on standard input names the conditions that now hold
        Dim sLine As String = Console.ReadLine()
        Do While sLine IsNot Nothing
            SetDeviceStatus(sLine.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
            sLine = Console.ReadLine()
        Loop

        ' Go on serving once standard input ends
        pipeThread.Join()

    End Sub

    Private Sub SetDeviceStatus(ByVal sConditions As String())

        Dim dwStatus As UInteger = 0

        ' Add the bit of each condition; an unknown word changes nothing
        For Each sCondition As String In sConditions
            If Not mConditionBits.ContainsKey(sCondition) Then
                Console.Error.WriteLine("Unknown condition: " & sCondition)
                Exit Sub
            End If
            dwStatus = dwStatus Or mConditionBits(sCondition)
        Next

        mdwDeviceStatus = dwStatus

    End Sub

    Private Sub ServePipe()

        Do
            ' Wait for the next client, one at a time
            Using pipe As New System.IO.Pipes.NamedPipeServerStream("\\.\CcmAccessPipe_Notification",
                                                                    System.IO.Pipes.PipeDirection.InOut, 1)
                pipe.WaitForConnection()
                Dim reader As New System.IO.BinaryReader(pipe)
                Dim writer As New System.IO.BinaryWriter(pipe)
                ' No state has this value, so the first reply of a connection carries the notification bit
                Dim dwLastStatus As UInteger = &HFFFFFFFFUI

                Try
                    ' Answer each command 0 with the present state, until the client goes away
                    Do
                        If reader.ReadUInt32() = 0 Then
                            Dim dwStatus As UInteger = mdwDeviceStatus
                            ' Set the notification bit when the word differs from the last one sent
                            If dwStatus <> dwLastStatus Then
                                writer.Write(dwStatus Or &H4000UI)
                            Else
                                writer.Write(dwStatus)
                            End If
                            writer.Flush()
                            dwLastStatus = dwStatus
                        End If
                    Loop
                Catch ex As System.IO.IOException
                End Try
            End Using
        Loop

    End Sub

End Module
