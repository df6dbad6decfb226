Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSerial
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
    Public WithEvents updownPort As System.Windows.Forms.NumericUpDown
    Public WithEvents comboBaud As System.Windows.Forms.ComboBox
    Public WithEvents opt8BitNP As System.Windows.Forms.RadioButton
    Public WithEvents opt7BitEP As System.Windows.Forms.RadioButton
    Public WithEvents butCancel As System.Windows.Forms.Button
    Public WithEvents butOk As System.Windows.Forms.Button
    Public WithEvents labPort As System.Windows.Forms.Label
    Public WithEvents labBaud As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.updownPort = New System.Windows.Forms.NumericUpDown
        Me.comboBaud = New System.Windows.Forms.ComboBox
        Me.opt8BitNP = New System.Windows.Forms.RadioButton
        Me.opt7BitEP = New System.Windows.Forms.RadioButton
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOk = New System.Windows.Forms.Button
        Me.labPort = New System.Windows.Forms.Label
        Me.labBaud = New System.Windows.Forms.Label
        CType(Me.updownPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labPort
        '
        Me.labPort.Location = New System.Drawing.Point(8, 12)
        Me.labPort.Name = "labPort"
        Me.labPort.Size = New System.Drawing.Size(65, 17)
        Me.labPort.TabIndex = 6
        Me.labPort.Text = "&Port:  COM"
        '
        'updownPort
        '
        Me.updownPort.Location = New System.Drawing.Point(80, 8)
        Me.updownPort.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.updownPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.updownPort.Name = "updownPort"
        Me.updownPort.Size = New System.Drawing.Size(57, 22)
        Me.updownPort.TabIndex = 0
        Me.updownPort.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'labBaud
        '
        Me.labBaud.Location = New System.Drawing.Point(8, 44)
        Me.labBaud.Name = "labBaud"
        Me.labBaud.Size = New System.Drawing.Size(65, 17)
        Me.labBaud.TabIndex = 7
        Me.labBaud.Text = "&Baud rate:"
        '
        'comboBaud
        '
        Me.comboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBaud.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.comboBaud.Location = New System.Drawing.Point(80, 40)
        Me.comboBaud.Name = "comboBaud"
        Me.comboBaud.Size = New System.Drawing.Size(97, 21)
        Me.comboBaud.TabIndex = 1
        '
        'opt8BitNP
        '
        Me.opt8BitNP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt8BitNP.Location = New System.Drawing.Point(16, 72)
        Me.opt8BitNP.Name = "opt8BitNP"
        Me.opt8BitNP.Size = New System.Drawing.Size(161, 17)
        Me.opt8BitNP.TabIndex = 2
        Me.opt8BitNP.TabStop = True
        Me.opt8BitNP.Text = "8 Bit, No Parity"
        '
        'opt7BitEP
        '
        Me.opt7BitEP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt7BitEP.Location = New System.Drawing.Point(16, 96)
        Me.opt7BitEP.Name = "opt7BitEP"
        Me.opt7BitEP.Size = New System.Drawing.Size(161, 17)
        Me.opt7BitEP.TabIndex = 3
        Me.opt7BitEP.TabStop = True
        Me.opt7BitEP.Text = "7 Bit, Even Parity"
        '
        'butOk
        '
        Me.butOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOk.Location = New System.Drawing.Point(200, 8)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(73, 25)
        Me.butOk.TabIndex = 4
        Me.butOk.Text = "OK"
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Location = New System.Drawing.Point(200, 40)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(73, 25)
        Me.butCancel.TabIndex = 5
        Me.butCancel.Text = "Cancel"
        '
        'frmSerial
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(282, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.labPort)
        Me.Controls.Add(Me.updownPort)
        Me.Controls.Add(Me.labBaud)
        Me.Controls.Add(Me.comboBaud)
        Me.Controls.Add(Me.opt8BitNP)
        Me.Controls.Add(Me.opt7BitEP)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.butCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSerial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Serial Settings"
        CType(Me.updownPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
