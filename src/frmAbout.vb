' Fills the labels with the title, version and description from the running assembly's information
' when the form loads, and closes the form when OK is pressed.
Option Strict Off
Option Explicit On
Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		Me.Close()
	End Sub

	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		labTitle.Text = My.Application.Info.Title
		labVersion.Text = "Version " & My.Application.Info.Version.ToString
		labDescription.Text = My.Application.Info.Description
	End Sub
End Class
