<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFilter
	Inherits System.Windows.Forms.Form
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
	Public WithEvents chkOldSecurity As System.Windows.Forms.CheckBox
	Public WithEvents chkOldShowAll As System.Windows.Forms.CheckBox
	Public WithEvents chkOldInfo As System.Windows.Forms.CheckBox
	Public WithEvents chkOldDataSaved As System.Windows.Forms.CheckBox
	Public WithEvents chkOldPower As System.Windows.Forms.CheckBox
	Public WithEvents chkOldError As System.Windows.Forms.CheckBox
	Public WithEvents chkOldConfig As System.Windows.Forms.CheckBox
	Public WithEvents chkOldCalib As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents picSysLogOld As System.Windows.Forms.Panel
	Public WithEvents optBetween As System.Windows.Forms.RadioButton
	Public WithEvents optToday As System.Windows.Forms.RadioButton
	Public WithEvents optAllResults As System.Windows.Forms.RadioButton
	Public WithEvents butCancel As System.Windows.Forms.Button
	Public WithEvents butOk As System.Windows.Forms.Button
	Public WithEvents labBetween As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picSysLogOld = New System.Windows.Forms.Panel()
        Me.chkOldSecurity = New System.Windows.Forms.CheckBox()
        Me.chkOldShowAll = New System.Windows.Forms.CheckBox()
        Me.chkOldInfo = New System.Windows.Forms.CheckBox()
        Me.chkOldDataSaved = New System.Windows.Forms.CheckBox()
        Me.chkOldPower = New System.Windows.Forms.CheckBox()
        Me.chkOldError = New System.Windows.Forms.CheckBox()
        Me.chkOldConfig = New System.Windows.Forms.CheckBox()
        Me.chkOldCalib = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optBetween = New System.Windows.Forms.RadioButton()
        Me.optToday = New System.Windows.Forms.RadioButton()
        Me.optAllResults = New System.Windows.Forms.RadioButton()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOk = New System.Windows.Forms.Button()
        Me.labBetween = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPickerStart = New System.Windows.Forms.DateTimePicker()
        Me.DTPickerEnd = New System.Windows.Forms.DateTimePicker()
        Me.chkNewSecurity = New System.Windows.Forms.CheckBox()
        Me.chkNewShowAll = New System.Windows.Forms.CheckBox()
        Me.chkNewInfo = New System.Windows.Forms.CheckBox()
        Me.chkNewPower = New System.Windows.Forms.CheckBox()
        Me.chkNewError = New System.Windows.Forms.CheckBox()
        Me.chkNewConfig = New System.Windows.Forms.CheckBox()
        Me.chkNewCalib = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picSysLogNew = New System.Windows.Forms.Panel()
        Me.chkNewFileSaved = New System.Windows.Forms.CheckBox()
        Me.Separatorline1 = New quadefen.separatorline()
        Me.Separatorline3 = New quadefen.separatorline()
        Me.Separatorline2 = New quadefen.separatorline()
        Me.picSysLogOld.SuspendLayout()
        Me.picSysLogNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'picSysLogOld
        '
        Me.picSysLogOld.BackColor = System.Drawing.SystemColors.Control
        Me.picSysLogOld.Controls.Add(Me.Separatorline2)
        Me.picSysLogOld.Controls.Add(Me.chkOldSecurity)
        Me.picSysLogOld.Controls.Add(Me.chkOldShowAll)
        Me.picSysLogOld.Controls.Add(Me.chkOldInfo)
        Me.picSysLogOld.Controls.Add(Me.chkOldDataSaved)
        Me.picSysLogOld.Controls.Add(Me.chkOldPower)
        Me.picSysLogOld.Controls.Add(Me.chkOldError)
        Me.picSysLogOld.Controls.Add(Me.chkOldConfig)
        Me.picSysLogOld.Controls.Add(Me.chkOldCalib)
        Me.picSysLogOld.Controls.Add(Me.Label1)
        Me.picSysLogOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSysLogOld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSysLogOld.Location = New System.Drawing.Point(8, 144)
        Me.picSysLogOld.Name = "picSysLogOld"
        Me.picSysLogOld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSysLogOld.Size = New System.Drawing.Size(241, 225)
        Me.picSysLogOld.TabIndex = 0
        Me.picSysLogOld.TabStop = True
        '
        'chkOldSecurity
        '
        Me.chkOldSecurity.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldSecurity.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldSecurity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldSecurity.Location = New System.Drawing.Point(16, 144)
        Me.chkOldSecurity.Name = "chkOldSecurity"
        Me.chkOldSecurity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldSecurity.Size = New System.Drawing.Size(105, 17)
        Me.chkOldSecurity.TabIndex = 18
        Me.chkOldSecurity.Text = "Securit&y"
        Me.chkOldSecurity.UseVisualStyleBackColor = False
        '
        'chkOldShowAll
        '
        Me.chkOldShowAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldShowAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldShowAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldShowAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldShowAll.Location = New System.Drawing.Point(16, 200)
        Me.chkOldShowAll.Name = "chkOldShowAll"
        Me.chkOldShowAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldShowAll.Size = New System.Drawing.Size(97, 17)
        Me.chkOldShowAll.TabIndex = 10
        Me.chkOldShowAll.Text = "&Show All"
        Me.chkOldShowAll.UseVisualStyleBackColor = False
        '
        'chkOldInfo
        '
        Me.chkOldInfo.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldInfo.Location = New System.Drawing.Point(16, 168)
        Me.chkOldInfo.Name = "chkOldInfo"
        Me.chkOldInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldInfo.Size = New System.Drawing.Size(113, 17)
        Me.chkOldInfo.TabIndex = 6
        Me.chkOldInfo.Text = "&Information"
        Me.chkOldInfo.UseVisualStyleBackColor = False
        '
        'chkOldDataSaved
        '
        Me.chkOldDataSaved.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldDataSaved.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldDataSaved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldDataSaved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldDataSaved.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldDataSaved.Location = New System.Drawing.Point(16, 120)
        Me.chkOldDataSaved.Name = "chkOldDataSaved"
        Me.chkOldDataSaved.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldDataSaved.Size = New System.Drawing.Size(113, 17)
        Me.chkOldDataSaved.TabIndex = 5
        Me.chkOldDataSaved.Text = "&Data Saved"
        Me.chkOldDataSaved.UseVisualStyleBackColor = False
        '
        'chkOldPower
        '
        Me.chkOldPower.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldPower.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldPower.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldPower.Location = New System.Drawing.Point(16, 96)
        Me.chkOldPower.Name = "chkOldPower"
        Me.chkOldPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldPower.Size = New System.Drawing.Size(113, 17)
        Me.chkOldPower.TabIndex = 4
        Me.chkOldPower.Text = "&Power Status"
        Me.chkOldPower.UseVisualStyleBackColor = False
        '
        'chkOldError
        '
        Me.chkOldError.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldError.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldError.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldError.Location = New System.Drawing.Point(16, 72)
        Me.chkOldError.Name = "chkOldError"
        Me.chkOldError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldError.Size = New System.Drawing.Size(113, 17)
        Me.chkOldError.TabIndex = 3
        Me.chkOldError.Text = "&Error Messages"
        Me.chkOldError.UseVisualStyleBackColor = False
        '
        'chkOldConfig
        '
        Me.chkOldConfig.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldConfig.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldConfig.Location = New System.Drawing.Point(16, 48)
        Me.chkOldConfig.Name = "chkOldConfig"
        Me.chkOldConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldConfig.Size = New System.Drawing.Size(113, 17)
        Me.chkOldConfig.TabIndex = 2
        Me.chkOldConfig.Text = "C&onfiguration"
        Me.chkOldConfig.UseVisualStyleBackColor = False
        '
        'chkOldCalib
        '
        Me.chkOldCalib.BackColor = System.Drawing.SystemColors.Control
        Me.chkOldCalib.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOldCalib.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOldCalib.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOldCalib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOldCalib.Location = New System.Drawing.Point(16, 24)
        Me.chkOldCalib.Name = "chkOldCalib"
        Me.chkOldCalib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOldCalib.Size = New System.Drawing.Size(113, 17)
        Me.chkOldCalib.TabIndex = 1
        Me.chkOldCalib.Text = "&Calibration"
        Me.chkOldCalib.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Show Message Types..."
        '
        'optBetween
        '
        Me.optBetween.BackColor = System.Drawing.SystemColors.Control
        Me.optBetween.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBetween.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optBetween.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBetween.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBetween.Location = New System.Drawing.Point(24, 80)
        Me.optBetween.Name = "optBetween"
        Me.optBetween.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBetween.Size = New System.Drawing.Size(105, 17)
        Me.optBetween.TabIndex = 14
        Me.optBetween.TabStop = True
        Me.optBetween.Text = "&Between ..."
        Me.optBetween.UseVisualStyleBackColor = False
        '
        'optToday
        '
        Me.optToday.BackColor = System.Drawing.SystemColors.Control
        Me.optToday.Cursor = System.Windows.Forms.Cursors.Default
        Me.optToday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optToday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optToday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optToday.Location = New System.Drawing.Point(24, 56)
        Me.optToday.Name = "optToday"
        Me.optToday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optToday.Size = New System.Drawing.Size(121, 17)
        Me.optToday.TabIndex = 12
        Me.optToday.TabStop = True
        Me.optToday.Text = "&Today's Only"
        Me.optToday.UseVisualStyleBackColor = False
        '
        'optAllResults
        '
        Me.optAllResults.BackColor = System.Drawing.SystemColors.Control
        Me.optAllResults.Checked = True
        Me.optAllResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAllResults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAllResults.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAllResults.Location = New System.Drawing.Point(24, 32)
        Me.optAllResults.Name = "optAllResults"
        Me.optAllResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAllResults.Size = New System.Drawing.Size(121, 17)
        Me.optAllResults.TabIndex = 11
        Me.optAllResults.TabStop = True
        Me.optAllResults.Text = "&All Dates"
        Me.optAllResults.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(264, 40)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCancel.Size = New System.Drawing.Size(73, 25)
        Me.butCancel.TabIndex = 9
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
        Me.butOk.Location = New System.Drawing.Point(264, 8)
        Me.butOk.Name = "butOk"
        Me.butOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOk.Size = New System.Drawing.Size(73, 25)
        Me.butOk.TabIndex = 8
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'labBetween
        '
        Me.labBetween.BackColor = System.Drawing.SystemColors.Control
        Me.labBetween.Cursor = System.Windows.Forms.Cursors.Default
        Me.labBetween.Enabled = False
        Me.labBetween.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBetween.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labBetween.Location = New System.Drawing.Point(128, 110)
        Me.labBetween.Name = "labBetween"
        Me.labBetween.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labBetween.Size = New System.Drawing.Size(33, 17)
        Me.labBetween.TabIndex = 16
        Me.labBetween.Text = "and"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Show Entries Taken"
        '
        'DTPickerStart
        '
        Me.DTPickerStart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPickerStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerStart.Location = New System.Drawing.Point(42, 106)
        Me.DTPickerStart.Name = "DTPickerStart"
        Me.DTPickerStart.Size = New System.Drawing.Size(80, 22)
        Me.DTPickerStart.TabIndex = 19
        '
        'DTPickerEnd
        '
        Me.DTPickerEnd.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPickerEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerEnd.Location = New System.Drawing.Point(158, 106)
        Me.DTPickerEnd.Name = "DTPickerEnd"
        Me.DTPickerEnd.Size = New System.Drawing.Size(80, 22)
        Me.DTPickerEnd.TabIndex = 20
        '
        'chkNewSecurity
        '
        Me.chkNewSecurity.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewSecurity.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewSecurity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewSecurity.Location = New System.Drawing.Point(16, 143)
        Me.chkNewSecurity.Name = "chkNewSecurity"
        Me.chkNewSecurity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewSecurity.Size = New System.Drawing.Size(105, 17)
        Me.chkNewSecurity.TabIndex = 32
        Me.chkNewSecurity.Text = "Securit&y"
        Me.chkNewSecurity.UseVisualStyleBackColor = False
        '
        'chkNewShowAll
        '
        Me.chkNewShowAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewShowAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewShowAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewShowAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewShowAll.Location = New System.Drawing.Point(16, 199)
        Me.chkNewShowAll.Name = "chkNewShowAll"
        Me.chkNewShowAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewShowAll.Size = New System.Drawing.Size(97, 17)
        Me.chkNewShowAll.TabIndex = 31
        Me.chkNewShowAll.Text = "&Show All"
        Me.chkNewShowAll.UseVisualStyleBackColor = False
        '
        'chkNewInfo
        '
        Me.chkNewInfo.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewInfo.Location = New System.Drawing.Point(16, 118)
        Me.chkNewInfo.Name = "chkNewInfo"
        Me.chkNewInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewInfo.Size = New System.Drawing.Size(113, 17)
        Me.chkNewInfo.TabIndex = 29
        Me.chkNewInfo.Text = "&Information"
        Me.chkNewInfo.UseVisualStyleBackColor = False
        '
        'chkNewPower
        '
        Me.chkNewPower.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewPower.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewPower.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewPower.Location = New System.Drawing.Point(16, 95)
        Me.chkNewPower.Name = "chkNewPower"
        Me.chkNewPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewPower.Size = New System.Drawing.Size(113, 17)
        Me.chkNewPower.TabIndex = 27
        Me.chkNewPower.Text = "&Power Status"
        Me.chkNewPower.UseVisualStyleBackColor = False
        '
        'chkNewError
        '
        Me.chkNewError.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewError.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewError.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewError.Location = New System.Drawing.Point(16, 71)
        Me.chkNewError.Name = "chkNewError"
        Me.chkNewError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewError.Size = New System.Drawing.Size(113, 17)
        Me.chkNewError.TabIndex = 26
        Me.chkNewError.Text = "&Error Messages"
        Me.chkNewError.UseVisualStyleBackColor = False
        '
        'chkNewConfig
        '
        Me.chkNewConfig.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewConfig.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewConfig.Location = New System.Drawing.Point(16, 47)
        Me.chkNewConfig.Name = "chkNewConfig"
        Me.chkNewConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewConfig.Size = New System.Drawing.Size(113, 17)
        Me.chkNewConfig.TabIndex = 25
        Me.chkNewConfig.Text = "C&onfiguration"
        Me.chkNewConfig.UseVisualStyleBackColor = False
        '
        'chkNewCalib
        '
        Me.chkNewCalib.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewCalib.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewCalib.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewCalib.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewCalib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewCalib.Location = New System.Drawing.Point(16, 24)
        Me.chkNewCalib.Name = "chkNewCalib"
        Me.chkNewCalib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewCalib.Size = New System.Drawing.Size(113, 17)
        Me.chkNewCalib.TabIndex = 24
        Me.chkNewCalib.Text = "&Calibration"
        Me.chkNewCalib.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(137, 17)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Show Message Types..."
        '
        'picSysLogNew
        '
        Me.picSysLogNew.Controls.Add(Me.Separatorline3)
        Me.picSysLogNew.Controls.Add(Me.chkNewFileSaved)
        Me.picSysLogNew.Controls.Add(Me.Label4)
        Me.picSysLogNew.Controls.Add(Me.chkNewSecurity)
        Me.picSysLogNew.Controls.Add(Me.chkNewCalib)
        Me.picSysLogNew.Controls.Add(Me.chkNewShowAll)
        Me.picSysLogNew.Controls.Add(Me.chkNewConfig)
        Me.picSysLogNew.Controls.Add(Me.chkNewInfo)
        Me.picSysLogNew.Controls.Add(Me.chkNewError)
        Me.picSysLogNew.Controls.Add(Me.chkNewPower)
        Me.picSysLogNew.Location = New System.Drawing.Point(8, 144)
        Me.picSysLogNew.Name = "picSysLogNew"
        Me.picSysLogNew.Size = New System.Drawing.Size(241, 225)
        Me.picSysLogNew.TabIndex = 33
        '
        'chkNewFileSaved
        '
        Me.chkNewFileSaved.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewFileSaved.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNewFileSaved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewFileSaved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewFileSaved.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewFileSaved.Location = New System.Drawing.Point(16, 166)
        Me.chkNewFileSaved.Name = "chkNewFileSaved"
        Me.chkNewFileSaved.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewFileSaved.Size = New System.Drawing.Size(105, 17)
        Me.chkNewFileSaved.TabIndex = 33
        Me.chkNewFileSaved.Text = "File Saved"
        Me.chkNewFileSaved.UseVisualStyleBackColor = False
        '
        'Separatorline1
        '
        Me.Separatorline1.Location = New System.Drawing.Point(118, 16)
        Me.Separatorline1.Name = "Separatorline1"
        Me.Separatorline1.Size = New System.Drawing.Size(119, 16)
        Me.Separatorline1.TabIndex = 21
        Me.Separatorline1.Text = "Separatorline1"
        '
        'Separatorline3
        '
        Me.Separatorline3.Location = New System.Drawing.Point(128, 7)
        Me.Separatorline3.Name = "Separatorline3"
        Me.Separatorline3.Size = New System.Drawing.Size(98, 9)
        Me.Separatorline3.TabIndex = 34
        Me.Separatorline3.Text = "Separatorline3"
        '
        'Separatorline2
        '
        Me.Separatorline2.Location = New System.Drawing.Point(130, 7)
        Me.Separatorline2.Name = "Separatorline2"
        Me.Separatorline2.Size = New System.Drawing.Size(98, 9)
        Me.Separatorline2.TabIndex = 19
        Me.Separatorline2.Text = "Separatorline2"
        '
        'frmFilter
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(345, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.Separatorline1)
        Me.Controls.Add(Me.DTPickerEnd)
        Me.Controls.Add(Me.DTPickerStart)
        Me.Controls.Add(Me.optBetween)
        Me.Controls.Add(Me.optToday)
        Me.Controls.Add(Me.optAllResults)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.labBetween)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picSysLogNew)
        Me.Controls.Add(Me.picSysLogOld)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filtering"
        Me.picSysLogOld.ResumeLayout(False)
        Me.picSysLogNew.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DTPickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPickerEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Separatorline1 As separatorline
	Friend WithEvents Separatorline2 As separatorline
	Public WithEvents chkNewSecurity As System.Windows.Forms.CheckBox
	Public WithEvents chkNewShowAll As System.Windows.Forms.CheckBox
	Public WithEvents chkNewInfo As System.Windows.Forms.CheckBox
	Public WithEvents chkNewPower As System.Windows.Forms.CheckBox
	Public WithEvents chkNewError As System.Windows.Forms.CheckBox
	Public WithEvents chkNewConfig As System.Windows.Forms.CheckBox
	Public WithEvents chkNewCalib As System.Windows.Forms.CheckBox
	Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picSysLogNew As System.Windows.Forms.Panel
    Friend WithEvents Separatorline3 As separatorline
    Public WithEvents chkNewFileSaved As System.Windows.Forms.CheckBox
#End Region
End Class
