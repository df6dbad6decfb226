Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDownload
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
    Public WithEvents labAddress As System.Windows.Forms.Label
    Public WithEvents comboAddress As System.Windows.Forms.ComboBox
    Public WithEvents chkSystemLog As System.Windows.Forms.CheckBox
    Public WithEvents chkResultLog As System.Windows.Forms.CheckBox
    Public WithEvents butDownload As System.Windows.Forms.Button
    Public WithEvents butClose As System.Windows.Forms.Button
    Public WithEvents labStatus As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.labAddress = New System.Windows.Forms.Label
        Me.comboAddress = New System.Windows.Forms.ComboBox
        Me.chkSystemLog = New System.Windows.Forms.CheckBox
        Me.chkResultLog = New System.Windows.Forms.CheckBox
        Me.butDownload = New System.Windows.Forms.Button
        Me.butClose = New System.Windows.Forms.Button
        Me.labStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labAddress
        '
        Me.labAddress.Location = New System.Drawing.Point(8, 12)
        Me.labAddress.Name = "labAddress"
        Me.labAddress.Size = New System.Drawing.Size(57, 17)
        Me.labAddress.TabIndex = 5
        Me.labAddress.Text = "&Address:"
        '
        'comboAddress
        '
        Me.comboAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAddress.Location = New System.Drawing.Point(72, 8)
        Me.comboAddress.Name = "comboAddress"
        Me.comboAddress.Size = New System.Drawing.Size(129, 21)
        Me.comboAddress.TabIndex = 0
        '
        'chkSystemLog
        '
        Me.chkSystemLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystemLog.Location = New System.Drawing.Point(16, 40)
        Me.chkSystemLog.Name = "chkSystemLog"
        Me.chkSystemLog.Size = New System.Drawing.Size(113, 17)
        Me.chkSystemLog.TabIndex = 1
        Me.chkSystemLog.Text = "&System log"
        '
        'chkResultLog
        '
        Me.chkResultLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkResultLog.Location = New System.Drawing.Point(16, 64)
        Me.chkResultLog.Name = "chkResultLog"
        Me.chkResultLog.Size = New System.Drawing.Size(113, 17)
        Me.chkResultLog.TabIndex = 2
        Me.chkResultLog.Text = "&Result log"
        '
        'butDownload
        '
        Me.butDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDownload.Location = New System.Drawing.Point(216, 8)
        Me.butDownload.Name = "butDownload"
        Me.butDownload.Size = New System.Drawing.Size(73, 25)
        Me.butDownload.TabIndex = 3
        Me.butDownload.Text = "&Download"
        '
        'butClose
        '
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butClose.Location = New System.Drawing.Point(216, 40)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(73, 25)
        Me.butClose.TabIndex = 4
        Me.butClose.Text = "Close"
        '
        'labStatus
        '
        Me.labStatus.Location = New System.Drawing.Point(8, 92)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(281, 17)
        Me.labStatus.TabIndex = 6
        '
        'frmDownload
        '
        Me.AcceptButton = Me.butDownload
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(298, 140)
        Me.ControlBox = False
        Me.Controls.Add(Me.labAddress)
        Me.Controls.Add(Me.comboAddress)
        Me.Controls.Add(Me.chkSystemLog)
        Me.Controls.Add(Me.chkResultLog)
        Me.Controls.Add(Me.butDownload)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.labStatus)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDownload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
