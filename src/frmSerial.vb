Option Strict Off
Option Explicit On
Friend Class frmSerial
	Inherits System.Windows.Forms.Form

	Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
		'leave the serial settings as they were
		Me.Close()
	End Sub

	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		commsport = updownPort.Value
		commsbaud = comboBaud.Text
		' 8 bit goes with no parity and 7 bit with even parity, as settings.cfg stores them.
		If opt8BitNP.Checked Then
			commsparity = IO.Ports.Parity.None
		Else
			commsparity = IO.Ports.Parity.Even
		End If
		Me.Close()
	End Sub

	Private Sub frmSerial_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		updownPort.Value = commsport
		comboBaud.SelectedIndex = comboBaud.Items.IndexOf(commsbaud.ToString)
		If commsparity = IO.Ports.Parity.None Then
			opt8BitNP.Checked = True
		Else
			opt7BitEP.Checked = True
		End If
	End Sub
End Class
