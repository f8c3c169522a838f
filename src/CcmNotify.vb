Imports System.IO.Pipes
Imports System.Windows.Forms
Imports System.ServiceProcess

''' <summary>
''' Tray form that polls the device service over a named pipe once a second and keeps one status
''' word, mdwStatus, from which every label and balloon is derived.
''' </summary>
Public Class CcmNotify
    Dim mPipe As NamedPipeClientStream
    Dim mReader As System.IO.BinaryReader
    Dim mWriter As System.IO.BinaryWriter
    Dim mService As ServiceController
    Dim mbServiceRunning As Boolean
    Dim mdwStatus As UInteger
    Dim mdwLastStatus As UInteger
	Dim mbShowPanel As Boolean
	Dim mbCcmAvail As Boolean
	Dim mbUsbConnected As Boolean
	Dim mbServiceAvail As Boolean
	Dim mbServiceError As Boolean

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only the first argument is checked, case-insensitively.
            If My.Application.CommandLineArgs.Item(0).ToLower = "-panel" Then
                mbShowPanel = True
            End If
        End If

        CcmNotifyIcon.Icon = Icon
        CcmNotifyIcon.BalloonTipTitle = "SIG Array Status"
		CcmNotifyIcon.Text = "SIG Array Status"
		mdwStatus = &H80000000UI
        mdwLastStatus = &H80000000UI
        mPipe = Nothing
		' These start as if all is well, so a first good read with the array found, USB connected
		' and no error shows no balloon.
		mbCcmAvail = True
		mbUsbConnected = True
		mbServiceAvail = True
		mbServiceError = False
        mbServiceRunning = False
        ' Starting at 0 makes the forced update below show the service as not running and the rest
        ' as unknown.
        mdwStatus = 0

        ' Update status labels
        UpdateStatusDisplay(True)

        ' For some reason, this form has its width increased on exit from the visual designer (increased by 1).
        ' This results in the form displaying a horizontal scroll, which looks town. Reduce the size of the form
        ' here to prevent the horizomtal scroll bar from appearing.
        Width = Width - 1

        ' Keeps the menu tick in step with the -panel switch.
        showStatusToolStripMenuItem.Checked = mbShowPanel

    End Sub


    ' Form closing code


    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Close notifiation pipe
        CloseNotifyPipe()

        ' Remove the tray icon
        CcmNotifyIcon.Visible = False

    End Sub

    Private Sub CloseNotifyPipe()

        If mReader IsNot Nothing Then mReader.Close()
        If mWriter IsNot Nothing Then mWriter.Close()
        If mPipe IsNot Nothing Then mPipe.Close()
        mPipe = Nothing
        mReader = Nothing
        mWriter = Nothing

    End Sub

    Private Sub OpenNotifyPipe()

        ' Create and connect pipe
        mPipe = New NamedPipeClientStream("\\.\CcmAccessPipe_Notification")
        ' Waits at most 100 ms so a missing server does not hold up the one-second tick. A timeout
        ' throws and lands in the caller's Catch.
        mPipe.Connect(100)

        ' If connected then set up reader and writer
        If mPipe.IsConnected() Then
            mReader = New System.IO.BinaryReader(mPipe)
            mWriter = New System.IO.BinaryWriter(mPipe)
        Else
            CloseNotifyPipe()
        End If

    End Sub


    ' Query Status


    Private Sub QueryStatus()

        Dim dwStatus As UInteger

		' Open pipe if it is not already open
		Try
			' The pipe is kept open across ticks and reopened only after a failure closed it.
			If mPipe Is Nothing Then

				' Re-establish pipe
				OpenNotifyPipe()

				' Exit without updating the mdwStatus value if the serverv is not running
                If mPipe Is Nothing Then

                    ' mdwStatus is left as it was, so the timer sees no change and neither redraws
                    ' nor shows a balloon.
                    Exit Sub

                End If

            End If

			' Request and receive updated status
            RequestStatus()
            ReceiveStatus(dwStatus)
            ' Bit &H40000000 is set here on every successful read, so ServicePresent means "the
            ' last query got an answer" whatever the service itself sent.
            mdwStatus = dwStatus Or &H40000000UI

        Catch ex As SystemException

            ' Ignore pipe errors, just set service error and notify state if service is not running
            mService = New ServiceController("CcmService")
			' Dropping the pipe makes the next tick reconnect from scratch.
			CloseNotifyPipe()

            ' A service that is not installed throws here, and counts as not running
            Dim serviceStatus As ServiceControllerStatus = ServiceControllerStatus.Stopped
            Try
                serviceStatus = mService.Status
            Catch exStatus As InvalidOperationException
            End Try

            If serviceStatus <> ServiceControllerStatus.Running Then

                ' Only the service-present bit is cleared, and only if the service is not running.
                ' The other bits keep their last read values. If the service is still running, the
                ' word is unchanged and the tick shows nothing new.
                mdwStatus = mdwStatus And Not &H40000000UI

			End If

        End Try

	End Sub

    ''' <summary>
    ''' ReadUInt32 blocks the UI thread until four bytes arrive or the pipe fails.
    ''' </summary>
    Private Sub ReceiveStatus(ByRef dwStatus As System.UInt32)

        ' Read status data from pipe
        dwStatus = mReader.ReadUInt32()

    End Sub

    ''' <summary>
    ''' After a failed read, this bit keeps the value from the last successful read.
    ''' </summary>
    Private Function NotificationValid() As Boolean

        ' Check if notification bit is set in status data
        NotificationValid = ((mdwStatus And &H4000UI) <> 0)

    End Function

    Private Function ErrorsExist() As Boolean

        ' Check if error out bit is set in status data
        ErrorsExist = ((mdwStatus And &H8000UI) <> 0)

    End Function

    Private Function ServicePresent() As Boolean

        ' Check if service running bit is set in status data
        ServicePresent = ((mdwStatus And &H40000000UI) <> 0)

    End Function

    Private Function UsbConnected() As Boolean

		' Check if USB connected bit is set in status data
		UsbConnected = ((mdwStatus And &H1UI) <> 0)

	End Function

	Private Function PowerOn() As Boolean

		' Check if power on bit is set in status data
		PowerOn = ((mdwStatus And &H4UI) <> 0)

	End Function

    Private Function CcmAvailable() As Boolean

        ' Check if CCM available bit is set in status data
        CcmAvailable = ((mdwStatus And &H2UI) <> 0)

    End Function

    Private Function IoActive() As Boolean

        ' Check if I/O active bit is set in status data
        IoActive = ((mdwStatus And &H40UI) <> 0)

    End Function

    Private Function InUse() As Boolean

        ' Check if Ccm open bit is set in status data
        InUse = ((mdwStatus And &H20UI) <> 0)

    End Function


    ' Update status values


    Private Sub UpdateErrorStatus()

        ' Labels form a chain: service, USB, power, array, open, I/O. Each one shows silver or a
        ' neutral text when an earlier link is off.
        If (ServicePresent() = False) Then
			lblErrorStatus.Text = "Error status unknown"
			lblErrorStatus.BackColor = System.Drawing.Color.Silver
		Else
			If (ErrorsExist() = True) Then
				lblErrorStatus.Text = "Error Exists"
				lblErrorStatus.BackColor = System.Drawing.Color.Red
            Else
                lblErrorStatus.Text = "No Errors"
                lblErrorStatus.BackColor = System.Drawing.Color.LimeGreen
            End If

        End If

    End Sub

    Private Sub UpdateServiceStatus()

        If (ServicePresent() = True) Then
			lblServiceStatus.Text = "Service Running"
			lblServiceStatus.BackColor = System.Drawing.Color.LimeGreen
		Else
			lblServiceStatus.Text = "Service Not Running"
			lblServiceStatus.BackColor = System.Drawing.Color.Red

		End If

    End Sub

    Private Sub UpdateUsbStatus()

        If (ServicePresent() = False) Then

            lblUsbStatus.Text = "USB status unknown"
            lblUsbStatus.BackColor = System.Drawing.Color.Silver

        Else

            If (UsbConnected() = True) Then

                lblUsbStatus.Text = "USB Connected"
                lblUsbStatus.BackColor = System.Drawing.Color.LimeGreen

            Else

                lblUsbStatus.Text = "USB Not Connected"
                lblUsbStatus.BackColor = System.Drawing.Color.Red

            End If

        End If

    End Sub

    Private Sub UpdatePowerState()

		If (ServicePresent() = False) Then

			lblPowerState.Text = "Power state unknown"
			lblPowerState.BackColor = System.Drawing.Color.Silver

		Else

			' With USB disconnected the power bit is not read and power always shows as off.
			If (UsbConnected() = False) Then
				lblPowerState.Text = "Power Off"
				lblPowerState.BackColor = System.Drawing.Color.Red
			Else
				If (PowerOn() = True) Then
					lblPowerState.Text = "Power On"
					lblPowerState.BackColor = System.Drawing.Color.LimeGreen
				Else
					lblPowerState.Text = "Power Off"
					lblPowerState.BackColor = System.Drawing.Color.Red
				End If
			End If

		End If

	End Sub

    Private Sub UpdateCcmStatus()

		' Array state is only meaningful with service, USB and power all present.
		If (ServicePresent() = False) Or (UsbConnected() = False) Or (PowerOn() = False) Then

			lblCcmStatus.Text = "CCM status unknown"
			lblCcmStatus.BackColor = System.Drawing.Color.Silver

		Else
			If (CcmAvailable() = True) Then
				lblCcmStatus.Text = "CCM Available"
				lblCcmStatus.BackColor = System.Drawing.Color.LimeGreen
			Else
				lblCcmStatus.Text = "CCM Not Available"
				lblCcmStatus.BackColor = System.Drawing.Color.Red
			End If
		End If

    End Sub

    Private Sub UpdateInUseStatus()

        If (ServicePresent() = False) Or (UsbConnected() = False) Or (PowerOn() = False) Or (CcmAvailable() = False) Then

            lblInUseStatus.Text = "Not In Use"
            lblInUseStatus.BackColor = System.Drawing.Color.Silver

        Else

            If (InUse()) Then

                lblInUseStatus.Text = "CCM Open"
                lblInUseStatus.BackColor = System.Drawing.Color.LimeGreen

            Else

                lblInUseStatus.Text = "CCM Closed"
                lblInUseStatus.BackColor = System.Drawing.Color.Yellow

            End If

        End If

    End Sub

    Private Sub UpdateIoStatus()

        ' I/O is only reported while the array is open.
        If (ServicePresent() = False) Or (UsbConnected() = False) Or (PowerOn() = False) _
            Or (CcmAvailable() = False) Or (Not InUse()) Then

            lblIoStatus.Text = "I/O Not Active"
            lblIoStatus.BackColor = System.Drawing.Color.Silver

        Else

            If (IoActive()) Then

                lblIoStatus.Text = "I/O Active"
                lblIoStatus.BackColor = System.Drawing.Color.LimeGreen

            Else

                lblIoStatus.Text = "I/O Not Active"
                lblIoStatus.BackColor = System.Drawing.Color.Yellow

            End If

        End If

    End Sub


    ' Send notification request


    Private Sub RequestStatus()

        ' Send status request '
        Dim dwCmd As UInteger = 0

        ' Command 0 asks for status. It goes out as 4 bytes and the reply is read back as one
        ' 4-byte UInt32.
        mWriter.Write(dwCmd)

    End Sub


    ' Display notifications


    Private Sub ShowNotifyBalloonMessage()

        ' Show whether array state has changed via balloon tip

        If mbCcmAvail <> CcmAvailable() Then

            If CcmAvailable() Then
                CcmNotifyIcon.BalloonTipText = "Array is detected"
            Else
                CcmNotifyIcon.BalloonTipText = "Array is not detected"
            End If

            mbCcmAvail = CcmAvailable()
            CcmNotifyIcon.ShowBalloonTip(1000)

        End If


        ' Show USB connection status has changed
        If mbUsbConnected <> UsbConnected() Then

			If UsbConnected() Then
                CcmNotifyIcon.BalloonTipText = "USB is connected"
			Else
                CcmNotifyIcon.BalloonTipText = "USB is disconnected"
			End If

            mbUsbConnected = UsbConnected()
            CcmNotifyIcon.ShowBalloonTip(1000)

        End If


        ' Show whether service status has changed
        If mbServiceAvail <> ServicePresent() Then

			If ServicePresent() Then
                CcmNotifyIcon.BalloonTipText = "CcmAccess service is running"
			Else
                CcmNotifyIcon.BalloonTipText = "CcmAccess service has been stopped"
			End If

            mbServiceAvail = ServicePresent()
			CcmNotifyIcon.ShowBalloonTip(1000)

		End If

        ' Show whether service error status has changed
        If mbServiceError <> ErrorsExist() Then

            If (ErrorsExist()) Then
                CcmNotifyIcon.BalloonTipText = "CcmAccess service has encountered an error"
            Else
                CcmNotifyIcon.BalloonTipText = "CcmAccess service errors have cleared"
            End If

			mbServiceError = ErrorsExist()
			CcmNotifyIcon.ShowBalloonTip(1000)

		End If

	End Sub

    Private Sub UpdateStatusDisplay(ByVal bForceUpdate As Boolean)

        ' Don't update display if no change
        If (bForceUpdate = False) And (NotificationValid() = False) Then

            Exit Sub

        End If

        ' Update service status
        UpdateServiceStatus()

        ' Update error status
        UpdateErrorStatus()

        ' Update USB status
        UpdateUsbStatus()

        ' Update power on status
        UpdatePowerState()

        ' Update Ccm status
        UpdateCcmStatus()

        ' Update in use status
        UpdateInUseStatus()

        ' Update I/O status
        UpdateIoStatus()

    End Sub

    ' Call back for notification button click


	Private Sub exitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitToolStripMenuItem.Click
		' Close this form and signal application to close
		Me.Close()

	End Sub

	''' <summary>
	''' Hiding on paint rather than in Load keeps the form out of sight after start-up shows it,
	''' unless -panel or the menu asked for it.
	''' </summary>
	Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        If mbShowPanel = False Then

            Hide()

        End If

    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Adjust size of all labels to adapt for frame width on resize
        Dim lLabelSpacing As Integer = label2.Left
        ' For example, with label2.Left 3 and lblServiceStatus.Left 128, a Width of 440 gives 440
        ' - 128 - 9 = 303.
        Dim lWidth As Integer = Width - lblServiceStatus.Left - (lLabelSpacing * 3)

        lblServiceStatus.Width = lWidth
        lblErrorStatus.Width = lWidth
        lblUsbStatus.Width = lWidth
        lblCcmStatus.Width = lWidth
        lblPowerState.Width = lWidth
        lblInUseStatus.Width = lWidth
        lblIoStatus.Width = lWidth

    End Sub

    ' Button to show or hide status pannel


    Private Sub showStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showStatusToolStripMenuItem.Click

        ' CheckOnClick has already toggled the item, so this is the state just chosen. The
        ' late-bound access on sender needs Option Strict Off.
        If sender.CheckState = CheckState.Checked Then

            mbShowPanel = True
            Show()

        Else

            mbShowPanel = False
            Hide()

        End If

    End Sub


    ' Timer for attempting to connect to pipe server and update status


    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick

        ' The whole word is compared, so a change in any bit, including the service-present bit,
        ' triggers an update.
        Dim dwSavedStatus As UInteger = mdwStatus

        ' Query status values
        QueryStatus()

        ' Update display
        If mdwStatus <> dwSavedStatus Then

            ' Labels may be skipped when the notification bit is clear, but not when the service has
            ' come or gone, which that bit does not tell of. Balloons below are still checked on
            ' every change.
            UpdateStatusDisplay(((mdwStatus Xor dwSavedStatus) And &H40000000UI) <> 0)

            ' Update notify tooltip balloon if data has changed
            ShowNotifyBalloonMessage()


        End If


    End Sub

End Class
