''' <summary>
''' Dialog for choosing how sleep is triggered (after a number of tracks, or after minutes shown
''' also as a clock time) and what action follows it. Both radio choices are restored from settings
''' on load and saved back on each change once the form is shown. The minutes box and the clock-time
''' box stay in step: a timer rewrites the clock from now plus minutes, and typing a clock time sets
''' the minutes, with the timer paused while typing. OK closes with DialogResult.OK only if iTunes
''' is reachable and, in track-count mode, playing.
''' </summary>
Public Class frmSleepTimer

    Private Sub frmSleepTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton_Select(grpWayOfSleep, My.Settings.frmSleepTimer_optWayOfSleep_Value)
        RadioButton_Select(grpProcOnSleep, My.Settings.frmSleepTimer_optProcOnSleep_Value)
        ' Handlers are called directly so enabled states and clock text match the restored
        ' choices; Visible is still False here, so nothing is written back.
        optWayOfSleep_CheckedChanged(sender, e)
        optProcOnSleep_CheckedChanged(sender, e)
        txtSleepMinute_ValueChanged(sender, e)

        With My.Computer.FileSystem
            ' The fourth action is disabled, with a note on its label, when shutdown.exe is absent
            ' from the system folder.
            If Not .FileExists(.CombinePath(Environment.GetFolderPath(Environment.SpecialFolder.System), "shutdown.exe")) Then
                optProcOnSleep4.Text &= " ※WinXP以降のみ使用可"
                optProcOnSleep4.Enabled = False
            End If
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not frmMain.IsAccessableITunes(True) Then Exit Sub

        If optWayOfSleep1.Checked = True Then
            ' Counting tracks needs a playing player; otherwise focus goes back to that option and
            ' the dialog stays open.
            If frmMain.goItunes.PlayerState <> iTunesLib.ITPlayerState.ITPlayerStatePlaying Then
                optWayOfSleep1.Focus()
                ShowMsg(Me, "曲数の指定は再生中のみ可能です。", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub optWayOfSleep_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optWayOfSleep1.CheckedChanged, optWayOfSleep2.CheckedChanged
        txtSleepTrackCount.Enabled = optWayOfSleep1.Checked
        txtSleepMinute.Enabled = optWayOfSleep2.Checked
        txtSleepTime.Enabled = optWayOfSleep2.Checked
        TimerForSleepTime.Enabled = optWayOfSleep2.Checked
        If optWayOfSleep2.Checked Then TimerForSleepTime_Tick(sender, e)

        If Me.Visible Then My.Settings.frmSleepTimer_optWayOfSleep_Value = RadioButton_GetSuffix(grpWayOfSleep)
    End Sub

    Private Sub optProcOnSleep_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optProcOnSleep1.CheckedChanged, optProcOnSleep2.CheckedChanged, optProcOnSleep3.CheckedChanged, optProcOnSleep4.CheckedChanged
        ' The force option only applies to actions other than the first.
        chkForceSleep.Enabled = (optProcOnSleep1.Checked = False)
        If Me.Visible Then My.Settings.frmSleepTimer_optProcOnSleep_Value = RadioButton_GetSuffix(grpProcOnSleep)
    End Sub

    Private Sub txtSleepMinute_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSleepMinute.ValueChanged
        ' Skipped when the minutes changed because a clock time is being typed, so the text being
        ' typed is not overwritten.
        If Me.ActiveControl Is txtSleepTime Then Exit Sub
        TimerForSleepTime_Tick(sender, e)
    End Sub

    Private Sub txtSleepTime_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSleepTime.Enter
        TimerForSleepTime.Enabled = False
    End Sub

    Private Sub txtSleepTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSleepTime.Leave
        ' Typed text is normalized, then rebuilt from the whole-minute value, dropping typed
        ' seconds.
        txtSleepTime.Text = ToTimeString(txtSleepTime.Text)
        TimerForSleepTime_Tick(sender, e)
        TimerForSleepTime.Enabled = True
    End Sub

    Private Sub txtSleepTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSleepTime.TextChanged
        ' Reacts only to user typing, not to the timer rewriting the text.
        If Me.ActiveControl Is sender = False Then Exit Sub

        Dim timeStr As String = ToTimeString(txtSleepTime.Text)
        If IsDate(timeStr) Then
            txtSleepMinute.Value = DateDiff(DateInterval.Minute, Now, TimeToDate(timeStr))
        End If
    End Sub

    Private Sub txtNumericUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSleepTrackCount.Leave, txtVolumeDownSlowlyRate.Leave, txtSleepMinute.Leave
        With CType(sender, NumericUpDown)
            ' Stepping through Maximum back to Minimum makes the control redisplay and commit the
            ' minimum.
            If .Value = .Minimum Then
                .Value = .Maximum
                .Value = .Minimum
            End If
        End With
    End Sub

    Private Sub TimerForSleepTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForSleepTime.Tick
        ' For example, 30 minutes at 22:45:10 gives "23:15:10"; each tick moves the target along
        ' with the clock.
        txtSleepTime.Text = Now.AddMinutes(txtSleepMinute.Value).ToString("HH:mm:ss")
    End Sub

    Private Sub txtSleepMinute_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSleepMinute.KeyUp
    End Sub
End Class
