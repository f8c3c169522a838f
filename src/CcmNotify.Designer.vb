<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CcmNotify
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CcmNotify))
		Me.CcmNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.menuNotification = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.showStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.label2 = New System.Windows.Forms.Label()
		Me.label8 = New System.Windows.Forms.Label()
		Me.label7 = New System.Windows.Forms.Label()
		Me.label5 = New System.Windows.Forms.Label()
		Me.label6 = New System.Windows.Forms.Label()
		Me.label4 = New System.Windows.Forms.Label()
		Me.label3 = New System.Windows.Forms.Label()
		Me.lblInUseStatus = New System.Windows.Forms.Label()
		Me.lblIoStatus = New System.Windows.Forms.Label()
		Me.lblServiceStatus = New System.Windows.Forms.Label()
		Me.lblPowerState = New System.Windows.Forms.Label()
		Me.lblCcmStatus = New System.Windows.Forms.Label()
		Me.lblUsbStatus = New System.Windows.Forms.Label()
		Me.lblErrorStatus = New System.Windows.Forms.Label()
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Label1 = New System.Windows.Forms.Label()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.menuNotification.SuspendLayout()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'CcmNotifyIcon
		'
		Me.CcmNotifyIcon.ContextMenuStrip = Me.menuNotification
		Me.CcmNotifyIcon.Text = "CcmNotifyIcon"
		Me.CcmNotifyIcon.Visible = True
		'
		'menuNotification
		'
		Me.menuNotification.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.exitToolStripMenuItem, Me.showStatusToolStripMenuItem})
		Me.menuNotification.Name = "contextMenuStrip1"
		Me.menuNotification.Size = New System.Drawing.Size(139, 48)
		'
		'exitToolStripMenuItem
		'
		Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
		Me.exitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
		Me.exitToolStripMenuItem.Text = "E&xit"
		'
		'showStatusToolStripMenuItem
		'
		Me.showStatusToolStripMenuItem.CheckOnClick = True
		Me.showStatusToolStripMenuItem.Name = "showStatusToolStripMenuItem"
		Me.showStatusToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
		Me.showStatusToolStripMenuItem.Text = "Show &Status"
		'
		'label2
		'
		Me.label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label2.BackColor = System.Drawing.SystemColors.Control
		Me.label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label2.Location = New System.Drawing.Point(3, 0)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(119, 22)
		Me.label2.TabIndex = 3
		Me.label2.Text = "Service Status"
		Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label8
		'
		Me.label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label8.BackColor = System.Drawing.SystemColors.Control
		Me.label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label8.Location = New System.Drawing.Point(3, 110)
		Me.label8.Name = "label8"
		Me.label8.Size = New System.Drawing.Size(119, 22)
		Me.label8.TabIndex = 20
		Me.label8.Text = "Array Opened"
		Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label7
		'
		Me.label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label7.BackColor = System.Drawing.SystemColors.Control
		Me.label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label7.Location = New System.Drawing.Point(3, 66)
		Me.label7.Name = "label7"
		Me.label7.Size = New System.Drawing.Size(119, 22)
		Me.label7.TabIndex = 19
		Me.label7.Text = "Power State"
		Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label5
		'
		Me.label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label5.BackColor = System.Drawing.SystemColors.Control
		Me.label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label5.Location = New System.Drawing.Point(3, 88)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(119, 22)
		Me.label5.TabIndex = 17
		Me.label5.Text = "Array Status"
		Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label6
		'
		Me.label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label6.BackColor = System.Drawing.SystemColors.Control
		Me.label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label6.Location = New System.Drawing.Point(3, 132)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(119, 26)
		Me.label6.TabIndex = 18
		Me.label6.Text = "I/O Status"
		Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label4
		'
		Me.label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label4.BackColor = System.Drawing.SystemColors.Control
		Me.label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label4.Location = New System.Drawing.Point(3, 44)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(119, 22)
		Me.label4.TabIndex = 16
		Me.label4.Text = "USB Status"
		Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label3
		'
		Me.label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label3.BackColor = System.Drawing.SystemColors.Control
		Me.label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label3.Location = New System.Drawing.Point(3, 22)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(119, 22)
		Me.label3.TabIndex = 15
		Me.label3.Text = "Error Status"
		Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblInUseStatus
		'
		Me.lblInUseStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblInUseStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblInUseStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblInUseStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInUseStatus.Location = New System.Drawing.Point(128, 110)
		Me.lblInUseStatus.Name = "lblInUseStatus"
		Me.lblInUseStatus.Size = New System.Drawing.Size(286, 22)
		Me.lblInUseStatus.TabIndex = 27
		Me.lblInUseStatus.Text = "CCM State"
		Me.lblInUseStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblIoStatus
		'
		Me.lblIoStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblIoStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblIoStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblIoStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIoStatus.Location = New System.Drawing.Point(128, 132)
		Me.lblIoStatus.Name = "lblIoStatus"
		Me.lblIoStatus.Size = New System.Drawing.Size(286, 26)
		Me.lblIoStatus.TabIndex = 26
		Me.lblIoStatus.Text = "I/O Status"
		Me.lblIoStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblServiceStatus
		'
		Me.lblServiceStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblServiceStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblServiceStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblServiceStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblServiceStatus.Location = New System.Drawing.Point(128, 0)
		Me.lblServiceStatus.Name = "lblServiceStatus"
		Me.lblServiceStatus.Size = New System.Drawing.Size(286, 22)
		Me.lblServiceStatus.TabIndex = 21
		Me.lblServiceStatus.Text = "Service Status"
		Me.lblServiceStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblPowerState
		'
		Me.lblPowerState.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblPowerState.BackColor = System.Drawing.SystemColors.Control
		Me.lblPowerState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPowerState.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPowerState.Location = New System.Drawing.Point(128, 66)
		Me.lblPowerState.Name = "lblPowerState"
		Me.lblPowerState.Size = New System.Drawing.Size(286, 22)
		Me.lblPowerState.TabIndex = 24
		Me.lblPowerState.Text = "Power State"
		Me.lblPowerState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblCcmStatus
		'
		Me.lblCcmStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblCcmStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblCcmStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCcmStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCcmStatus.Location = New System.Drawing.Point(128, 88)
		Me.lblCcmStatus.Name = "lblCcmStatus"
		Me.lblCcmStatus.Size = New System.Drawing.Size(286, 22)
		Me.lblCcmStatus.TabIndex = 25
		Me.lblCcmStatus.Text = "CCM Status"
		Me.lblCcmStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblUsbStatus
		'
		Me.lblUsbStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblUsbStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblUsbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblUsbStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUsbStatus.Location = New System.Drawing.Point(128, 44)
		Me.lblUsbStatus.Name = "lblUsbStatus"
		Me.lblUsbStatus.Size = New System.Drawing.Size(286, 22)
		Me.lblUsbStatus.TabIndex = 23
		Me.lblUsbStatus.Text = "USB Status"
		Me.lblUsbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblErrorStatus
		'
		Me.lblErrorStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblErrorStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblErrorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblErrorStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblErrorStatus.Location = New System.Drawing.Point(128, 22)
		Me.lblErrorStatus.Name = "lblErrorStatus"
		Me.lblErrorStatus.Size = New System.Drawing.Size(286, 22)
		Me.lblErrorStatus.TabIndex = 22
		Me.lblErrorStatus.Text = "Error Status"
		Me.lblErrorStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'timer1
		'
		Me.timer1.Enabled = True
		Me.timer1.Interval = 1000
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(61, 213)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(0, 13)
		Me.Label1.TabIndex = 28
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel1.ColumnCount = 2
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.label2, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.label3, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.label4, 0, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.lblIoStatus, 1, 6)
		Me.TableLayoutPanel1.Controls.Add(Me.lblInUseStatus, 1, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.label7, 0, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.label5, 0, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.lblCcmStatus, 1, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.lblPowerState, 1, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.lblServiceStatus, 1, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.label8, 0, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.lblUsbStatus, 1, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.label6, 0, 6)
		Me.TableLayoutPanel1.Controls.Add(Me.lblErrorStatus, 1, 1)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 7
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29797!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.21218!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(417, 158)
		Me.TableLayoutPanel1.TabIndex = 29
		'
		'CcmNotify
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(424, 164)
		Me.ControlBox = False
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.Label1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "CcmNotify"
		Me.Text = "SIG Array Status"
		Me.menuNotification.ResumeLayout(False)
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents CcmNotifyIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents lblInUseStatus As System.Windows.Forms.Label
    Private WithEvents lblIoStatus As System.Windows.Forms.Label
    Private WithEvents lblServiceStatus As System.Windows.Forms.Label
    Private WithEvents lblPowerState As System.Windows.Forms.Label
    Private WithEvents lblCcmStatus As System.Windows.Forms.Label
    Private WithEvents lblUsbStatus As System.Windows.Forms.Label
    Private WithEvents lblErrorStatus As System.Windows.Forms.Label
    Private WithEvents menuNotification As System.Windows.Forms.ContextMenuStrip
    Private WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents showStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
