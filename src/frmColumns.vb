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
		If currentview = SYSTEMLOG Then
			' Indices 0 and 1 have no enabled box in this dialog, so only Default sets them.
			showcolumn(SYSTEMLOG, 0) = 1
			showcolumn(SYSTEMLOG, 1) = 1
			showcolumn(SYSTEMLOG, 2) = 1
			showcolumn(SYSTEMLOG, 3) = 1
			showcolumn(SYSTEMLOG, 4) = 1
		Else
			showcolumn(RESULTLOG, 0) = 1
			showcolumn(RESULTLOG, 1) = 1
			showcolumn(RESULTLOG, 2) = 1
			showcolumn(RESULTLOG, 3) = 1
			' Limits is the only results column off by default; debug data at index 9 keeps its
			' current value.
			showcolumn(RESULTLOG, 4) = 0
			
			showcolumn(RESULTLOG, 5) = 1
			' Index 10 is the stability column, so its slot is out of sequence with the boxes
			' around it.
			showcolumn(RESULTLOG, 10) = 1
			showcolumn(RESULTLOG, 6) = 1
			showcolumn(RESULTLOG, 7) = 1
			showcolumn(RESULTLOG, 8) = 1
		End If
		SetupChks()
	End Sub
	
	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		If currentview = SYSTEMLOG Then
			showcolumn(SYSTEMLOG, 2) = chkType.Checked
			showcolumn(SYSTEMLOG, 3) = chkUser.Checked
		Else
			showcolumn(RESULTLOG, 2) = chkBatch.Checked
			showcolumn(RESULTLOG, 3) = chkOp.Checked
			showcolumn(RESULTLOG, 4) = chkLimits.Checked
			showcolumn(RESULTLOG, 5) = chkReading.Checked
			
			showcolumn(RESULTLOG, 10) = chkStability.Checked
			showcolumn(RESULTLOG, 6) = chkTemp.Checked
			showcolumn(RESULTLOG, 7) = chkOD.Checked
			showcolumn(RESULTLOG, 8) = chkConfig.Checked
			' When this box is hidden it still holds the value SetupChks loaded, so the setting is
			' written back unchanged.
			showcolumn(RESULTLOG, 9) = chkShowRaw.Checked
		End If
		changed = True
		Me.Close()
	End Sub
	
	
	Private Sub frmColumns_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		savedcolumns = showcolumn.Clone
		SetupChks()
		' Both panels sit at the same spot, so only one is shown, and the height is sized to fit
		' it.
		If currentview = SYSTEMLOG Then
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
		If currentview = SYSTEMLOG Then
			' Any nonzero entry counts as shown.
			chkType.Checked = CBool(showcolumn(SYSTEMLOG, 2))
			chkUser.Checked = CBool(showcolumn(SYSTEMLOG, 3))
		Else
			chkBatch.Checked = CBool(showcolumn(RESULTLOG, 2))
			chkOp.Checked = CBool(showcolumn(RESULTLOG, 3))
			chkLimits.Checked = CBool(showcolumn(RESULTLOG, 4))
			chkReading.Checked = CBool(showcolumn(RESULTLOG, 5))
			
			chkStability.Checked = CBool(showcolumn(RESULTLOG, 10))
			chkTemp.Checked = CBool(showcolumn(RESULTLOG, 6))
			chkOD.Checked = CBool(showcolumn(RESULTLOG, 7))
			chkConfig.Checked = CBool(showcolumn(RESULTLOG, 8))
			chkShowRaw.Checked = CBool(showcolumn(RESULTLOG, 9))
		End If
	End Sub
End Class
