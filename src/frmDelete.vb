Option Strict Off
Option Explicit On
Friend Class frmDelete
	Inherits System.Windows.Forms.Form
	
	Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
		Me.Close()
	End Sub
	
	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		Dim i As Integer
		Dim inp(8192) As Boolean
		Dim j As Integer
		
		Dim resultcopy(RESULTMAXSTORED) As resulttype
		Dim syslogcopy(SYSLOGMAXSTORED) As syslogtype
		
		' Neither option starts checked, so the user must pick one before anything is deleted.
		If optAllResults.Checked = True Or optUpto.Checked = True Then
			'Are you sure?...
			If MsgBox("Are you sure you want to delete these entries.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
				
				'clear "inp" array
				For i = 0 To 8192
					inp(i) = False
				Next 
				
				'make array of flags (stored in the inp() array)
				If currentview = SYSTEMLOG Then
					For i = 0 To syslognoof(instrselected)
						If optUpto.Checked = True Then
							' Strict less-than keeps entries stamped exactly at the cutoff. The
							' picker value carries a time of day from load, so entries later that
							' same day are kept.
							If syslog(instrselected, i).nowtime < DateTimePicker1.Value Then
								inp(i) = True
							End If
						ElseIf optAllResults.Checked = True Then
							inp(i) = True
						End If
					Next 
				Else
					For i = 0 To resultnoof(instrselected)
						If optUpto.Checked = True Then
							If result(instrselected, i).nowtime < DateTimePicker1.Value Then
								inp(i) = True
							End If
						ElseIf optAllResults.Checked = True Then
							inp(i) = True
						End If
					Next 
				End If
				
				' j is both the write index into the copy and the count of kept entries, so kept
				' entries stay in their original order.
				j = 0
				
				If currentview = SYSTEMLOG Then
					For i = 0 To syslognoof(instrselected) - 1
						If inp(i) = False Then
							syslogcopy(j) = syslog(instrselected, i)
							j = j + 1
						End If
					Next 
					'after compacting syslog() array on last loop j has the
					'number of records that are left
					syslognoof(instrselected) = j
					'now put compacted array back into syslog()
					For i = 0 To syslognoof(instrselected) - 1
						' Slots past the new count keep their old data but fall outside the count.
						syslog(instrselected, i) = syslogcopy(i)
					Next 
				Else
					For i = 0 To resultnoof(instrselected) - 1
						If inp(i) = False Then
							resultcopy(j) = result(instrselected, i)
							j = j + 1
						End If
					Next 
					'after compacting result() array on last loop j has the
					'number of records that are left
					resultnoof(instrselected) = j
					'now put compacted array back into result()
					For i = 0 To resultnoof(instrselected) - 1
						result(instrselected, i) = resultcopy(i)
					Next 
				End If
				
				' Set only after a confirmed delete. Cancel or No leaves the data and this flag
				' untouched.
				changed = True
				
				Me.Close()
			End If
		Else
			MsgBox("Please select which entries to delete.", MsgBoxStyle.Information)
		End If
		
	End Sub
	
	Private Sub frmDelete_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Defaults the cutoff to the moment the dialog opens.
		DateTimePicker1.Value = Now
	End Sub
	
	Private Sub optAllResults_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAllResults.CheckedChanged
		If eventSender.Checked Then
			DateTimePicker1.Enabled = False
		End If
	End Sub
	
	Private Sub optUpto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUpto.CheckedChanged
		If eventSender.Checked Then
			DateTimePicker1.Enabled = True
		End If
	End Sub
End Class
