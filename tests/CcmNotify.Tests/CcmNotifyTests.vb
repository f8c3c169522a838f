''' <summary>
''' Drives the real form under an X display, its message loop pumped while its timer ticks, with
''' the device-service stand-in started as its own process where a job needs the service.
''' </summary>
Public Class CcmNotifyTests
    Implements IDisposable

    ReadOnly mStatusLabels As String() = {"lblServiceStatus", "lblErrorStatus", "lblUsbStatus", "lblPowerState",
                                          "lblCcmStatus", "lblInUseStatus", "lblIoStatus"}
    ReadOnly mNotRunningTexts As String() = {"Service Not Running", "Error status unknown", "USB status unknown",
                                             "Power state unknown", "CCM status unknown", "Not In Use", "I/O Not Active"}
    ReadOnly mForm As New Global.CcmNotify.CcmNotify()
    Dim mService As Process

    Public Sub New()

        ' Show the form as the program does; its paint hides it again
        mForm.Show()

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose

        ' Stop the stand-in and close the form, which removes the tray icon
        StopService()
        mForm.Close()

    End Sub

    ' Starts the stand-in in the given state and waits until the form reaches it
    Private Sub StartService(ByVal sState As String)

        ' Run the stand-in with mono, its standard input kept for state lines
        Dim startInfo As New ProcessStartInfo("mono", """" & IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(CcmNotifyTests).Assembly.CodeBase).LocalPath), "CcmService.exe") & """ " & sState)
        startInfo.UseShellExecute = False
        startInfo.RedirectStandardInput = True
        mService = Process.Start(startInfo)

        ' Wait until the form shows the service running
        Assert.True(PumpUntil(Function() LabelTexts()(0) = "Service Running"))

    End Sub

    Private Sub StopService()

        If mService IsNot Nothing Then
            mService.Kill()
            mService.WaitForExit()
            mService = Nothing
        End If

    End Sub

    Private Function LabelTexts() As String()

        Return mStatusLabels.Select(Function(sName) mForm.Controls.Find(sName, True)(0).Text).ToArray()

    End Function

    ''' <summary>
    ''' Pumps the message loop until the condition holds or the seconds run out, and returns the
    ''' condition's last value.
    ''' </summary>
    Private Function PumpUntil(ByVal bDone As Func(Of Boolean), Optional ByVal dSeconds As Double = 5) As Boolean

        Dim stopwatch As Stopwatch = Stopwatch.StartNew()
        Do Until bDone() OrElse stopwatch.Elapsed.TotalSeconds > dSeconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return bDone()

    End Function

    ' Sends the stand-in a state line, then waits until the form shows it
    Private Sub SetState(ByVal sState As String, ByVal bDone As Func(Of Boolean))

        mService.StandardInput.WriteLine(sState)
        Assert.True(PumpUntil(bDone), "no update after state " & sState)

    End Sub

    <Fact>
    Public Sub StartsWithoutServiceAndStaysAlive()

        ' With no pid file the service is not installed at all
        IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), "CcmService.pid"))
        PumpUntil(Function() False, 2)

        Assert.False(mForm.IsDisposed)
        Assert.Equal(mNotRunningTexts, LabelTexts())

    End Sub

    <Fact>
    Public Sub ExitClosesFormAndHidesTrayIcon()

        mForm.CcmNotifyIcon.ContextMenuStrip.Items("exitToolStripMenuItem").PerformClick()
        PumpUntil(Function() mForm.IsDisposed, 2)

        Assert.True(mForm.IsDisposed)
        Assert.False(mForm.CcmNotifyIcon.Visible)

    End Sub

    <Fact>
    Public Sub StatusPanelFollowsTheLabelChain()

        StartService("usb power ccm open io")
        Assert.Equal({"Service Running", "No Errors", "USB Connected", "Power On", "CCM Available", "CCM Open",
                      "I/O Active"}, LabelTexts())

        ' USB gone: the links after it show off or unknown
        SetState("power ccm open io", Function() LabelTexts()(2) = "USB Not Connected")
        Assert.Equal({"Service Running", "No Errors", "USB Not Connected", "Power Off", "CCM status unknown",
                      "Not In Use", "I/O Not Active"}, LabelTexts())

        ' Array closed: I/O is not reported
        SetState("usb power ccm io", Function() LabelTexts()(5) = "CCM Closed")
        Assert.Equal("I/O Not Active", LabelTexts()(6))

        ' Error
        SetState("usb power ccm io error", Function() LabelTexts()(1) = "Error Exists")

    End Sub

    <Fact>
    Public Sub BalloonsTellOfArrayUsbAndErrorChanges()

        StartService("usb power ccm")

        SetState("usb power", Function() mForm.CcmNotifyIcon.BalloonTipText = "Array is not detected")
        SetState("power", Function() mForm.CcmNotifyIcon.BalloonTipText = "USB is disconnected")
        SetState("power error", Function() mForm.CcmNotifyIcon.BalloonTipText = "CcmAccess service has encountered an error")
        SetState("power", Function() mForm.CcmNotifyIcon.BalloonTipText = "CcmAccess service errors have cleared")

    End Sub

    <Fact>
    Public Sub ServiceStoppedAndBack()

        StartService("usb power ccm")

        ' After a steady reply, without the notification bit, killing the stand-in turns the
        ' panel to not running, the rest unknown
        PumpUntil(Function() False, 1.5)
        StopService()
        Assert.True(PumpUntil(Function() LabelTexts()(0) = "Service Not Running"))
        Assert.Equal(mNotRunningTexts, LabelTexts())
        Assert.Equal("CcmAccess service has been stopped", mForm.CcmNotifyIcon.BalloonTipText)

        ' The form reconnects by itself
        StartService("usb power ccm")

    End Sub

    <Fact>
    Public Sub ShowStatusShowsAndHidesThePanel()

        Dim showStatusItem As ToolStripItem = mForm.CcmNotifyIcon.ContextMenuStrip.Items("showStatusToolStripMenuItem")
        PumpUntil(Function() Not mForm.Visible, 2)

        showStatusItem.PerformClick()
        Assert.True(PumpUntil(Function() mForm.Visible, 2))

        showStatusItem.PerformClick()
        Assert.True(PumpUntil(Function() Not mForm.Visible, 2))

    End Sub

End Class
