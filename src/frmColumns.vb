''' <summary>
''' Lets the user pick which columns the system-log or result-log view shows, editing the shared
''' showcolumn table, which has one row per view. On load the form snapshots the table and fills the
''' checkboxes from it. OK writes the boxes back and sets changed to True. Cancel restores the
''' snapshot and sets changed to False. Default writes preset values straight into showcolumn, so
''' only Cancel can undo it. currentview chooses the row, panel and height throughout.
''' </summary>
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
			' Date and time have no enabled box in this dialog, so only Default sets them.
			showcolumn(SYSTEMLOG, FIELD_DATE) = 1
			showcolumn(SYSTEMLOG, FIELD_TIME) = 1
			showcolumn(SYSTEMLOG, FIELD_TYPE) = 1
			showcolumn(SYSTEMLOG, FIELD_USER) = 1
			showcolumn(SYSTEMLOG, FIELD_TEXT) = 1
		Else
			showcolumn(RESULTLOG, FIELD_DATE) = 1
			showcolumn(RESULTLOG, FIELD_TIME) = 1
			showcolumn(RESULTLOG, FIELD_BATCH) = 1
			showcolumn(RESULTLOG, FIELD_OP) = 1
			' Limits is the only result column that Default turns off; the raw column is left at
			' its current value.
			showcolumn(RESULTLOG, FIELD_LIMIT) = 0
			
			showcolumn(RESULTLOG, FIELD_READING) = 1
			showcolumn(RESULTLOG, FIELD_STABILITY) = 1
			showcolumn(RESULTLOG, FIELD_TEMP) = 1
			showcolumn(RESULTLOG, FIELD_OD) = 1
			showcolumn(RESULTLOG, FIELD_CONFIG) = 1
		End If
		SetupChks()
	End Sub
	
	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		If currentview = SYSTEMLOG Then
			' Storing a Boolean in a Byte turns True into a nonzero value, which CBool in
			' SetupChks reads back as checked. Date and time are not written here, so they keep
			' their current values.
			showcolumn(SYSTEMLOG, FIELD_TYPE) = chkType.Checked
			showcolumn(SYSTEMLOG, FIELD_USER) = chkUser.Checked
		Else
			showcolumn(RESULTLOG, FIELD_BATCH) = chkBatch.Checked
			showcolumn(RESULTLOG, FIELD_OP) = chkOp.Checked
			showcolumn(RESULTLOG, FIELD_LIMIT) = chkLimits.Checked
			showcolumn(RESULTLOG, FIELD_READING) = chkReading.Checked
			
			showcolumn(RESULTLOG, FIELD_STABILITY) = chkStability.Checked
			showcolumn(RESULTLOG, FIELD_TEMP) = chkTemp.Checked
			showcolumn(RESULTLOG, FIELD_OD) = chkOD.Checked
			showcolumn(RESULTLOG, FIELD_CONFIG) = chkConfig.Checked
			' This is written even when the box is hidden outside service mode, so it keeps the
			' value SetupChks loaded into it.
			showcolumn(RESULTLOG, FIELD_RAW) = chkShowRaw.Checked
		End If
		changed = True
		Me.Close()
	End Sub
	
	
	Private Sub frmColumns_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Clone gives a separate array, so later edits to showcolumn leave this snapshot
		' unchanged.
		savedcolumns = showcolumn.Clone
		SetupChks()
		If currentview = SYSTEMLOG Then
			picSystem.Visible = True
			picResult.Visible = False
			Me.Height = 180
			chkShowRaw.Visible = False
		Else
			picSystem.Visible = False
			picResult.Visible = True
			Me.Height = 304
			' The raw-reading option is offered only in service mode.
			If servicemode Then
				chkShowRaw.Visible = True
			Else
				chkShowRaw.Visible = False
			End If
		End If
		
	End Sub
	''' <summary>
	''' Copies the current view's row into the boxes, treating any nonzero byte as checked; it runs
	''' at load and again after Default.
	''' </summary>
	Sub SetupChks()
		If currentview = SYSTEMLOG Then
			chkType.Checked = CBool(showcolumn(SYSTEMLOG, FIELD_TYPE))
			chkUser.Checked = CBool(showcolumn(SYSTEMLOG, FIELD_USER))
		Else
			chkBatch.Checked = CBool(showcolumn(RESULTLOG, FIELD_BATCH))
			chkOp.Checked = CBool(showcolumn(RESULTLOG, FIELD_OP))
			chkLimits.Checked = CBool(showcolumn(RESULTLOG, FIELD_LIMIT))
			chkReading.Checked = CBool(showcolumn(RESULTLOG, FIELD_READING))
			
			chkStability.Checked = CBool(showcolumn(RESULTLOG, FIELD_STABILITY))
			chkTemp.Checked = CBool(showcolumn(RESULTLOG, FIELD_TEMP))
			chkOD.Checked = CBool(showcolumn(RESULTLOG, FIELD_OD))
			chkConfig.Checked = CBool(showcolumn(RESULTLOG, FIELD_CONFIG))
			chkShowRaw.Checked = CBool(showcolumn(RESULTLOG, FIELD_RAW))
		End If
	End Sub
End Class
