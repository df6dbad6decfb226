<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSettings
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents txtIPAddress As System.Windows.Forms.TextBox
	Public WithEvents optCommsNetwork As System.Windows.Forms.RadioButton
	Public WithEvents optCommsSerial As System.Windows.Forms.RadioButton
	Public WithEvents butCancel As System.Windows.Forms.Button
	Public WithEvents butOk As System.Windows.Forms.Button
	Public WithEvents butSerial As System.Windows.Forms.Button
	Public WithEvents chkCopyHeadings As System.Windows.Forms.CheckBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents labIPAddress As System.Windows.Forms.Label
	Public WithEvents labPortCaption As System.Windows.Forms.Label
	Public WithEvents labConfigCaption As System.Windows.Forms.Label
	Public WithEvents labPort As System.Windows.Forms.Label
	Public WithEvents labConfig As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtIPAddress = New System.Windows.Forms.TextBox()
		Me.optCommsNetwork = New System.Windows.Forms.RadioButton()
		Me.optCommsSerial = New System.Windows.Forms.RadioButton()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.butOk = New System.Windows.Forms.Button()
		Me.butSerial = New System.Windows.Forms.Button()
		Me.chkCopyHeadings = New System.Windows.Forms.CheckBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.labIPAddress = New System.Windows.Forms.Label()
		Me.labPortCaption = New System.Windows.Forms.Label()
		Me.labConfigCaption = New System.Windows.Forms.Label()
		Me.labPort = New System.Windows.Forms.Label()
		Me.labConfig = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.listboxIPAddresses = New System.Windows.Forms.ListBox()
		Me.butAddIPAddress = New System.Windows.Forms.Button()
		Me.butRemoveIPAddress = New System.Windows.Forms.Button()
		Me.Separatorline1 = New separatorline()
		Me.Separatorline4 = New separatorline()
		Me.SuspendLayout()
		'
		'txtIPAddress
		'
		Me.txtIPAddress.AcceptsReturn = True
		Me.txtIPAddress.BackColor = System.Drawing.SystemColors.Window
		Me.txtIPAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIPAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIPAddress.Location = New System.Drawing.Point(56, 156)
		Me.txtIPAddress.MaxLength = 0
		Me.txtIPAddress.Name = "txtIPAddress"
		Me.txtIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIPAddress.Size = New System.Drawing.Size(113, 22)
		Me.txtIPAddress.TabIndex = 12
		Me.txtIPAddress.Text = "10.76.51.103"
		'
		'optCommsNetwork
		'
		Me.optCommsNetwork.BackColor = System.Drawing.SystemColors.Control
		Me.optCommsNetwork.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCommsNetwork.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.optCommsNetwork.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCommsNetwork.Location = New System.Drawing.Point(24, 112)
		Me.optCommsNetwork.Name = "optCommsNetwork"
		Me.optCommsNetwork.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCommsNetwork.Size = New System.Drawing.Size(146, 21)
		Me.optCommsNetwork.TabIndex = 10
		Me.optCommsNetwork.TabStop = True
		Me.optCommsNetwork.Text = "Network Communication"
		Me.optCommsNetwork.UseVisualStyleBackColor = False
		'
		'optCommsSerial
		'
		Me.optCommsSerial.BackColor = System.Drawing.SystemColors.Control
		Me.optCommsSerial.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCommsSerial.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.optCommsSerial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCommsSerial.Location = New System.Drawing.Point(24, 32)
		Me.optCommsSerial.Name = "optCommsSerial"
		Me.optCommsSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCommsSerial.Size = New System.Drawing.Size(145, 21)
		Me.optCommsSerial.TabIndex = 9
		Me.optCommsSerial.TabStop = True
		Me.optCommsSerial.Text = "Serial Communication"
		Me.optCommsSerial.UseVisualStyleBackColor = False
		'
		'butCancel
		'
		Me.butCancel.BackColor = System.Drawing.SystemColors.Control
		Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.butCancel.Location = New System.Drawing.Point(320, 40)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.butCancel.Size = New System.Drawing.Size(81, 25)
		Me.butCancel.TabIndex = 8
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = False
		'
		'butOk
		'
		Me.butOk.BackColor = System.Drawing.SystemColors.Control
		Me.butOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.butOk.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.butOk.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.butOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.butOk.Location = New System.Drawing.Point(320, 8)
		Me.butOk.Name = "butOk"
		Me.butOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.butOk.Size = New System.Drawing.Size(81, 25)
		Me.butOk.TabIndex = 7
		Me.butOk.Text = "OK"
		Me.butOk.UseVisualStyleBackColor = False
		'
		'butSerial
		'
		Me.butSerial.BackColor = System.Drawing.SystemColors.Control
		Me.butSerial.Cursor = System.Windows.Forms.Cursors.Default
		Me.butSerial.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.butSerial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.butSerial.Location = New System.Drawing.Point(216, 53)
		Me.butSerial.Name = "butSerial"
		Me.butSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.butSerial.Size = New System.Drawing.Size(73, 25)
		Me.butSerial.TabIndex = 2
		Me.butSerial.Text = "&Alter"
		Me.butSerial.UseVisualStyleBackColor = False
		'
		'chkCopyHeadings
		'
		Me.chkCopyHeadings.BackColor = System.Drawing.SystemColors.Control
		Me.chkCopyHeadings.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCopyHeadings.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkCopyHeadings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCopyHeadings.Location = New System.Drawing.Point(24, 253)
		Me.chkCopyHeadings.Name = "chkCopyHeadings"
		Me.chkCopyHeadings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCopyHeadings.Size = New System.Drawing.Size(145, 17)
		Me.chkCopyHeadings.TabIndex = 0
		Me.chkCopyHeadings.Text = "Copy &heading titles"
		Me.chkCopyHeadings.UseVisualStyleBackColor = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 8)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(128, 17)
		Me.Label7.TabIndex = 14
		Me.Label7.Text = "Communication Method"
		'
		'labIPAddress
		'
		Me.labIPAddress.BackColor = System.Drawing.SystemColors.Control
		Me.labIPAddress.Cursor = System.Windows.Forms.Cursors.Default
		Me.labIPAddress.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labIPAddress.Location = New System.Drawing.Point(56, 136)
		Me.labIPAddress.Name = "labIPAddress"
		Me.labIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labIPAddress.Size = New System.Drawing.Size(145, 17)
		Me.labIPAddress.TabIndex = 11
		Me.labIPAddress.Text = "Instrument Addresses:"
		'
		'labPortCaption
		'
		Me.labPortCaption.BackColor = System.Drawing.SystemColors.Control
		Me.labPortCaption.Cursor = System.Windows.Forms.Cursors.Default
		Me.labPortCaption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labPortCaption.Location = New System.Drawing.Point(56, 56)
		Me.labPortCaption.Name = "labPortCaption"
		Me.labPortCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labPortCaption.Size = New System.Drawing.Size(33, 17)
		Me.labPortCaption.TabIndex = 6
		Me.labPortCaption.Text = "Port:"
		'
		'labConfigCaption
		'
		Me.labConfigCaption.BackColor = System.Drawing.SystemColors.Control
		Me.labConfigCaption.Cursor = System.Windows.Forms.Cursors.Default
		Me.labConfigCaption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labConfigCaption.Location = New System.Drawing.Point(56, 80)
		Me.labConfigCaption.Name = "labConfigCaption"
		Me.labConfigCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labConfigCaption.Size = New System.Drawing.Size(50, 17)
		Me.labConfigCaption.TabIndex = 5
		Me.labConfigCaption.Text = "Config:"
		'
		'labPort
		'
		Me.labPort.BackColor = System.Drawing.SystemColors.Control
		Me.labPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.labPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.labPort.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.labPort.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labPort.Location = New System.Drawing.Point(112, 56)
		Me.labPort.Name = "labPort"
		Me.labPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labPort.Size = New System.Drawing.Size(89, 17)
		Me.labPort.TabIndex = 4
		Me.labPort.Text = " COM1:"
		'
		'labConfig
		'
		Me.labConfig.BackColor = System.Drawing.SystemColors.Control
		Me.labConfig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.labConfig.Cursor = System.Windows.Forms.Cursors.Default
		Me.labConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.labConfig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labConfig.Location = New System.Drawing.Point(112, 80)
		Me.labConfig.Name = "labConfig"
		Me.labConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labConfig.Size = New System.Drawing.Size(89, 17)
		Me.labConfig.TabIndex = 3
		Me.labConfig.Text = " 9600, EP"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 229)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(128, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Miscellaneous Settings"
		'
		'listboxIPAddresses
		'
		Me.listboxIPAddresses.FormattingEnabled = True
		Me.listboxIPAddresses.Location = New System.Drawing.Point(56, 156)
		Me.listboxIPAddresses.Name = "listboxIPAddresses"
		Me.listboxIPAddresses.Size = New System.Drawing.Size(145, 56)
		Me.listboxIPAddresses.TabIndex = 20
		'
		'butAddIPAddress
		'
		Me.butAddIPAddress.Location = New System.Drawing.Point(216, 156)
		Me.butAddIPAddress.Name = "butAddIPAddress"
		Me.butAddIPAddress.Size = New System.Drawing.Size(69, 25)
		Me.butAddIPAddress.TabIndex = 21
		Me.butAddIPAddress.Text = "Add"
		Me.butAddIPAddress.UseVisualStyleBackColor = True
		'
		'butRemoveIPAddress
		'
		Me.butRemoveIPAddress.Location = New System.Drawing.Point(216, 187)
		Me.butRemoveIPAddress.Name = "butRemoveIPAddress"
		Me.butRemoveIPAddress.Size = New System.Drawing.Size(69, 25)
		Me.butRemoveIPAddress.TabIndex = 22
		Me.butRemoveIPAddress.Text = "Remove"
		Me.butRemoveIPAddress.UseVisualStyleBackColor = True
		'
		'Separatorline1
		'
		Me.Separatorline1.Location = New System.Drawing.Point(102, 15)
		Me.Separatorline1.Name = "Separatorline1"
		Me.Separatorline1.Size = New System.Drawing.Size(185, 9)
		Me.Separatorline1.TabIndex = 19
		Me.Separatorline1.Text = "Separatorline1"
		'
		'Separatorline4
		'
		Me.Separatorline4.Location = New System.Drawing.Point(135, 237)
		Me.Separatorline4.Name = "Separatorline4"
		Me.Separatorline4.Size = New System.Drawing.Size(153, 16)
		Me.Separatorline4.TabIndex = 18
		Me.Separatorline4.Text = "Separatorline4"
		'
		'frmSettings
		'
		Me.AcceptButton = Me.butOk
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(412, 288)
		Me.ControlBox = False
		Me.Controls.Add(Me.butRemoveIPAddress)
		Me.Controls.Add(Me.butAddIPAddress)
		Me.Controls.Add(Me.listboxIPAddresses)
		Me.Controls.Add(Me.Separatorline1)
		Me.Controls.Add(Me.Separatorline4)
		Me.Controls.Add(Me.txtIPAddress)
		Me.Controls.Add(Me.optCommsNetwork)
		Me.Controls.Add(Me.optCommsSerial)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOk)
		Me.Controls.Add(Me.butSerial)
		Me.Controls.Add(Me.chkCopyHeadings)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.labIPAddress)
		Me.Controls.Add(Me.labPortCaption)
		Me.Controls.Add(Me.labConfigCaption)
		Me.Controls.Add(Me.labPort)
		Me.Controls.Add(Me.labConfig)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSettings"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Tag = "bl"
		Me.Text = "Settings"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Separatorline4 As separatorline
	Friend WithEvents Separatorline1 As separatorline
	Friend WithEvents listboxIPAddresses As System.Windows.Forms.ListBox
	Friend WithEvents butAddIPAddress As System.Windows.Forms.Button
	Friend WithEvents butRemoveIPAddress As System.Windows.Forms.Button
#End Region
End Class
