' Edits the date-range and message-type filter for the active view, held in shared arrays indexed
' by currentview (filtertype, filterstart, filterend) or by SYSTEMLOG (filteropts). Load copies
' those arrays into the controls, OK validates and writes them back and sets changed to True, and
' Cancel sets changed to False without writing anything. Message-type boxes appear only for the
' system log, on one of two panels picked by instrumentAge(instrselected). Show All ticks every
' box on the visible panel, and unticking any box unticks Show All.
Imports Microsoft.Win32
Friend Class frmFilter

    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        ' No array is written on this path, so the filter that was in force before the dialog
        ' opened stays unchanged.
        changed = False
        Me.Close()
    End Sub

    Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
        'Date Filtering
        If optToday.Checked = True Then
            ' Only the type changes for Today, so the stored start and end dates are kept for the
            ' next time Between is chosen.
            filtertype(currentview) = FILTERTODAY
        ElseIf optBetween.Checked = True Then
            ' Only the date parts are compared, so equal start and end days pass as a one-day
            ' range. A start one day after the end gives a result above zero: the message shows,
            ' the form stays open, and nothing is saved.
            If DateTime.Compare(DTPickerStart.Value.Date, DTPickerEnd.Value.Date) > 0 Then
                MsgBox("The start date cannot occur after the end date.", MsgBoxStyle.Information)
                Exit Sub
            End If

            filtertype(currentview) = FILTERBETWEEN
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
                ' Each stored value is the checkbox's CheckState (Unchecked is 0). The load loop
                ' relies on this when it tests for 0.
                filteropts(SYSTEMLOG, LOGENTRY_OLD_CALIB) = chkOldCalib.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_CONFIG) = chkOldConfig.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_ERROR) = chkOldError.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_POWER) = chkOldPower.CheckState
                ' A single box drives both the APPSAVE and FACTSAVE entries. On load they are
                ' merged back into that box with Or.
                filteropts(SYSTEMLOG, LOGENTRY_OLD_APPSAVE) = chkOldDataSaved.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_FACTSAVE) = chkOldDataSaved.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_SECURITY) = chkOldSecurity.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_OLD_INFO) = chkOldInfo.CheckState
            Else
                ' The new-instrument panel has no data-saved box. FILESAVED takes its place,
                ' giving seven entries against the old panel's eight.
                filteropts(SYSTEMLOG, LOGENTRY_CALIB) = chkNewCalib.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_CONFIG) = chkNewConfig.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_ERROR) = chkNewError.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_POWER) = chkNewPower.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_SECURITY) = chkNewSecurity.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_INFO) = chkNewInfo.CheckState
                filteropts(SYSTEMLOG, LOGENTRY_FILESAVED) = chkNewFileSaved.CheckState

            End If
        End If

        ' This point is reached only after any Between validation has passed and every array above
        ' is written.
        changed = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Old* handlers differ only in the box they test. Unticking a type box unticks Show All,
    ''' and that handler ignores the unchecked state, so the other boxes stay ticked.
    ''' </summary>
    Private Sub chkCalib_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldCalib.CheckStateChanged
        If chkOldCalib.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkConfig_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldConfig.CheckStateChanged
        If chkOldConfig.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkDataSaved_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldDataSaved.CheckStateChanged
        If chkOldDataSaved.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkError_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldError.CheckStateChanged
        If chkOldError.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkInfo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldInfo.CheckStateChanged
        If chkOldInfo.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkPower_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldPower.CheckStateChanged
        If chkOldPower.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkSecurity_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldSecurity.CheckStateChanged
        If chkOldSecurity.CheckState = CheckState.Unchecked Then chkOldShowAll.CheckState = CheckState.Unchecked
    End Sub
    Private Sub chkNew_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNewCalib.CheckStateChanged, chkNewConfig.CheckStateChanged, chkNewError.CheckStateChanged, chkNewPower.CheckStateChanged, chkNewSecurity.CheckStateChanged, chkNewInfo.CheckStateChanged, chkNewFileSaved.CheckStateChanged
        ' eventSender is an Object, so reading CheckState here is resolved at run time. One
        ' handler serves all seven new-panel boxes.
        If eventSender.CheckState = CheckState.Unchecked Then chkNewShowAll.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Only ticking has an effect. Unticking Show All, whether by hand or from a type-box handler,
    ''' leaves the type boxes as they are.
    ''' </summary>
    Private Sub chkShowAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOldShowAll.CheckStateChanged, chkNewShowAll.CheckStateChanged
        If eventSender.CheckState = CheckState.Checked Then
            ' The panel is chosen from the instrument age, not from eventSender, so whichever Show
            ' All box fires, only the visible panel's boxes are ticked.
            If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                ' Ticking these boxes fires their own handlers, but those react only to Unchecked,
                ' so Show All is not cleared again.
                chkOldCalib.CheckState = CheckState.Checked
                chkOldConfig.CheckState = CheckState.Checked
                chkOldError.CheckState = CheckState.Checked
                chkOldPower.CheckState = CheckState.Checked
                chkOldDataSaved.CheckState = CheckState.Checked
                chkOldSecurity.CheckState = CheckState.Checked
                chkOldInfo.CheckState = CheckState.Checked
            Else
                chkNewCalib.CheckState = CheckState.Checked
                chkNewConfig.CheckState = CheckState.Checked
                chkNewError.CheckState = CheckState.Checked
                chkNewPower.CheckState = CheckState.Checked
                chkNewSecurity.CheckState = CheckState.Checked
                chkNewInfo.CheckState = CheckState.Checked
                chkNewFileSaved.CheckState = CheckState.Checked
            End If
        End If
    End Sub


    Private Sub frmFilter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Only the system log shows the type panel and the taller form. Other views get the short
        ' form with the date controls only.
        If currentview = viewType.systemLog Then
            Dim i As Integer
            Dim lastOpt As Integer

            If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                picSysLogOld.Visible = True
                picSysLogNew.Visible = False

                chkOldCalib.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_CALIB)
                chkOldConfig.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_CONFIG)
                chkOldError.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_ERROR)
                chkOldPower.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_POWER)
                ' Or merges the two save flags. Stored values 1 and 0 give 1 (Checked), and 0 and
                ' 0 give 0 (Unchecked).
                chkOldDataSaved.CheckState = (filteropts(SYSTEMLOG, LOGENTRY_OLD_APPSAVE) Or filteropts(SYSTEMLOG, LOGENTRY_OLD_FACTSAVE))
                chkOldSecurity.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_SECURITY)
                chkOldInfo.CheckState = filteropts(SYSTEMLOG, LOGENTRY_OLD_INFO)
                ' lastOpt is the number of stored flags scanned for this instrument type: eight
                ' for old and seven for new.
                lastOpt = 8
            Else
                picSysLogOld.Visible = False
                picSysLogNew.Visible = True

                chkNewCalib.CheckState = filteropts(SYSTEMLOG, LOGENTRY_CALIB)
                chkNewConfig.CheckState = filteropts(SYSTEMLOG, LOGENTRY_CONFIG)
                chkNewError.CheckState = filteropts(SYSTEMLOG, LOGENTRY_ERROR)
                chkNewPower.CheckState = filteropts(SYSTEMLOG, LOGENTRY_POWER)
                chkNewSecurity.CheckState = filteropts(SYSTEMLOG, LOGENTRY_SECURITY)
                chkNewInfo.CheckState = filteropts(SYSTEMLOG, LOGENTRY_INFO)
                chkNewFileSaved.CheckState = filteropts(SYSTEMLOG, LOGENTRY_FILESAVED)
                ' The type boxes are set before Show All is decided, so ticking Show All
                ' afterwards re-ticks boxes that are already ticked and changes nothing.
                lastOpt = 7
            End If

            Dim allticked As Boolean = True
            ' Any zero entry among indices 1 to lastOpt leaves Show All unticked. Its state is
            ' never changed here otherwise.
            For i = 1 To lastOpt
                If filteropts(SYSTEMLOG, i) = 0 Then allticked = False
            Next i

            If allticked Then
                If instrumentAge(instrselected) = InstrumentVersion.OldType Then
                    chkOldShowAll.CheckState = CheckState.Checked
                Else
                    chkNewShowAll.CheckState = CheckState.Checked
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
            ' Setting a radio button fires its CheckedChanged handler, which enables or disables
            ' the date pickers to match the loaded type.
            optToday.Checked = True
        ElseIf filtertype(currentview) = FILTERSHOWALL Then
            optAllResults.Checked = True
        Else
            ' Any stored type other than Today or Show All is shown as Between.
            optBetween.Checked = True
        End If

        ' The pickers are filled even while disabled, so switching to Between shows the range
        ' saved last time.
        DTPickerStart.Value = filterstart(currentview)
        DTPickerEnd.Value = filterend(currentview)
    End Sub


    ''' <summary>
    ''' A radio button also fires when it becomes unchecked. Acting only on Checked avoids a second
    ''' toggle when another option is chosen.
    ''' </summary>
    Private Sub optAllResults_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAllResults.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = False
            DTPickerStart.Enabled = False
            DTPickerEnd.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The pickers and their label are enabled only here. The Today and All handlers are the ones
    ''' that disable them.
    ''' </summary>
    Private Sub optBetween_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBetween.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = True
            DTPickerStart.Enabled = True
            DTPickerEnd.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Today uses no range, so the pickers are disabled just as for All Results.
    ''' </summary>
    Private Sub optToday_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optToday.CheckedChanged
        If eventSender.Checked Then
            labBetween.Enabled = False
            DTPickerStart.Enabled = False
            DTPickerEnd.Enabled = False
        End If
    End Sub

End Class
