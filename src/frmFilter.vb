Imports Microsoft.Win32
''' <summary>
''' Filter dialog for the current view. Results go into the shared filtertype, filterstart,
''' filterend and filteropts arrays, and changed tells the caller whether OK was pressed.
''' </summary>
Friend Class frmFilter

    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        ' Callers must not apply the arrays when changed is False.
        changed = False
        Me.Close()
    End Sub

    Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
        'Date Filtering
        If optToday.Checked = True Then
            filtertype(currentview) = FILTERTODAY
        ElseIf optBetween.Checked = True Then
            ' Only a start strictly later than the end is rejected, so equal dates are allowed.
            ' Exiting here keeps the dialog open, and nothing for this view has been written yet.
            If DateTime.Compare(DTPickerStart.Value.Date, DTPickerEnd.Value.Date) > 0 Then
                MsgBox("The start date cannot occur after the end date.", MsgBoxStyle.Information)
                Exit Sub
            End If

            filtertype(currentview) = FILTERBETWEEN
            ' Dropping the time part stores midnight, so a picker set to 14:30 on a day is saved
            ' as 00:00 on that day.
            filterstart(currentview) = DTPickerStart.Value.Date
            filterend(currentview) = DTPickerEnd.Value.Date
        Else
            'all data
            filtertype(currentview) = FILTERSHOWALL
        End If

        'Message Type Filtering
        'Only system logs can use filtering on msg types.
        If currentview = viewType.systemLog Then
            'now for the checkbox filter
            If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                ' Slot order differs by instrument age: old uses slots 1 to 8, new uses 1 to 7
                ' with Information at 5 and Security at 6.
                filteropts(SYSTEMLOG, 1) = chkOldCalib.CheckState
                filteropts(SYSTEMLOG, 2) = chkOldConfig.CheckState
                filteropts(SYSTEMLOG, 3) = chkOldError.CheckState
                filteropts(SYSTEMLOG, 4) = chkOldPower.CheckState
                ' The single Data Saved box drives both slots 5 and 6 for old instruments.
                filteropts(SYSTEMLOG, 5) = chkOldDataSaved.CheckState
                filteropts(SYSTEMLOG, 6) = chkOldDataSaved.CheckState
                filteropts(SYSTEMLOG, 8) = chkOldSecurity.CheckState
                filteropts(SYSTEMLOG, 7) = chkOldInfo.CheckState
            Else
                filteropts(SYSTEMLOG, 1) = chkNewCalib.CheckState
                filteropts(SYSTEMLOG, 2) = chkNewConfig.CheckState
                filteropts(SYSTEMLOG, 3) = chkNewError.CheckState
                filteropts(SYSTEMLOG, 4) = chkNewPower.CheckState
                filteropts(SYSTEMLOG, 6) = chkNewSecurity.CheckState
                filteropts(SYSTEMLOG, 5) = chkNewInfo.CheckState
                filteropts(SYSTEMLOG, 7) = chkNewFileSaved.CheckState

            End If
        End If

        ' Set only after every array write, so the caller never sees a half-written filter as
        ' changed.
        changed = True
        Me.Close()
    End Sub

    Private Sub chkCalib_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldCalib.CheckStateChanged
        If chkOldCalib.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkConfig_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldConfig.CheckStateChanged
        If chkOldConfig.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkDataSaved_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldDataSaved.CheckStateChanged
        If chkOldDataSaved.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkError_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldError.CheckStateChanged
        If chkOldError.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkInfo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldInfo.CheckStateChanged
        If chkOldInfo.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkPower_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldPower.CheckStateChanged
        If chkOldPower.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkSecurity_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldSecurity.CheckStateChanged
        If chkOldSecurity.CheckState = 0 Then chkOldShowAll.CheckState = 0
    End Sub
    Private Sub chkNew_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNewCalib.CheckStateChanged, chkNewConfig.CheckStateChanged, chkNewError.CheckStateChanged, chkNewPower.CheckStateChanged, chkNewSecurity.CheckStateChanged, chkNewInfo.CheckStateChanged, chkNewFileSaved.CheckStateChanged
        If eventSender.CheckState = 0 Then chkNewShowAll.CheckState = 0
    End Sub
    Private Sub chkShowAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldShowAll.CheckStateChanged, chkNewShowAll.CheckStateChanged
        ' Only ticking fans out to the type boxes, and unticking Show All leaves them as they are.
        ' The boxes ticked here fire their own handlers, but those only react to an unticked
        ' state.
        If eventSender.CheckState = 1 Then
            If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                chkOldCalib.CheckState = 1
                chkOldConfig.CheckState = 1
                chkOldError.CheckState = 1
                chkOldPower.CheckState = 1
                chkOldDataSaved.CheckState = 1
                chkOldSecurity.CheckState = 1
                chkOldInfo.CheckState = 1
            Else
                chkNewCalib.CheckState = 1
                chkNewConfig.CheckState = 1
                chkNewError.CheckState = 1
                chkNewPower.CheckState = 1
                chkNewSecurity.CheckState = 1
                chkNewInfo.CheckState = 1
                chkNewFileSaved.CheckState = 1
            End If
        End If
    End Sub


    Private Sub frmFilter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If currentview = viewType.systemLog Then
            Dim i As Integer
            Dim lastOpt As Integer

            If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                picSysLogOld.Visible = True
                picSysLogNew.Visible = False

                chkOldCalib.CheckState = filteropts(SYSTEMLOG, 1)
                chkOldConfig.CheckState = filteropts(SYSTEMLOG, 2)
                chkOldError.CheckState = filteropts(SYSTEMLOG, 3)
                chkOldPower.CheckState = filteropts(SYSTEMLOG, 4)
                ' Old instruments show Data Saved as ticked if either slot 5 or slot 6 is set.
                chkOldDataSaved.CheckState = (filteropts(SYSTEMLOG, 5) Or filteropts(SYSTEMLOG, 6))
                chkOldSecurity.CheckState = filteropts(SYSTEMLOG, 8)
                chkOldInfo.CheckState = filteropts(SYSTEMLOG, 7)
                lastOpt = 8
            Else
                picSysLogOld.Visible = False
                picSysLogNew.Visible = True

                chkNewCalib.CheckState = filteropts(SYSTEMLOG, 1)
                chkNewConfig.CheckState = filteropts(SYSTEMLOG, 2)
                chkNewError.CheckState = filteropts(SYSTEMLOG, 3)
                chkNewPower.CheckState = filteropts(SYSTEMLOG, 4)
                chkNewSecurity.CheckState = filteropts(SYSTEMLOG, 6)
                chkNewInfo.CheckState = filteropts(SYSTEMLOG, 5)
                chkNewFileSaved.CheckState = filteropts(SYSTEMLOG, 7)
                lastOpt = 7
            End If

            ' Show All starts ticked only when every slot from 1 to lastOpt is nonzero.
            Dim allticked As Boolean = True
            For i = 1 To lastOpt
                If filteropts(SYSTEMLOG, i) = 0 Then allticked = False
            Next i

            If allticked Then
                If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                    chkOldShowAll.CheckState = 1
                Else
                    chkNewShowAll.CheckState = 1
                End If
            End If

            'formsize for SysLog
            Me.Height = 398

        Else
            'formsize for Chart / Diag
            Me.Height = 166

        End If

        ' date range filtering
        If filtertype(currentview) = FILTERTODAY Then
            ' Any stored value other than 0 or 1 selects Between.
            optToday.Checked = True
        ElseIf filtertype(currentview) = FILTERSHOWALL Then
            optAllResults.Checked = True
        Else
            optBetween.Checked = True
        End If

        ' Both dates are reloaded even when Between is not selected, so the last range reappears
        ' when the user switches to it.
        DTPickerStart.Value = filterstart(currentview)
        DTPickerEnd.Value = filterend(currentview)
    End Sub


    Private Sub optAllResults_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAllResults.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = False
            DTPickerStart.Enabled = False
            DTPickerEnd.Enabled = False
        End If
    End Sub


    Private Sub optBetween_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBetween.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = True
            DTPickerStart.Enabled = True
            DTPickerEnd.Enabled = True
        End If
    End Sub


    Private Sub optToday_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optToday.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = False
            DTPickerStart.Enabled = False
            DTPickerEnd.Enabled = False
        End If
    End Sub

End Class
