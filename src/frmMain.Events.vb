' Event handlers of the main form, which drives iTunes through the COM object in goItunes. Load
' creates that object first and exits the application if it cannot, then applies saved settings
' and starts the polling timer. Closing either hides the form to the tray or tears down in order:
' owned forms, hotkey, timers, tray icon, optional pause, release of goItunes, optional quit of
' iTunes. Key, wheel and bar events turn input into calls to SetPlayerPosition and SetSoundVolume,
' and most of them check IsAccessableITunes before touching goItunes.
Imports iTunesLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that iTunes COM events can be handled in this class. It is created in
    ''' Load and set to Nothing near the end of FormClosing.
    ''' </summary>
    Public WithEvents goItunes As iTunesLib.iTunesApp

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Creation fails when iTunes cannot be reached; the message suggests installing it or
            ' closing its open dialogs.
            goItunes = New iTunesLib.iTunesApp
        Catch ex As Exception
            MyCommon.ShowMsg(Me, "iTunesアプリケーションの取得に失敗しました。" & vbCrLf _
                           & "・iTunesがインストールされていない場合はインストールして下さい。" & vbCrLf _
                           & "・iTunesでプロパティ等のダイアログが表示されている場合はダイアログを閉じて下さい。" & vbCrLf _
                           & vbCrLf _
                           & "エラーメッセージ：" & vbCrLf _
                           & ex.Message, _
                             MsgBoxStyle.Critical, Nothing)
            ' Application.Exit does not stop this handler, so Exit Sub keeps the code below from
            ' using a goItunes that is Nothing.
            Application.Exit()
            Exit Sub
        End Try

        '設定
        If My.Settings.frmSetting_chkWindowMinimized_Checked Then
            goItunes.BrowserWindow.Minimized = True
        End If

        ' Only the width is restored here.
        Me.Width = My.Settings.frmMain_Width

        ' Clamps a saved position that would put the window past the left or top screen edge, for
        ' example Left -40 becomes 0. The right and bottom edges are not checked.
        If Me.Left < 0 Then Me.Left = 0
        If Me.Top < 0 Then Me.Top = 0

        Dim strToolTip As String
        strToolTip = ""
        strToolTip &= "但し以下のジャンルの曲は除きます。" & vbCrLf
        strToolTip &= "　Podcast" & vbCrLf
        strToolTip &= "　Radio" & vbCrLf
        strToolTip &= "　Instrumental" & vbCrLf
        strToolTip &= "　Classical" & vbCrLf
        strToolTip &= "　Game Music" & vbCrLf
        ' Both lyrics-playlist menu items share one tooltip that lists the excluded genres.
        mnuTool_歌詞が設定されている曲のプレイリスト作成.ToolTipText = strToolTip
        mnuTool_歌詞が設定されていない曲のプレイリスト作成.ToolTipText = strToolTip

        InitMe(True)

        ' The timer waits exactly as long as the system's double-click interval.
        TimerForDoubleClick.Interval = SystemInformation.DoubleClickTime

        ' Calling the tick handler directly runs the first poll now, not one interval later.
        TimerForWatchITunes_Tick(Me, e)
        TimerForWatchITunes.Start()

        ' Fades the form in up to the opacity chosen in the settings.
        MyForm.Form_FadeIn(Me, My.Settings.frmSetting_barOpacity_Value, 20)

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The answer to the quit-iTunes question is only recorded here, because iTunes is quit at
        ' the very end, after goItunes has been released.
        Dim bEndITunes As Boolean
        bEndITunes = False
        ' Only a close started by the user can be cancelled or prompted. Other close reasons skip
        ' straight to teardown.
        If e.CloseReason = CloseReason.UserClosing Then
            ' When the tray options are on and mbCloseReasonEnd is False, the close becomes a
            ' hide: the form stays alive and a balloon is shown for 9 seconds.
            If My.Settings.frmSetting_chkShowInTaskTray_Checked AndAlso _
               My.Settings.frmSetting_chkShowInTaskTrayOnClose_Checked AndAlso _
               Not mbCloseReasonEnd Then
                Me.Visible = False
                e.Cancel = True
                With NotifyIcon1
                    .BalloonTipIcon = ToolTipIcon.Info
                    .BalloonTipTitle = My.Application.Info.Title & " は現在実行中です。"
                    .BalloonTipText = "※終了させる場合はここを右クリックし[終了]を選択、又はメニューの[終了]を選択して下さい。"
                    .ShowBalloonTip(9000)
                End With
                Exit Sub
            End If

            ' While the sleep timer runs, the user must confirm. Cancel leaves the form open and
            ' the timer untouched.
            If mbSleep Then
                If MyCommon.ShowMsg(Me, "スリープタイマーを解除して終了しますか？", _
                                  MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Nothing) _
                   <> MsgBoxResult.Ok Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If My.Settings.frmSetting_chkEndWithITunes_Checked Then
                If MyCommon.ShowMsg(Me, "iTunesも終了させますか？", _
                                  MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) _
                  = MsgBoxResult.Yes Then
                    bEndITunes = True
                End If
            End If

        End If

        'Mono は持ち主が閉じても所有するフォームを隠すだけで、アプリケーションが終わらないので閉じる
        For Each frmOwned As Form In Me.OwnedForms
            frmOwned.Close()
        Next

        ' A failed unregister only warns; the close goes on.
        If Not moHotKey.HotKeyUnregister Then
            MyCommon.ShowMsg(Me, "グローバルホットキーの解除に失敗しました。", _
                             MsgBoxStyle.Exclamation, Nothing)
            'ここでは終了する
        End If

        ' The polling timer is stopped before goItunes is cleared below, so no tick can run
        ' against a released object.
        TimerForWatchITunes.Stop()
        InitSleepTimer()

        MyForm.Form_FadeOut(Me, 20)

        ' Hides the tray icon so it does not stay in the notification area after exit.
        NotifyIcon1.Visible = False

        Dim bITunesAccessable As Boolean
        ' Checked once, and the result is reused both for pausing and for quitting iTunes.
        bITunesAccessable = IsAccessableITunes(False)
        If bITunesAccessable AndAlso _
           My.Settings.frmSetting_chkStopWithITunes_Checked Then
            ' Pauses only while playing, because a stopped or paused player needs nothing.
            If goItunes.PlayerState = ITPlayerState.ITPlayerStatePlaying Then
                goItunes.Pause()
            End If
        End If

        goItunes = Nothing

        If bITunesAccessable Then
            If bEndITunes Then
                ' goItunes is already Nothing, so the quit goes through a new instance.
                Dim oiTunesApp As New iTunesLib.iTunesAppClass
                oiTunesApp.Quit()
                oiTunesApp = Nothing
            End If
        End If

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Lyrics are checked again each time the form gets focus.
        CheckLyrics()
    End Sub

    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        Try
            My.Settings.frmMain_Width = Me.Width
            ' Heights of 50 or less are not saved, so a box shrunk to, say, 30 pixels does not
            ' replace the stored height.
            If txtLyrics.Height > 50 Then
                My.Settings.frmMain_txtLyrics_Height = txtLyrics.Height
            End If
            ' Scroll bars are recalculated only when the box is visible and not in lyrics-update
            ' mode.
            If Not mnuState_UpdateLyrics.Checked Then
                If txtLyrics.Visible Then
                    MyForm.TextBox_SetScrollBars(txtLyrics)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    'Mono は自分で描く枠をマウスで動かしても ResizeEnd を出さないので、左ボタンを押している間の Resize で保存する
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Control.MouseButtons = MouseButtons.Left Then frmMain_ResizeEnd(sender, e)
    End Sub

    ''' <summary>
    ''' When the lyrics box has focus, Ctrl+A selects all of its text. In lyrics-update mode, keys
    ''' stay with the box and hotkeys are skipped.
    ''' </summary>
    Private Sub frmMain_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim eState As MyKey.KeyState
        eState = MyKey.GetState(e.KeyCode, e.Control, e.Shift, e.Alt, False)

        If Me.ActiveControl Is txtLyrics Then
            Dim strState As String
            strState = MyKey.GetString(eState)
            If strState = MyKey.GetString(MyKey.GetState(Keys.A, True, False, False, False)) Then
                txtLyrics.SelectAll()
            End If

            If mnuState_UpdateLyrics.Checked Then Exit Sub
        End If

        ' Handled is set only when a hotkey matched, so other keys reach the focused control.
        If ExecHotKeys(eState) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Compares the string form of the key state with each stored hotkey setting. The first
    ''' matching Case wins, so if two actions share a string, only the earlier one runs. Seek keys
    ''' only set an offset that is applied after the Select, and the function returns False when
    ''' nothing matched.
    ''' </summary>
    Private Function ExecHotKeys(ByVal objKeyState As MyKey.KeyState) As Boolean

        Dim strState As String
        strState = MyKey.GetString(objKeyState)

        Dim intPlayerPosition As Integer
        intPlayerPosition = 0
        With My.Settings
            Select Case strState
                Case .frmSetting_txtKey_PlayPause_Text
                    mnuPlayPause.PerformClick()

                Case .frmSetting_txtKey_MoveTrackPrev_Text
                    mnuMovePrev.PerformClick()

                Case .frmSetting_txtKey_MoveTrackNext_Text
                    mnuMoveNext.PerformClick()

                Case .frmSetting_txtKey_MovePositionPrev1_Text
                    ' The seconds setting is negated to seek backwards. For example, a setting of
                    ' 5 at position 120 gives SetPlayerPosition(115).
                    intPlayerPosition = -1 * CInt(.frmSetting_txtMovePositionSecond1_Value)

                Case .frmSetting_txtKey_MovePositionNext1_Text
                    intPlayerPosition = .frmSetting_txtMovePositionSecond1_Value

                Case .frmSetting_txtKey_MovePositionPrev2_Text
                    intPlayerPosition = -1 * CInt(.frmSetting_txtMovePositionSecond2_Value)

                Case .frmSetting_txtKey_MovePositionNext2_Text
                    intPlayerPosition = .frmSetting_txtMovePositionSecond2_Value

                Case .frmSetting_txtKey_VolumeUp_Text
                    ' Volume keys pass Integer.MinValue as the volume and the configured step as
                    ' the change; the volume bar instead passes an absolute value with a change of
                    ' 0.
                    SetSoundVolume(Integer.MinValue, My.Settings.frmSetting_txtVolumeChangeValue_Value, True)

                Case .frmSetting_txtKey_VolumeDown_Text
                    SetSoundVolume(Integer.MinValue, CInt(My.Settings.frmSetting_txtVolumeChangeValue_Value) * -1, True)

                Case .frmSetting_txtKey_State_Shuffle_Text
                    mnuState_Shuffle.PerformClick()

                Case .frmSetting_txtKey_State_Repeat_Text
                    mnuState_Repeat_Click(Nothing, Nothing)

                Case .frmSetting_txtKey_RepeatA_Text
                    mnuRepeatA.PerformClick()

                Case .frmSetting_txtKey_RepeatB_Text
                    mnuRepeatB.PerformClick()

                Case .frmSetting_txtKey_State_Rating0_Text
                    mnuState_Rating0.PerformClick()

                Case .frmSetting_txtKey_State_Rating1_Text
                    mnuState_Rating1.PerformClick()

                Case .frmSetting_txtKey_State_Rating2_Text
                    mnuState_Rating2.PerformClick()

                Case .frmSetting_txtKey_State_Rating3_Text
                    mnuState_Rating3.PerformClick()

                Case .frmSetting_txtKey_State_Rating4_Text
                    mnuState_Rating4.PerformClick()

                Case .frmSetting_txtKey_State_Rating5_Text
                    mnuState_Rating5.PerformClick()

                Case .frmSetting_txtKey_Reload_Text
                    mnuTool_Reload.PerformClick()

                Case .frmSetting_txtKey_CallExternalProgram1_Text
                    mnuTool_CallExternalProgramPath1.PerformClick()

                Case .frmSetting_txtKey_CallExternalProgram2_Text
                    mnuTool_CallExternalProgramPath2.PerformClick()

                Case .frmSetting_txtKey_ShowITunes_Text
                    mnuShowITunes.PerformClick()

                Case .frmSetting_txtKey_ShowFrmSleepTimer_Text
                    mnuShowSleepTimer.PerformClick()

                Case .frmSetting_txtKey_ShowFrmSetting_Text
                    mnuSetting.PerformClick()

                Case .frmSetting_txtKey_Close_Text
                    ' With the tray setting off, this key minimizes. With it on, Close goes
                    ' through FormClosing, which may hide the form to the tray.
                    If Not My.Settings.frmSetting_chkShowInTaskTray_Checked Then
                        Me.WindowState = FormWindowState.Minimized
                    Else
                        Me.Close()
                    End If

                Case .frmSetting_txtKey_End_Text
                    mnuEnd.PerformClick()

                Case Else
                    Return False

            End Select
        End With

        ' iTunes is checked only when a seek key matched.
        If intPlayerPosition <> 0 AndAlso IsAccessableITunes(True) Then
            SetPlayerPosition(goItunes.PlayerPosition + intPlayerPosition)
        End If

        Return True

    End Function

    Private Sub frmMain_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        Dim intWheel As Integer
        ' Math.Sign reduces any delta to -1, 0 or 1, so a delta of 240 still moves one step.
        intWheel = Math.Sign(e.Delta)
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            Dim intNewPosition As Integer
            ' Shift+wheel seeks from the bar's position by the second seek-step setting,
            ' Ctrl+wheel changes the volume, and the wheel with no modifier does nothing.
            intNewPosition = barPosition.Position + (intWheel * CInt(My.Settings.frmSetting_txtMovePositionSecond2_Value))
            SetPlayerPosition(intNewPosition)
        ElseIf (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            SetSoundVolume(Integer.MinValue, intWheel * CInt(My.Settings.frmSetting_txtVolumeChangeValue_Value), True)
        End If

    End Sub

    Private Sub barVolume_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles barVolume.MouseLeave

        ToolTip1.SetToolTip(barVolume, "")

        ' The volume bar is shown only while in use and hides when the pointer leaves or the
        ' button is released.
        barVolume.Hide()

    End Sub

    Private Sub barVolume_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barVolume.MouseUp

        barVolume.Hide()

    End Sub

    Private Sub barVolume_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barVolume.MouseDown

        ' Reuses the move logic so that a click sets the volume at once.
        barVolume_MouseMove(sender, e)

    End Sub

    Private Sub barVolume_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barVolume.MouseMove

        If Not IsAccessableITunes(True) Then Exit Sub

        With barVolume
            Dim intVolume As Integer
            ' Maps the pointer to a volume. With width 200, Maximum 100 and X 50, the result is
            ' 25. Values outside the range, such as when dragging past an edge, are ignored rather
            ' than clamped.
            intVolume = CInt((e.X / .Width) * .Maximum)
            If intVolume < .Minimum Then
                Exit Sub
            End If
            If intVolume > .Maximum Then
                Exit Sub
            End If
            If .Value = intVolume Then Exit Sub
            ToolTip1.SetToolTip(barVolume, barVolume_GetVolumeString(intVolume))
            ' Without the left button this only previews the value in the tooltip. With it held,
            ' the bar and iTunes are both updated.
            If (Control.MouseButtons And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
                .Value = intVolume
                SetSoundVolume(intVolume, 0, True)
            End If
        End With

    End Sub

    Private Function barVolume_GetVolumeString(ByVal intVolume As Integer) As String
        Return "音量：" & MyCnv.ToStr(intVolume) & "%"
    End Function

    Private Sub barPosition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles barPosition.MouseLeave

        ToolTip1.SetToolTip(barPosition, "")

    End Sub

    ''' <summary>
    ''' Shared by both position bars. The cursor is converted into barPosition's coordinates instead
    ''' of using e.X, because the event may come from the other bar.
    ''' </summary>
    Private Sub barPosition_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barPosition.MouseDown, barPosition.MouseMove, barPositionRepeatAB.MouseDown, barPositionRepeatAB.MouseMove

        ' Passes True only when the left button is pressed.
        If Not IsAccessableITunes(e.Button = Windows.Forms.MouseButtons.Left) Then
            Exit Sub
        End If

        If goItunes.CurrentTrack Is Nothing Then
            Exit Sub
        End If

        With barPosition
            Dim intPosition As Integer
            ' For example, width 300, PositionMax 240 and pointer X 150 give position 120.
            intPosition = CInt((.PointToClient(Cursor.Position).X / .Width) * .PositionMax)
            If intPosition < .PositionMin Then
                Exit Sub
            End If
            If intPosition > .PositionMax Then
                Exit Sub
            End If
            If .Position = intPosition Then Exit Sub
            Dim strTimeString As String
            strTimeString = MyCnv.ToTimeString(intPosition)
            ' The tooltip is reset only when its text changes.
            If strTimeString <> ToolTip1.GetToolTip(barPosition) Then
                ToolTip1.SetToolTip(barPosition, strTimeString)
            End If
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' The bar takes the position returned by SetPlayerPosition, not the computed one.
                .Position = SetPlayerPosition(intPosition)
            End If
        End With

    End Sub

    Private Sub barPositionRepeatAB_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles barPositionRepeatAB.VisibleChanged

        ' Hiding the A-B bar also unchecks both repeat markers.
        If Not barPositionRepeatAB.Visible Then
            mnuRepeatA.Checked = False
            mnuRepeatB.Checked = False
        End If

    End Sub

    Private Sub picArtWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picArtWork.Click
        picArtWork.Visible = False
    End Sub

    ''' <summary>
    ''' Shared by the main menu and the tray menu.
    ''' </summary>
    Private Sub mnuPlayPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayPause.Click, mnuNotifyIcon_PlayPause.Click

        If Not IsAccessableITunes(True) Then Exit Sub

        goItunes.PlayPause()

    End Sub

    ''' <summary>
    ''' Shared by the main menu and the tray menu.
    ''' </summary>
    Private Sub mnuMoveNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveNext.Click, mnuNotifyIcon_MoveNext.Click

        If Not IsAccessableITunes(True) Then Exit Sub

        goItunes.NextTrack()

    End Sub

End Class
