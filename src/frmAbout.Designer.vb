Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAbout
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
    Public WithEvents labTitle As System.Windows.Forms.Label
    Public WithEvents labVersion As System.Windows.Forms.Label
    Public WithEvents labDescription As System.Windows.Forms.Label
    Public WithEvents butOk As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.labTitle = New System.Windows.Forms.Label
        Me.labVersion = New System.Windows.Forms.Label
        Me.labDescription = New System.Windows.Forms.Label
        Me.butOk = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(8, 8)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(209, 17)
        Me.labTitle.TabIndex = 1
        '
        'labVersion
        '
        Me.labVersion.Location = New System.Drawing.Point(8, 32)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(209, 17)
        Me.labVersion.TabIndex = 2
        '
        'labDescription
        '
        Me.labDescription.Location = New System.Drawing.Point(8, 56)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(289, 49)
        Me.labDescription.TabIndex = 3
        '
        'butOk
        '
        Me.butOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOk.Location = New System.Drawing.Point(224, 8)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(73, 25)
        Me.butOk.TabIndex = 0
        Me.butOk.Text = "OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butOk
        Me.ClientSize = New System.Drawing.Size(306, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labDescription)
        Me.Controls.Add(Me.butOk)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Information"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
