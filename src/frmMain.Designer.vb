<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
    Public commondialogSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents listview As System.Windows.Forms.ListView
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.commondialogSave = New System.Windows.Forms.SaveFileDialog
        Me.listview = New System.Windows.Forms.ListView
        Me.groupBotRight = New System.Windows.Forms.GroupBox
        Me.butSettings = New System.Windows.Forms.Button
        Me.butQuit = New System.Windows.Forms.Button
        Me.butInfo = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.butColumns = New System.Windows.Forms.Button
        Me.butFilter = New System.Windows.Forms.Button
        Me.comboSortOrder = New System.Windows.Forms.ComboBox
        Me.labColumns = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.labFilter = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.butCopy = New System.Windows.Forms.Button
        Me.butExport = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.butUpload = New System.Windows.Forms.Button
        Me.butDelete = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.butRemove = New System.Windows.Forms.Button
        Me.comboSerialNo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.optResultLog = New System.Windows.Forms.RadioButton
        Me.optSystemLog = New System.Windows.Forms.RadioButton
        Me.labResultNoOf = New System.Windows.Forms.Label
        Me.labSysLogNoOf = New System.Windows.Forms.Label
        Me.labResultLogUp = New System.Windows.Forms.Label
        Me.labLastSysLogUp = New System.Windows.Forms.Label
        Me.groupBotRight.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'listview
        '
        Me.listview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listview.AutoArrange = False
        Me.listview.BackColor = System.Drawing.Color.White
        Me.listview.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.listview.FullRowSelect = True
        Me.listview.GridLines = True
        Me.listview.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listview.Location = New System.Drawing.Point(8, 84)
        Me.listview.Name = "listview"
        Me.listview.Size = New System.Drawing.Size(665, 473)
        Me.listview.TabIndex = 2
        Me.listview.UseCompatibleStateImageBehavior = False
        Me.listview.View = System.Windows.Forms.View.Details
        '
        'groupBotRight
        '
        Me.groupBotRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBotRight.Controls.Add(Me.butSettings)
        Me.groupBotRight.Controls.Add(Me.butQuit)
        Me.groupBotRight.Controls.Add(Me.butInfo)
        Me.groupBotRight.Location = New System.Drawing.Point(680, 443)
        Me.groupBotRight.Name = "groupBotRight"
        Me.groupBotRight.Size = New System.Drawing.Size(131, 115)
        Me.groupBotRight.TabIndex = 33
        Me.groupBotRight.TabStop = False
        Me.groupBotRight.Text = "Program Control"
        '
        'butSettings
        '
        Me.butSettings.BackColor = System.Drawing.SystemColors.Control
        Me.butSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.butSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSettings.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSettings.Location = New System.Drawing.Point(8, 51)
        Me.butSettings.Name = "butSettings"
        Me.butSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butSettings.Size = New System.Drawing.Size(115, 25)
        Me.butSettings.TabIndex = 25
        Me.butSettings.Text = "Se&ttings"
        Me.butSettings.UseVisualStyleBackColor = False
        '
        'butQuit
        '
        Me.butQuit.BackColor = System.Drawing.SystemColors.Control
        Me.butQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.butQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butQuit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butQuit.Location = New System.Drawing.Point(8, 83)
        Me.butQuit.Name = "butQuit"
        Me.butQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butQuit.Size = New System.Drawing.Size(115, 25)
        Me.butQuit.TabIndex = 24
        Me.butQuit.Text = "&Quit"
        Me.butQuit.UseVisualStyleBackColor = False
        '
        'butInfo
        '
        Me.butInfo.BackColor = System.Drawing.SystemColors.Control
        Me.butInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.butInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butInfo.Location = New System.Drawing.Point(8, 19)
        Me.butInfo.Name = "butInfo"
        Me.butInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butInfo.Size = New System.Drawing.Size(115, 25)
        Me.butInfo.TabIndex = 23
        Me.butInfo.Text = "&Information"
        Me.butInfo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.butColumns)
        Me.GroupBox1.Controls.Add(Me.butFilter)
        Me.GroupBox1.Controls.Add(Me.comboSortOrder)
        Me.GroupBox1.Controls.Add(Me.labColumns)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.labFilter)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(680, 84)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(131, 160)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "View Options"
        '
        'butColumns
        '
        Me.butColumns.BackColor = System.Drawing.SystemColors.Control
        Me.butColumns.Cursor = System.Windows.Forms.Cursors.Default
        Me.butColumns.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butColumns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butColumns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butColumns.Location = New System.Drawing.Point(98, 131)
        Me.butColumns.Name = "butColumns"
        Me.butColumns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butColumns.Size = New System.Drawing.Size(25, 17)
        Me.butColumns.TabIndex = 29
        Me.butColumns.Text = "..."
        Me.butColumns.UseVisualStyleBackColor = False
        '
        'butFilter
        '
        Me.butFilter.BackColor = System.Drawing.SystemColors.Control
        Me.butFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.butFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFilter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butFilter.Location = New System.Drawing.Point(98, 83)
        Me.butFilter.Name = "butFilter"
        Me.butFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butFilter.Size = New System.Drawing.Size(25, 17)
        Me.butFilter.TabIndex = 25
        Me.butFilter.Text = "..."
        Me.butFilter.UseVisualStyleBackColor = False
        '
        'comboSortOrder
        '
        Me.comboSortOrder.BackColor = System.Drawing.SystemColors.Window
        Me.comboSortOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.comboSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSortOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.comboSortOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboSortOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comboSortOrder.Items.AddRange(New Object() {"Oldest first", "Newest first"})
        Me.comboSortOrder.Location = New System.Drawing.Point(11, 37)
        Me.comboSortOrder.Name = "comboSortOrder"
        Me.comboSortOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.comboSortOrder.Size = New System.Drawing.Size(115, 21)
        Me.comboSortOrder.TabIndex = 23
        '
        'labColumns
        '
        Me.labColumns.BackColor = System.Drawing.SystemColors.Control
        Me.labColumns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labColumns.Cursor = System.Windows.Forms.Cursors.Default
        Me.labColumns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labColumns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labColumns.Location = New System.Drawing.Point(11, 131)
        Me.labColumns.Name = "labColumns"
        Me.labColumns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labColumns.Size = New System.Drawing.Size(81, 17)
        Me.labColumns.TabIndex = 28
        Me.labColumns.Text = "Some filtered"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Colu&mns:"
        '
        'labFilter
        '
        Me.labFilter.BackColor = System.Drawing.SystemColors.Control
        Me.labFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.labFilter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labFilter.Location = New System.Drawing.Point(11, 83)
        Me.labFilter.Name = "labFilter"
        Me.labFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labFilter.Size = New System.Drawing.Size(81, 17)
        Me.labFilter.TabIndex = 26
        Me.labFilter.Text = " Show all"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Sort &Order:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "&Filter:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.butCopy)
        Me.GroupBox2.Controls.Add(Me.butExport)
        Me.GroupBox2.Location = New System.Drawing.Point(680, 250)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(131, 92)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Log Controls"
        '
        'butCopy
        '
        Me.butCopy.BackColor = System.Drawing.SystemColors.Control
        Me.butCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.butCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCopy.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCopy.Location = New System.Drawing.Point(8, 20)
        Me.butCopy.Name = "butCopy"
        Me.butCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butCopy.Size = New System.Drawing.Size(115, 25)
        Me.butCopy.TabIndex = 17
        Me.butCopy.Text = "&Copy"
        Me.butCopy.UseVisualStyleBackColor = False
        '
        'butExport
        '
        Me.butExport.BackColor = System.Drawing.SystemColors.Control
        Me.butExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.butExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butExport.Location = New System.Drawing.Point(8, 52)
        Me.butExport.Name = "butExport"
        Me.butExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butExport.Size = New System.Drawing.Size(115, 25)
        Me.butExport.TabIndex = 18
        Me.butExport.Text = "&Export"
        Me.butExport.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.butUpload)
        Me.GroupBox3.Controls.Add(Me.butDelete)
        Me.GroupBox3.Location = New System.Drawing.Point(680, 348)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(128, 86)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Data Management"
        '
        'butUpload
        '
        Me.butUpload.BackColor = System.Drawing.SystemColors.Control
        Me.butUpload.Cursor = System.Windows.Forms.Cursors.Default
        Me.butUpload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butUpload.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butUpload.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butUpload.Location = New System.Drawing.Point(7, 20)
        Me.butUpload.Name = "butUpload"
        Me.butUpload.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butUpload.Size = New System.Drawing.Size(115, 25)
        Me.butUpload.TabIndex = 26
        Me.butUpload.Text = "&Download"
        Me.butUpload.UseVisualStyleBackColor = False
        '
        'butDelete
        '
        Me.butDelete.BackColor = System.Drawing.SystemColors.Control
        Me.butDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.butDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDelete.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butDelete.Location = New System.Drawing.Point(8, 51)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butDelete.Size = New System.Drawing.Size(115, 25)
        Me.butDelete.TabIndex = 25
        Me.butDelete.Text = "De&lete"
        Me.butDelete.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.butRemove)
        Me.GroupBox4.Controls.Add(Me.comboSerialNo)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 72)
        Me.GroupBox4.TabIndex = 37
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Instrument Selection"
        '
        'butRemove
        '
        Me.butRemove.BackColor = System.Drawing.SystemColors.Control
        Me.butRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.butRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butRemove.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butRemove.Location = New System.Drawing.Point(148, 20)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butRemove.Size = New System.Drawing.Size(57, 22)
        Me.butRemove.TabIndex = 35
        Me.butRemove.Text = "Remove"
        Me.butRemove.UseVisualStyleBackColor = False
        '
        'comboSerialNo
        '
        Me.comboSerialNo.BackColor = System.Drawing.SystemColors.Window
        Me.comboSerialNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.comboSerialNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSerialNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.comboSerialNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboSerialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comboSerialNo.Location = New System.Drawing.Point(66, 21)
        Me.comboSerialNo.Name = "comboSerialNo"
        Me.comboSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.comboSerialNo.Size = New System.Drawing.Size(76, 21)
        Me.comboSerialNo.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(57, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Serial No:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.optResultLog)
        Me.GroupBox5.Controls.Add(Me.optSystemLog)
        Me.GroupBox5.Controls.Add(Me.labResultNoOf)
        Me.GroupBox5.Controls.Add(Me.labSysLogNoOf)
        Me.GroupBox5.Controls.Add(Me.labResultLogUp)
        Me.GroupBox5.Controls.Add(Me.labLastSysLogUp)
        Me.GroupBox5.Location = New System.Drawing.Point(243, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(430, 72)
        Me.GroupBox5.TabIndex = 38
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Log Selection"
        '
        'optResultLog
        '
        Me.optResultLog.BackColor = System.Drawing.SystemColors.Control
        Me.optResultLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.optResultLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optResultLog.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optResultLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optResultLog.Location = New System.Drawing.Point(12, 46)
        Me.optResultLog.Name = "optResultLog"
        Me.optResultLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optResultLog.Size = New System.Drawing.Size(81, 17)
        Me.optResultLog.TabIndex = 30
        Me.optResultLog.TabStop = True
        Me.optResultLog.Text = "&Reading Log"
        Me.optResultLog.UseVisualStyleBackColor = False
        '
        'optSystemLog
        '
        Me.optSystemLog.BackColor = System.Drawing.SystemColors.Control
        Me.optSystemLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSystemLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optSystemLog.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSystemLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSystemLog.Location = New System.Drawing.Point(12, 23)
        Me.optSystemLog.Name = "optSystemLog"
        Me.optSystemLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSystemLog.Size = New System.Drawing.Size(81, 17)
        Me.optSystemLog.TabIndex = 29
        Me.optSystemLog.TabStop = True
        Me.optSystemLog.Text = "&System Log"
        Me.optSystemLog.UseVisualStyleBackColor = False
        '
        'labResultNoOf
        '
        Me.labResultNoOf.BackColor = System.Drawing.SystemColors.Control
        Me.labResultNoOf.Cursor = System.Windows.Forms.Cursors.Default
        Me.labResultNoOf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.labResultNoOf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResultNoOf.ForeColor = System.Drawing.SystemColors.GrayText
        Me.labResultNoOf.Location = New System.Drawing.Point(116, 47)
        Me.labResultNoOf.Name = "labResultNoOf"
        Me.labResultNoOf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labResultNoOf.Size = New System.Drawing.Size(81, 17)
        Me.labResultNoOf.TabIndex = 34
        Me.labResultNoOf.Text = "4096 results."
        '
        'labSysLogNoOf
        '
        Me.labSysLogNoOf.BackColor = System.Drawing.SystemColors.Control
        Me.labSysLogNoOf.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSysLogNoOf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.labSysLogNoOf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSysLogNoOf.ForeColor = System.Drawing.SystemColors.GrayText
        Me.labSysLogNoOf.Location = New System.Drawing.Point(116, 24)
        Me.labSysLogNoOf.Name = "labSysLogNoOf"
        Me.labSysLogNoOf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSysLogNoOf.Size = New System.Drawing.Size(81, 17)
        Me.labSysLogNoOf.TabIndex = 33
        Me.labSysLogNoOf.Text = "4096 events."
        '
        'labResultLogUp
        '
        Me.labResultLogUp.BackColor = System.Drawing.SystemColors.Control
        Me.labResultLogUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.labResultLogUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.labResultLogUp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResultLogUp.ForeColor = System.Drawing.SystemColors.GrayText
        Me.labResultLogUp.Location = New System.Drawing.Point(203, 47)
        Me.labResultLogUp.Name = "labResultLogUp"
        Me.labResultLogUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labResultLogUp.Size = New System.Drawing.Size(221, 17)
        Me.labResultLogUp.TabIndex = 32
        Me.labResultLogUp.Text = "Last downloaded x days ago"
        '
        'labLastSysLogUp
        '
        Me.labLastSysLogUp.BackColor = System.Drawing.SystemColors.Control
        Me.labLastSysLogUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.labLastSysLogUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.labLastSysLogUp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastSysLogUp.ForeColor = System.Drawing.SystemColors.GrayText
        Me.labLastSysLogUp.Location = New System.Drawing.Point(203, 24)
        Me.labLastSysLogUp.Name = "labLastSysLogUp"
        Me.labLastSysLogUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labLastSysLogUp.Size = New System.Drawing.Size(221, 17)
        Me.labLastSysLogUp.TabIndex = 31
        Me.labLastSysLogUp.Text = "Last downloaded x days ago"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(820, 568)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.groupBotRight)
        Me.Controls.Add(Me.listview)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(800, 606)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "PRIRORIO Log Acquisition Program"
        Me.groupBotRight.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupBotRight As System.Windows.Forms.GroupBox
    Public WithEvents butSettings As System.Windows.Forms.Button
    Public WithEvents butQuit As System.Windows.Forms.Button
    Public WithEvents butInfo As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents butColumns As System.Windows.Forms.Button
    Public WithEvents butFilter As System.Windows.Forms.Button
    Public WithEvents comboSortOrder As System.Windows.Forms.ComboBox
    Public WithEvents labColumns As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents labFilter As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents butCopy As System.Windows.Forms.Button
    Public WithEvents butExport As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents butUpload As System.Windows.Forms.Button
    Public WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents butRemove As System.Windows.Forms.Button
    Public WithEvents comboSerialNo As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents optResultLog As System.Windows.Forms.RadioButton
    Public WithEvents optSystemLog As System.Windows.Forms.RadioButton
    Public WithEvents labResultNoOf As System.Windows.Forms.Label
    Public WithEvents labSysLogNoOf As System.Windows.Forms.Label
    Public WithEvents labResultLogUp As System.Windows.Forms.Label
    Public WithEvents labLastSysLogUp As System.Windows.Forms.Label
#End Region
End Class
