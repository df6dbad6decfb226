Friend Class frmColumns
	Inherits System.Windows.Forms.Form
	
	' The columns as they were when the dialog opened, put back by Cancel after Default.
	Dim savedcolumns(,) As Byte
	
	Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
		showcolumn = savedcolumns
		changed = False
		Me.Close()
	End Sub
	
	Private Sub butDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butDefault.Click
		If currentview = 1 Then
			' Indices 0 and 1 have no enabled box in this dialog, so only Default sets them.
			showcolumn(1, 0) = 1
			showcolumn(1, 1) = 1
			showcolumn(1, 2) = 1
			showcolumn(1, 3) = 1
			showcolumn(1, 4) = 1
		Else
			showcolumn(2, 0) = 1
			showcolumn(2, 1) = 1
			showcolumn(2, 2) = 1
			showcolumn(2, 3) = 1
			' Limits is the only results column off by default; debug data at index 9 keeps its
			' current value.
			showcolumn(2, 4) = 0
			
			showcolumn(2, 5) = 1
			' Index 10 is the stability column, so its slot is out of sequence with the boxes
			' around it.
			showcolumn(2, 10) = 1
			showcolumn(2, 6) = 1
			showcolumn(2, 7) = 1
			showcolumn(2, 8) = 1
		End If
		SetupChks()
	End Sub
	
	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		If currentview = 1 Then
			showcolumn(1, 2) = chkType.Checked
			showcolumn(1, 3) = chkUser.Checked
		Else
			showcolumn(2, 2) = chkBatch.Checked
			showcolumn(2, 3) = chkOp.Checked
			showcolumn(2, 4) = chkLimits.Checked
			showcolumn(2, 5) = chkReading.Checked
			
			showcolumn(2, 10) = chkStability.Checked
			showcolumn(2, 6) = chkTemp.Checked
			showcolumn(2, 7) = chkOD.Checked
			showcolumn(2, 8) = chkConfig.Checked
			' When this box is hidden it still holds the value SetupChks loaded, so the setting is
			' written back unchanged.
			showcolumn(2, 9) = chkShowRaw.Checked
		End If
		changed = True
		Me.Close()
	End Sub
	
	
	Private Sub frmColumns_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		savedcolumns = showcolumn.Clone
		SetupChks()
		' Both panels sit at the same spot, so only one is shown, and the height is sized to fit
		' it.
		If currentview = 1 Then
			picSystem.Visible = True
			picResult.Visible = False
			Me.Height = 180
			chkShowRaw.Visible = False
		Else
			picSystem.Visible = False
			picResult.Visible = True
			Me.Height = 304
			If servicemode Then
				chkShowRaw.Visible = True
			Else
				chkShowRaw.Visible = False
			End If
		End If
		
	End Sub
	Sub SetupChks()
		If currentview = 1 Then
			' Any nonzero entry counts as shown.
			chkType.Checked = CBool(showcolumn(1, 2))
			chkUser.Checked = CBool(showcolumn(1, 3))
		Else
			chkBatch.Checked = CBool(showcolumn(2, 2))
			chkOp.Checked = CBool(showcolumn(2, 3))
			chkLimits.Checked = CBool(showcolumn(2, 4))
			chkReading.Checked = CBool(showcolumn(2, 5))
			
			chkStability.Checked = CBool(showcolumn(2, 10))
			chkTemp.Checked = CBool(showcolumn(2, 6))
			chkOD.Checked = CBool(showcolumn(2, 7))
			chkConfig.Checked = CBool(showcolumn(2, 8))
			chkShowRaw.Checked = CBool(showcolumn(2, 9))
		End If
	End Sub
End Class
