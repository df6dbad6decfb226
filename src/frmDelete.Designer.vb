Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDelete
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
    Public WithEvents optUpto As System.Windows.Forms.RadioButton
    Public WithEvents optAllResults As System.Windows.Forms.RadioButton
    Public WithEvents butCancel As System.Windows.Forms.Button
    Public WithEvents butOk As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.optUpto = New System.Windows.Forms.RadioButton
        Me.optAllResults = New System.Windows.Forms.RadioButton
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOk = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Separatorline1 = New separatorline
        Me.SuspendLayout()
        '
        'optUpto
        '
        Me.optUpto.BackColor = System.Drawing.SystemColors.Control
        Me.optUpto.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUpto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optUpto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUpto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUpto.Location = New System.Drawing.Point(16, 56)
        Me.optUpto.Name = "optUpto"
        Me.optUpto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUpto.Size = New System.Drawing.Size(97, 17)
        Me.optUpto.TabIndex = 3
        Me.optUpto.TabStop = True
        Me.optUpto.Text = "Entries up to..."
        Me.optUpto.UseVisualStyleBackColor = False
        '
        'optAllResults
        '
        Me.optAllResults.BackColor = System.Drawing.SystemColors.Control
        Me.optAllResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAllResults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAllResults.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAllResults.Location = New System.Drawing.Point(16, 32)
        Me.optAllResults.Name = "optAllResults"
        Me.optAllResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAllResults.Size = New System.Drawing.Size(89, 17)
        Me.optAllResults.TabIndex = 2
        Me.optAllResults.TabStop = True
        Me.optAllResults.Text = "All entries"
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
        Me.butCancel.Location = New System.Drawing.Point(232, 40)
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
        Me.butOk.Location = New System.Drawing.Point(232, 8)
        Me.butOk.Name = "butOk"
        Me.butOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butOk.Size = New System.Drawing.Size(73, 25)
        Me.butOk.TabIndex = 0
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = False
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
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Delete which entries?"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(32, 79)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(103, 22)
        Me.DateTimePicker1.TabIndex = 0
        '
        'Separatorline1
        '
        Me.Separatorline1.Location = New System.Drawing.Point(129, 16)
        Me.Separatorline1.Name = "Separatorline1"
        Me.Separatorline1.Size = New System.Drawing.Size(71, 8)
        Me.Separatorline1.TabIndex = 6
        Me.Separatorline1.Text = "Separatorline1"
        '
        'frmDelete
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(312, 116)
        Me.ControlBox = False
        Me.Controls.Add(Me.Separatorline1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.optUpto)
        Me.Controls.Add(Me.optAllResults)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDelete"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delete Entries"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Separatorline1 As separatorline
#End Region
End Class
