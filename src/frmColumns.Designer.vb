<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmColumns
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents chkShowRaw As System.Windows.Forms.CheckBox
	Public WithEvents chkTime As System.Windows.Forms.CheckBox
	Public WithEvents chkDate As System.Windows.Forms.CheckBox
	Public WithEvents butDefault As System.Windows.Forms.Button
	Public WithEvents butCancel As System.Windows.Forms.Button
	Public WithEvents butOk As System.Windows.Forms.Button
	Public WithEvents chkStability As System.Windows.Forms.CheckBox
	Public WithEvents chkConfig As System.Windows.Forms.CheckBox
	Public WithEvents chkOD As System.Windows.Forms.CheckBox
	Public WithEvents chkTemp As System.Windows.Forms.CheckBox
	Public WithEvents chkReading As System.Windows.Forms.CheckBox
	Public WithEvents chkLimits As System.Windows.Forms.CheckBox
	Public WithEvents chkOp As System.Windows.Forms.CheckBox
	Public WithEvents chkBatch As System.Windows.Forms.CheckBox
	Public WithEvents picResult As System.Windows.Forms.Panel
	Public WithEvents chkText As System.Windows.Forms.CheckBox
	Public WithEvents chkUser As System.Windows.Forms.CheckBox
	Public WithEvents chkType As System.Windows.Forms.CheckBox
	Public WithEvents picSystem As System.Windows.Forms.Panel
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkShowRaw = New System.Windows.Forms.CheckBox
        Me.chkTime = New System.Windows.Forms.CheckBox
        Me.chkDate = New System.Windows.Forms.CheckBox
        Me.butDefault = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOk = New System.Windows.Forms.Button
        Me.picResult = New System.Windows.Forms.Panel
        Me.chkStability = New System.Windows.Forms.CheckBox
        Me.chkConfig = New System.Windows.Forms.CheckBox
        Me.chkOD = New System.Windows.Forms.CheckBox
        Me.chkTemp = New System.Windows.Forms.CheckBox
        Me.chkReading = New System.Windows.Forms.CheckBox
        Me.chkLimits = New System.Windows.Forms.CheckBox
        Me.chkOp = New System.Windows.Forms.CheckBox
        Me.chkBatch = New System.Windows.Forms.CheckBox
        Me.picSystem = New System.Windows.Forms.Panel
        Me.chkText = New System.Windows.Forms.CheckBox
        Me.chkUser = New System.Windows.Forms.CheckBox
        Me.chkType = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Separatorline1 = New quadefen.separatorline
        Me.Separatorline2 = New quadefen.separatorline
        Me.picResult.SuspendLayout()
        Me.picSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkShowRaw
        '
        Me.chkShowRaw.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowRaw.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowRaw.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowRaw.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowRaw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowRaw.Location = New System.Drawing.Point(208, 120)
        Me.chkShowRaw.Name = "chkShowRaw"
        Me.chkShowRaw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowRaw.Size = New System.Drawing.Size(81, 17)
        Me.chkShowRaw.TabIndex = 18
        Me.chkShowRaw.Text = "Debug Data"
        Me.chkShowRaw.UseVisualStyleBackColor = False
        '
        'chkTime
        '
        Me.chkTime.BackColor = System.Drawing.SystemColors.Control
        Me.chkTime.Checked = True
        Me.chkTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTime.Enabled = False
        Me.chkTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTime.Location = New System.Drawing.Point(16, 56)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTime.Size = New System.Drawing.Size(89, 17)
        Me.chkTime.TabIndex = 17
        Me.chkTime.Text = "Time"
        Me.chkTime.UseVisualStyleBackColor = False
        '
        'chkDate
        '
        Me.chkDate.BackColor = System.Drawing.SystemColors.Control
        Me.chkDate.Checked = True
        Me.chkDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDate.Enabled = False
        Me.chkDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDate.Location = New System.Drawing.Point(16, 32)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDate.Size = New System.Drawing.Size(89, 17)
        Me.chkDate.TabIndex = 16
        Me.chkDate.Text = "Date"
        Me.chkDate.UseVisualStyleBackColor = False
        '
        'butDefault
        '
        Me.butDefault.BackColor = System.Drawing.SystemColors.Control
        Me.butDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.butDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDefault.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butDefault.Location = New System.Drawing.Point(208, 80)
        Me.butDefault.Name = "butDefault"
        Me.butDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butDefault.Size = New System.Drawing.Size(73, 25)
        Me.butDefault.TabIndex = 14
        Me.butDefault.Text = "&Default"
        Me.butDefault.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(208, 40)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(73, 25)
        Me.butCancel.TabIndex = 1
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.BackColor = System.Drawing.SystemColors.Control
        Me.butOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.butOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOk.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOk.Location = New System.Drawing.Point(208, 8)
        Me.butOk.Name = "butOk"
        Me.butOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOk.Size = New System.Drawing.Size(73, 25)
        Me.butOk.TabIndex = 0
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'picResult
        '
        Me.picResult.BackColor = System.Drawing.SystemColors.Control
        Me.picResult.Controls.Add(Me.chkStability)
        Me.picResult.Controls.Add(Me.chkConfig)
        Me.picResult.Controls.Add(Me.chkOD)
        Me.picResult.Controls.Add(Me.chkTemp)
        Me.picResult.Controls.Add(Me.chkReading)
        Me.picResult.Controls.Add(Me.chkLimits)
        Me.picResult.Controls.Add(Me.chkOp)
        Me.picResult.Controls.Add(Me.chkBatch)
        Me.picResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.picResult.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picResult.Location = New System.Drawing.Point(8, 80)
        Me.picResult.Name = "picResult"
        Me.picResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picResult.Size = New System.Drawing.Size(145, 193)
        Me.picResult.TabIndex = 6
        Me.picResult.TabStop = True
        '
        'chkStability
        '
        Me.chkStability.BackColor = System.Drawing.SystemColors.Control
        Me.chkStability.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStability.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStability.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStability.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStability.Location = New System.Drawing.Point(8, 96)
        Me.chkStability.Name = "chkStability"
        Me.chkStability.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStability.Size = New System.Drawing.Size(97, 17)
        Me.chkStability.TabIndex = 19
        Me.chkStability.Text = "Stability Status"
        Me.chkStability.UseVisualStyleBackColor = False
        '
        'chkConfig
        '
        Me.chkConfig.BackColor = System.Drawing.SystemColors.Control
        Me.chkConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkConfig.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConfig.Location = New System.Drawing.Point(8, 168)
        Me.chkConfig.Name = "chkConfig"
        Me.chkConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkConfig.Size = New System.Drawing.Size(73, 17)
        Me.chkConfig.TabIndex = 13
        Me.chkConfig.Text = "Config"
        Me.chkConfig.UseVisualStyleBackColor = False
        '
        'chkOD
        '
        Me.chkOD.BackColor = System.Drawing.SystemColors.Control
        Me.chkOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOD.Location = New System.Drawing.Point(8, 144)
        Me.chkOD.Name = "chkOD"
        Me.chkOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOD.Size = New System.Drawing.Size(73, 17)
        Me.chkOD.TabIndex = 12
        Me.chkOD.Text = "OD"
        Me.chkOD.UseVisualStyleBackColor = False
        '
        'chkTemp
        '
        Me.chkTemp.BackColor = System.Drawing.SystemColors.Control
        Me.chkTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTemp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTemp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTemp.Location = New System.Drawing.Point(8, 120)
        Me.chkTemp.Name = "chkTemp"
        Me.chkTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTemp.Size = New System.Drawing.Size(81, 17)
        Me.chkTemp.TabIndex = 11
        Me.chkTemp.Text = "Temp."
        Me.chkTemp.UseVisualStyleBackColor = False
        '
        'chkReading
        '
        Me.chkReading.BackColor = System.Drawing.SystemColors.Control
        Me.chkReading.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReading.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReading.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReading.Location = New System.Drawing.Point(8, 72)
        Me.chkReading.Name = "chkReading"
        Me.chkReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReading.Size = New System.Drawing.Size(73, 17)
        Me.chkReading.TabIndex = 10
        Me.chkReading.Text = "Reading"
        Me.chkReading.UseVisualStyleBackColor = False
        '
        'chkLimits
        '
        Me.chkLimits.BackColor = System.Drawing.SystemColors.Control
        Me.chkLimits.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLimits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLimits.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLimits.Location = New System.Drawing.Point(8, 48)
        Me.chkLimits.Name = "chkLimits"
        Me.chkLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLimits.Size = New System.Drawing.Size(65, 17)
        Me.chkLimits.TabIndex = 9
        Me.chkLimits.Text = "Limits"
        Me.chkLimits.UseVisualStyleBackColor = False
        '
        'chkOp
        '
        Me.chkOp.BackColor = System.Drawing.SystemColors.Control
        Me.chkOp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOp.Location = New System.Drawing.Point(8, 24)
        Me.chkOp.Name = "chkOp"
        Me.chkOp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOp.Size = New System.Drawing.Size(81, 17)
        Me.chkOp.TabIndex = 8
        Me.chkOp.Text = "Op."
        Me.chkOp.UseVisualStyleBackColor = False
        '
        'chkBatch
        '
        Me.chkBatch.BackColor = System.Drawing.SystemColors.Control
        Me.chkBatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBatch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBatch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatch.Location = New System.Drawing.Point(8, 0)
        Me.chkBatch.Name = "chkBatch"
        Me.chkBatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBatch.Size = New System.Drawing.Size(81, 17)
        Me.chkBatch.TabIndex = 7
        Me.chkBatch.Text = "Batch"
        Me.chkBatch.UseVisualStyleBackColor = False
        '
        'picSystem
        '
        Me.picSystem.BackColor = System.Drawing.SystemColors.Control
        Me.picSystem.Controls.Add(Me.chkText)
        Me.picSystem.Controls.Add(Me.chkUser)
        Me.picSystem.Controls.Add(Me.chkType)
        Me.picSystem.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSystem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSystem.Location = New System.Drawing.Point(8, 80)
        Me.picSystem.Name = "picSystem"
        Me.picSystem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSystem.Size = New System.Drawing.Size(145, 169)
        Me.picSystem.TabIndex = 2
        Me.picSystem.TabStop = True
        '
        'chkText
        '
        Me.chkText.BackColor = System.Drawing.SystemColors.Control
        Me.chkText.Checked = True
        Me.chkText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkText.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkText.Enabled = False
        Me.chkText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkText.Location = New System.Drawing.Point(8, 48)
        Me.chkText.Name = "chkText"
        Me.chkText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkText.Size = New System.Drawing.Size(65, 17)
        Me.chkText.TabIndex = 5
        Me.chkText.Text = "Text"
        Me.chkText.UseVisualStyleBackColor = False
        '
        'chkUser
        '
        Me.chkUser.BackColor = System.Drawing.SystemColors.Control
        Me.chkUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUser.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUser.Location = New System.Drawing.Point(8, 24)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUser.Size = New System.Drawing.Size(65, 17)
        Me.chkUser.TabIndex = 4
        Me.chkUser.Text = "User"
        Me.chkUser.UseVisualStyleBackColor = False
        '
        'chkType
        '
        Me.chkType.BackColor = System.Drawing.SystemColors.Control
        Me.chkType.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkType.Location = New System.Drawing.Point(8, 0)
        Me.chkType.Name = "chkType"
        Me.chkType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkType.Size = New System.Drawing.Size(65, 17)
        Me.chkType.TabIndex = 3
        Me.chkType.Text = "Type"
        Me.chkType.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Display which fields?"
        '
        'Separatorline1
        '
        Me.Separatorline1.Location = New System.Drawing.Point(208, 72)
        Me.Separatorline1.Name = "Separatorline1"
        Me.Separatorline1.Size = New System.Drawing.Size(73, 8)
        Me.Separatorline1.TabIndex = 19
        Me.Separatorline1.Text = "Separatorline1"
        '
        'Separatorline2
        '
        Me.Separatorline2.Location = New System.Drawing.Point(125, 15)
        Me.Separatorline2.Name = "Separatorline2"
        Me.Separatorline2.Size = New System.Drawing.Size(50, 17)
        Me.Separatorline2.TabIndex = 20
        Me.Separatorline2.Text = "Separatorline2"
        '
        'frmColumns
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(289, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.Separatorline2)
        Me.Controls.Add(Me.Separatorline1)
        Me.Controls.Add(Me.chkShowRaw)
        Me.Controls.Add(Me.chkTime)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.butDefault)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSystem)
        Me.Controls.Add(Me.picResult)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColumns"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Columns"
        Me.picResult.ResumeLayout(False)
        Me.picSystem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Separatorline1 As quadefen.separatorline
    Friend WithEvents Separatorline2 As quadefen.separatorline
#End Region
End Class
