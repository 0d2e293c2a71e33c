' Polls iTunes on a timer and keeps the form in step with it: title text, sleep-timer countdown,
' menu icons, position bars, taskbar progress, lyrics and artwork. The tick handler shares form
' fields with the other methods. mbReload forces one round of track processing, mbSleep with
' miSleepTrackCount or mdSleepTime drives the sleep timer, and Tag holds the title text being
' watched. InitMe re-applies settings such as toolstrip layout, data bindings and global hot keys,
' then calls InitSleepTimer, which clears all sleep state and restores the configured polling
' interval. IsAccessableITunes probes iTunes before most COM access, and CheckLyrics reloads when
' the lyrics in iTunes differ from those on screen.
Imports iTunesLib
Imports Microsoft.WindowsAPICodePack.Taskbar

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Work runs in a fixed order: the sleep-timer or title-watch branch, then early exits when
    ''' iTunes is unreachable or the form is hidden, then icon and state updates on every tick, and
    ''' last the per-track work, which runs only when the track changed. Static locals carry values
    ''' from one tick to the next.
    ''' </summary>
    Private Sub TimerForWatchITunes_Tick(sender As System.Object, e As System.EventArgs) Handles TimerForWatchITunes.Tick
        Try

            ' mbReload is read and cleared at once, so a forced reload affects exactly one tick.
            ' Here it resets the title scroll and lets the same-track exit further down be
            ' skipped.
            Dim bIsTrackChanged = mbReload
            mbReload = False

            ' Milliseconds waited before scrolling, and the 1-based start character passed to Mid.
            ' Both are reset whenever a new track is processed.
            Static siScrollTime As Integer = 0
            Static siScrollPos As Integer = 1

            If mbSleep Then
                'スリープタイマー中

                If Not IsAccessableITunes(False) Then
                    'iTunesがアクセスできない場合

                    'スリープタイマー停止
                    TimerForWatchITunes.Stop()
                    ' The timer is stopped while the state is reset and the message shown, so no
                    ' tick runs in between. InitSleepTimer also restores Interval, undoing any
                    ' temporary 50 ms setting.
                    InitSleepTimer()
                    MyCommon.ShowMsg(Me, "iTunes側でプロパティ等を開いている時は操作できません。" & vbCrLf & "スリープタイマーを停止します。", MsgBoxStyle.Exclamation, Nothing)

                    '停止後監視タイマーを再起動
                    TimerForWatchITunes.Start()
                    Exit Sub
                End If

                'スリープタイマーを表示
                Dim sMes As String = ""
                ' Values 1 to 4 choose the action word. Any other value leaves sMes empty.
                Select Case My.Settings.frmSleepTimer_optProcOnSleep_Value
                    Case 1
                        sMes = "停止"
                    Case 2
                        sMes = "スタンバイに"
                    Case 3
                        sMes = "休止状態に"
                    Case 4
                        sMes = "シャットダウン"
                End Select

                'タイマー方法が曲数指定の場合
                If My.Settings.frmSleepTimer_optWayOfSleep_Value = 1 Then

                    'タイマーが 0 未満か、0 なのに再生を停止している場合
                    If miSleepTrackCount < 0 OrElse miSleepTrackCount = 0 AndAlso goItunes.PlayerState = ITPlayerState.ITPlayerStateStopped Then
                        ' AndAlso binds tighter than OrElse, so this reads: count below 0, or
                        ' (count 0 and player stopped). Stopping during the last counted track
                        ' therefore fires the action without waiting for a track change.
                        ExecSleepTimer()
                        Exit Sub
                    End If

                    'タイマーが 0 の場合
                    If miSleepTrackCount <= 0 Then
                        ' A count of 0 means the current track is the last one before the action.
                        Text = "この曲が終わったら" & sMes & "します"

                        '曲の終わりなら、臨時に監視間隔を短くする
                        If Not goItunes.CurrentTrack Is Nothing AndAlso goItunes.CurrentTrack.Duration - goItunes.PlayerPosition <= 1 Then
                            ' Near the end, for example Duration 240 with position 239, polling
                            ' drops to 50 ms so the stop is caught promptly. The interval stays
                            ' short until InitSleepTimer restores it.
                            TimerForWatchITunes.Interval = 50
                        End If

                        'タイマーが 1 以上の場合
                    Else
                        ' For example, a count of 3 with action 1 gives "あと3曲で停止します".
                        Text = String.Format("あと{0}曲で" & sMes & "します", miSleepTrackCount)
                    End If

                    'タイマー方法が時間指定の場合
                Else
                    ' Seconds from now until the target time. The value is zero or negative once
                    ' that time has passed.
                    Dim lSeconds As Long = DateDiff(DateInterval.Second, Now, mdSleepTime)

                    'スリープ時刻が来たら処理実行
                    If lSeconds <= 0 Then
                        ExecSleepTimer()
                        Exit Sub
                    End If
                    ' Shows the remaining time as formatted by SecondToDateJp, plus the target
                    ' clock time in 24-hour H:mm:ss.
                    Text = String.Format("{0}後（{1}）に" & sMes & "します", MyCnv.SecondToDateJp(lSeconds), mdSleepTime.ToString("H:mm:ss"))

                End If
                NotifyIcon1.Text = Text
            Else

                'スリープタイマーでない場合はフォームにテキスト設定されている時は変更の監視をする
                'これは相手方でコントロールパネルからiTunesのテキストを強制変更された場合に対応するため
                Dim sWatchText As String = MyCnv.ToStr(Tag)
                ' An empty Tag means no title is being watched, so the title is left alone.
                If sWatchText <> "" Then

                    If My.Settings.frmSetting_chkScrollTitleNm_Checked Then
                        'タイトル表示の場合スクロール処理
                        siScrollTime += TimerForWatchITunes.Interval

                        '待ち時間を過ぎたらスクロールする
                        If siScrollTime > My.Settings.frmSetting_txtScrollTitleNmWaitSec_Value * 1000 Then
                            ' Once the wait has passed, each tick advances one character. When the
                            ' position passes the end of the text, or the track changed, both
                            ' counters reset: the full text shows again and the wait restarts.
                            If siScrollPos > sWatchText.Length OrElse bIsTrackChanged Then
                                siScrollTime = 0
                                siScrollPos = 1
                            Else
                                siScrollPos += 1
                            End If
                            ' Rotates the text. For "ABCD": position 3 gives "CD AB", position 5
                            ' (one past the end) gives " ABCD", and position 1 gives "ABCD ".
                            sWatchText = Mid(sWatchText, siScrollPos) & " " & Strings.Left(sWatchText, siScrollPos - 1)
                        End If

                    End If

                    ' Assigning only on a difference avoids resetting the caption on every tick.
                    If Me.Text <> sWatchText Then
                        Me.Text = sWatchText
                    End If

                End If

                ' Outside sleep mode, the access check comes after the title handling, so the
                ' title is still re-asserted while iTunes is busy.
                If Not IsAccessableITunes(False) Then Exit Sub
            End If

            'FormVisibleがfalseの場合はここで終了する
            If Not Visible Then Exit Sub

            With mnuPlayPause
                Static psPrevState As ITPlayerState = Nothing

                ' The image is swapped only when the player state differs from the one seen last
                ' tick.
                If psPrevState <> goItunes.PlayerState Then
                    psPrevState = goItunes.PlayerState

                    If psPrevState = ITPlayerState.ITPlayerStateStopped Then
                        .Image = My.Resources.control_play_blue
                    Else
                        .Image = My.Resources.control_pause_blue
                    End If
                End If

            End With

            With mnuSoundMute
                ' The -1 start value makes the first comparison differ, so the icon is set on the
                ' first tick.
                Static siPrevVolume As Integer = -1
                Static prevMute As Boolean = False

                If siPrevVolume <> goItunes.SoundVolume OrElse prevMute <> goItunes.Mute Then

                    siPrevVolume = goItunes.SoundVolume
                    prevMute = goItunes.Mute

                    ' Mute takes priority. Otherwise volume 29 shows sound_none, 45 shows
                    ' sound_low, and 60 or more shows sound.
                    If prevMute Then
                        .Image = My.Resources.sound_mute
                    ElseIf siPrevVolume < 30 Then
                        .Image = My.Resources.sound_none
                    ElseIf siPrevVolume < 60 Then
                        .Image = My.Resources.sound_low
                    Else
                        .Image = My.Resources.sound
                    End If
                End If

            End With

            ' Remembers the last processed trackID. A value of -1 means none, so the next track
            ' found is treated as new.
            Static siPrev As Integer = -1

            'NextTrack（曲が見つからない）場合などtrack情報がない場合
            If goItunes.CurrentTrack Is Nothing Then

                ' The Position check makes this reset run once, not on every stopped tick.
                If goItunes.PlayerState = ITPlayerState.ITPlayerStateStopped AndAlso barPosition.Position <> barPosition.PositionMin Then

                    '再生停止
                    barPosition.Position = barPosition.PositionMin
                    barPosition2.Position = barPosition2.PositionMin
                    lblNowTime.Text = "0:00"
                    lblTime.Text = "0:00"
                    If Not mbSleep Then
                        Text = My.Application.Info.Title
                    End If
                    Tag = Nothing
                    txtLyrics.Text = ""
                    picArtWork.Visible = False

                    ShowContents(CheckState.Checked, True)

                End If

                ' Clearing siPrev makes a track that plays again after a stop count as new.
                siPrev = -1
                Exit Sub
            End If

            With goItunes.CurrentTrack

                ' Shuffle and repeat checks follow the current track's playlist on every tick.
                mnuState_Shuffle.Checked = .Playlist.Shuffle
                mnuState_Repeat1.Checked = .Playlist.SongRepeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeAll
                mnuState_Repeat2.Checked = .Playlist.SongRepeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeOne

                If barPositionRepeatAB.Visible Then
                    ' A-B repeat: the A and B points are kept in the menu items' Tags. Passing B,
                    ' or reaching the very end, jumps back to A.
                    If goItunes.PlayerPosition > MyCnv.ToInt(mnuRepeatB.Tag) OrElse
                         (goItunes.PlayerPosition = .Duration) Then
                        SetPlayerPosition(MyCnv.ToInt(mnuRepeatA.Tag))
                    End If
                End If

                mnuState_Rating.Text = GetRateString(.Rating, True)

                lblTime.Text = .Time

                barPosition.PositionMax = .Duration

                ' The position is clamped to the bar's maximum. For example, Duration 200 with
                ' position 201 sets the bar to 200.
                If barPosition.Position <> goItunes.PlayerPosition Then
                    lblNowTime.Text = MyCnv.ToTimeString(goItunes.PlayerPosition)
                    If goItunes.PlayerPosition <= barPosition.PositionMax Then
                        barPosition.Position = goItunes.PlayerPosition
                    Else
                        barPosition.Position = barPosition.PositionMax
                    End If
                End If

                If barPosition2.Visible Then
                    barPosition2.PositionMax = barPosition.PositionMax
                    barPosition2.Position = barPosition.Position
                End If

                ' When stopped, the second colour setting is used and the progress value is left
                ' as it was. Otherwise the first colour is used and the value follows the bar.
                ' Setting values other than the three listed leave the state unchanged.
                If ShowInTaskbar AndAlso TaskbarManager.IsPlatformSupported Then

                    If My.Settings.frmSetting_chkShowTaskbarProgressState_Checked Then

                        Dim manager As TaskbarManager = TaskbarManager.Instance

                        If goItunes.PlayerState = ITPlayerState.ITPlayerStateStopped Then
                            Select Case My.Settings.frmSetting_cboTaskbarProgressStateColor2
                                Case "緑色"
                                    manager.SetProgressState(TaskbarProgressBarState.Normal)
                                Case "黄色"
                                    manager.SetProgressState(TaskbarProgressBarState.Paused)
                                Case "赤色"
                                    manager.SetProgressState(TaskbarProgressBarState.Error)
                            End Select
                        Else
                            Select Case My.Settings.frmSetting_cboTaskbarProgressStateColor1
                                Case "緑色"
                                    manager.SetProgressState(TaskbarProgressBarState.Normal)
                                Case "黄色"
                                    manager.SetProgressState(TaskbarProgressBarState.Paused)
                                Case "赤色"
                                    manager.SetProgressState(TaskbarProgressBarState.Error)
                            End Select
                            manager.SetProgressValue(barPosition.Position, barPosition.PositionMax)
                        End If
                    End If
                End If

                'iTunesの再生状態が変わっていない場合は処理しない
                If bIsTrackChanged Then


                ElseIf siPrev = .trackID Then
                    ' Same track and no forced reload means nothing more to do. A forced reload
                    ' goes through the empty first branch, so it does not use up a sleep-track
                    ' count.
                    Exit Sub
                ElseIf mbSleep AndAlso My.Settings.frmSleepTimer_optWayOfSleep_Value = 1 Then
                    'スリープタイマーを曲数で行う場合
                    miSleepTrackCount -= 1
                    ' Each new track lowers the count. Starting at 1: the next track makes it 0
                    ' ("この曲が終わったら…"), and the one after that makes it -1, which fires the action.
                    If miSleepTrackCount < 0 Then
                        ExecSleepTimer()
                        Exit Sub
                    End If
                End If
                ' siPrev is recorded before the heavier work below. If that work fails, the next
                ' tick exits early and does not retry it.
                siPrev = .trackID

                siScrollTime = 0
                siScrollPos = 1

                ' CInt throws on non-numeric settings, and the outer Catch handles that.
                miTrackListPrevCount = CInt(My.Settings.frmSetting_txtTrackListPrev_Value)
                miTrackListNextCount = CInt(My.Settings.frmSetting_txtTrackListNext_Value)

                SetMeText()

                ' Hiding the A-B bar on a new track ends any A-B repeat, because the repeat check
                ' only runs while the bar is visible.
                barPositionRepeatAB.Visible = False

                '歌詞設定およびアートワークの設定と表示

                'v1.1.0new lyric
                If My.Settings.frmSetting_chkShowLyrics_Checked Then
                    Try
                        ' Tracks that do not support IITFileOrCDTrack fail the cast. The Catch
                        ' then clears the lyrics.
                        txtLyrics.Text = MyCnv.ToStr(CType(goItunes.CurrentTrack, IITFileOrCDTrack).Lyrics)
                        'v1.2.1 正式Newチェンジボード#14 歌詞を表示すると先頭が選択された状態になるのを対応
                        txtLyrics.Select(0, 0)

                    Catch ex As Exception
                        txtLyrics.Text = ""
                    End Try
                End If
                mnuState_UpdateLyrics.Checked = False
                If My.Settings.frmSetting_chkShowOnMouseOverOnly_Checked Then
                    ShowContents(CheckState.Indeterminate, True)
                Else
                    ShowContents(CheckState.Checked, True)
                End If

                ' Declared outside the Try so the Catch can close a stream left open by a failure.
                Dim fs As System.IO.FileStream = Nothing
                Try

                    picArtWork.Visible = False
                    If .Artwork.Count > 0 AndAlso My.Settings.frmSetting_chkShowArtWork_Checked Then
                        ' Only the first artwork item (COM collections are 1-based) is written to
                        ' a fixed file under the app path. If that path is denied, a temp file is
                        ' used instead.
                        Dim sPath As String = MyCommon.GetAppPath(ARTWORK_JPG_NM)

                        Try
                            .Artwork(1).SaveArtworkToFile(sPath)
                        Catch ex As System.UnauthorizedAccessException
                            sPath = System.IO.Path.GetTempFileName()
                            .Artwork(1).SaveArtworkToFile(sPath)
                        End Try

                        '一度FileStreamで開く必要あり。そうしないとファイルを削除できない
                        fs = New System.IO.FileStream(sPath, System.IO.FileMode.Open, System.IO.FileAccess.Read)

                        If My.Settings.frmSetting_cboArtWorkPosition_Text = "歌詞の右下" Then
                            If txtLyrics.Visible AndAlso txtLyrics.Text <> "" Then

                                picArtWork.Visible = True
                                picArtWork.Image = Image.FromStream(fs)
                                'Mono は隠れたコントロールをアンカーで動かさないので、右下を歌詞の右下に合わせてから大きさを変える
                                picArtWork.Location = New Point(txtLyrics.Right - picArtWork.Width, txtLyrics.Bottom - picArtWork.Height)
                                Dim sz As Size = picArtWork.Size
                                'lyricの右下に配置する
                                picArtWork.Size = GetArtWorkSize()
                                picArtWork.Location = New Point(picArtWork.Location.X + sz.Width _
                                                   - picArtWork.Size.Width, _
                                                   picArtWork.Location.Y + sz.Height - picArtWork.Size.Height)
                                If ShowInTaskbar AndAlso TaskbarManager.IsPlatformSupported Then
                                    ' Crops the taskbar thumbnail to the artwork's rectangle on
                                    ' the form.
                                    TaskbarManager.Instance.TabbedThumbnail.SetThumbnailClip(Handle,
                                          New Rectangle(picArtWork.Location, picArtWork.Size))
                                End If
                            End If
                        Else
                            ' In separate-window mode the artwork form is closed, given the new
                            ' image, then shown again owned by this form.
                            If frmArtWork.Visible Then
                                frmArtWork.Close()
                            End If
                            frmArtWork.picArtWork.Image = Image.FromStream(fs)
                            'v1.1.0 正式 Newチェンジボード#44
                            Dim bFocus As Boolean = False
                            If Form.ActiveForm Is Me Then
                                bFocus = True
                            End If
                            frmArtWork.Show(Me)
                            ' Showing the artwork form activates it, so focus is handed back if
                            ' this form had it before.
                            If bFocus Then
                                Me.Activate()
                            End If
                        End If

                        fs.Close()
                        ' The saved image file is deleted once it has been read.
                        System.IO.File.Delete(sPath)

                    End If

                Catch ex As Exception
                    picArtWork.Visible = False
                    ' 壊れた画像で失敗した時も、次に同じパスへ保存できるようにストリームを閉じる
                    If fs IsNot Nothing Then fs.Close()

                    Dim sMsg As String = "アートワーク画像のファイル作成時にエラーが発生しました。"

                    ' ExternalException, which COM errors derive from, adds a hint about invalid
                    ' artwork.
                    If TypeOf ex Is System.Runtime.InteropServices.ExternalException Then
                        sMsg &= vbCrLf & "不正なアートワークが設定されている可能性があります。"
                    End If
                    MyCommon.ShowMsg(Me, sMsg & vbCrLf & vbCrLf & "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                                 "エラーメッセージ：" & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)

                End Try

            End With
        Catch ex As Exception
            ' Any other failure in the tick goes to ExceptionProc without a message box.
            ExceptionProc(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies settings to the form. Toolstrip layout is reloaded only when isInitToolStrip is
    ''' True.
    ''' </summary>
    Private Sub InitMe(Optional ByVal isInitToolStrip As Boolean = False)

        If isInitToolStrip Then
            Try
                ' Only configuration errors are caught here. Other exceptions reach the caller.
                Call ToolStripManager.LoadSettings(Me)
            Catch ex As System.Configuration.ConfigurationErrorsException
                'v1.4.0 defaultにして更新した場合、toolstrip1のlocationに数値が入っていたためXMLプロパティの設定時点でエラーでは、
                'フレームワークが起動しないためこの対策をする。
                'ini不具合でToolStripManagerがエラーになる場合は初期化方法が分からない為。止む無し
                MyCommon.ShowMsg(Me, "ToolStrip設定のロード時にエラーが発生しました。" & vbCrLf & vbCrLf & "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                                                  "エラーメッセージ：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, Nothing)
            End Try


            Dim slOverflowAlwaysItems As New List(Of String)
            Dim slOverflowNeverItems As New List(Of String)
            Dim slAlignmentRightItems As New List(Of String)
            ' Each setting is a comma-separated list of item names. An item named in both overflow
            ' lists gets Always.
            slOverflowAlwaysItems.AddRange(Split(My.Settings.frmMain_ToolStrip1_Overflow_Always_Items, ","))
            slOverflowNeverItems.AddRange(Split(My.Settings.frmMain_ToolStrip1_Overflow_Never_Items, ","))
            slAlignmentRightItems.AddRange(Split(My.Settings.frmMain_ToolStrip1_Alignment_Right_Items, ","))

            Dim tscItems As ToolStripItem
            For Each tscItems In Me.ToolStrip1.Items
                With tscItems
                    .DisplayStyle = ToolStripItemDisplayStyle.Image
                    If slAlignmentRightItems.Contains(.Name) Then
                        .Alignment = ToolStripItemAlignment.Right
                    End If
                    If slOverflowAlwaysItems.Contains(.Name) Then
                        .Overflow = ToolStripItemOverflow.Always
                    ElseIf slOverflowNeverItems.Contains(.Name) Then
                        .Overflow = ToolStripItemOverflow.Never
                    End If
                End With
            Next
            ToolStrip1_Init(True)
        End If

        NotifyIcon1.Visible = My.Settings.frmSetting_chkShowInTaskTray_Checked

        'Mono のバインドは My.Settings の変更を追わないので、設定を読み直す
        For Each ctlBound As Control In New Control() {Me, ToolStrip1, txtLyrics, barPosition, barPosition2}
            For Each bndSetting As Binding In ctlBound.DataBindings
                bndSetting.ReadValue()
            Next
        Next

        ShowContents(CheckState.Checked, True)

        InitSleepTimer()
        picArtWork.Visible = False

        If My.Settings.frmSetting_chkShowMinMaxBox_Checked Then
            FormBorderStyle = FormBorderStyle.Sizable
        Else
            FormBorderStyle = FormBorderStyle.SizableToolWindow
        End If

        ' Example: form width 400 and bar width 250 give a minimum width of 160. A height of 0
        ' sets no height limit.
        MinimumSize = New Size(Me.Width - barPosition.Width + 10, 0)

        ' Existing registrations are released before registering again, so InitMe can be called
        ' repeatedly.
        moHotKey.HotKeyUnregister()

        'ファンクションキー設定
        If My.Settings.frmSetting_optGlobalHotKey_Checked Then

            '記録するキーの入れ物
            Dim alStateList As New List(Of MyKey.KeyState)

            ' Every non-empty setting whose name starts with "frmSetting_txtKey_" is registered.
            ' Keys that fail to register are collected.
            For Each sspProperty As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues

                With sspProperty
                    If .Name.StartsWith("frmSetting_txtKey_") AndAlso .PropertyValue.ToString <> "" Then
                        Dim oState As MyKey.KeyState = MyKey.GetState(.PropertyValue.ToString)

                        'v1.0.4 Newチェンジ#3 ウィンドウズキーも登録
                        If My.Settings.frmSetting_chkGlobalHotKeyWithWinKey_Checked Then
                            oState.Win = True
                        End If

                        If Not moHotKey.HotKeyRegister(oState) Then
                            alStateList.Add(oState)
                        End If

                    End If
                End With
            Next

            ' Win is removed before building slWarning, so the names match the key boxes' text,
            ' which has no Win.
            If Not My.Settings.frmSetting_chkGlobalHotKeyWithNoError_Checked AndAlso alStateList.Count > 0 Then
                Dim sMes As String = ""
                Dim slWarning As New List(Of String)
                For Each sta As MyKey.KeyState In alStateList
                    sMes &= MyKey.GetString(sta) & vbCrLf
                    If My.Settings.frmSetting_chkGlobalHotKeyWithWinKey_Checked Then
                        sta.Win = False
                    End If
                    slWarning.Add(MyKey.GetString(sta))
                Next
                MyCommon.ShowMsg(Me, "以下のグローバルホットキーは使用できないので変更して下さい。" & vbCrLf & sMes & vbCrLf & _
                "尚、このエラーを無視するには設定画面の[グローバルキー登録時のエラーを無視する]をチェックして下さい。", _
               MsgBoxStyle.Exclamation, Nothing)

                '対象のテキストボックスを変色
                For Each cntKey As Control In frmSetting.grpKeys.Controls
                    If cntKey.Name.StartsWith("txtKey_") Then
                        If slWarning.Contains(cntKey.Text) Then
                            ' Boxes for failed keys turn red. Setting Nothing resets the others to
                            ' the default colour.
                            cntKey.ForeColor = Color.Red
                        Else
                            cntKey.ForeColor = Nothing
                        End If
                    End If
                Next
                frmSetting.TabControl1.SelectTab(frmSetting.tabKeys)
                ' Opens the settings dialog on the Keys tab so the user can change the failing
                ' keys.
                mnuSetting.PerformClick()
            End If
        End If

        mnuTool_CallExternalProgramPath1.Text = GetCallExternalProgramText(My.Settings.frmSetting_txtExternalProgramPath1_Text, 1)
        mnuTool_CallExternalProgramPath2.Text = GetCallExternalProgramText(My.Settings.frmSetting_txtExternalProgramPath2_Text, 2)

        miTrackListPrevCount = CInt(My.Settings.frmSetting_txtTrackListPrev_Value)
        miTrackListNextCount = CInt(My.Settings.frmSetting_txtTrackListNext_Value)

        'iTunesにアクセスできる時は必要な処理をコール
        If IsAccessableITunes(False) Then
            SetMeText()

            ' The playlist kept in the menu's Tag, if any, is used to rebuild the track list.
            If Not IsNothing(mnuTrackList.Tag) Then
                SetTrackList(CType(mnuTrackList.Tag, IITPlaylist))
            End If


        End If
    End Sub
    ''' <summary>
    ''' Ends any sleep timer. It restores the polling interval and clock icon, stops the fade-out
    ''' timer, and restores the volume if the fade lowered it. It then clears all sleep fields and
    ''' restores the title from Tag.
    ''' </summary>
    Private Sub InitSleepTimer()

        TimerForWatchITunes.Interval = CInt(My.Settings.frmSetting_txtTimerForWatchITunesInterval_Value)

        mnuShowSleepTimer.ToolTipText = "スリープタイマーを表示"
        mnuShowSleepTimer.Image = My.Resources.clock

        TimerForVolumeDownSlowly.Stop()

        'voldownのタイマが起動中で、スリープタイマだった場合vol値を戻し
        If IsAccessableITunes(False) AndAlso mbSleep AndAlso goItunes.SoundVolume < miOldSoundVolume Then
            SetSoundVolume(miOldSoundVolume, 0, False)
        End If

        mbSleep = False
        miSleepTrackCount = 0
        ' Assigning Nothing to a Date gives its minimum value.
        mdSleepTime = Nothing
        miOldSoundVolume = 0
        mbStartVolumeDownSlowly = False
        If Not Tag Is Nothing Then
            Text = CStr(Tag)
        End If

    End Sub
    ''' <summary>
    ''' iTunesにアクセスできるか調べます
    ''' </summary>
    ''' <param name="isShowMsg">Trueでアクセスできなかった時にメッセージを表示します。デフォルトTrue</param>
    Public Function IsAccessableITunes(Optional ByVal isShowMsg As Boolean = True) As Boolean
        'v1.0.3 C0.9#73に適用 iTunesとの通信前にiTunesオブジェクトの存在を調べる
        If goItunes Is Nothing Then Return False
        ' Reading the volume serves as a probe: any exception, such as iTunes being busy, is
        ' passed to ExceptionProc and the function returns False. A missing iTunes object returns
        ' False with no message.
        Try
            'アクセス可能かを調べるためにiTunesの音量を取得する
            Dim iVolume As Integer = goItunes.SoundVolume
        Catch ex As Exception
            Call ExceptionProc(ex, isShowMsg)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns True only after triggering a reload because the track's lyrics differ from the text
    ''' box. A hidden form, no access, no track or a failed read all return False.
    ''' </summary>
    Private Function CheckLyrics() As Boolean

        If Not Visible OrElse Not IsAccessableITunes(False) OrElse goItunes.CurrentTrack Is Nothing Then Return False

        Try
            If CType(goItunes.CurrentTrack, IITFileOrCDTrack).Lyrics <> txtLyrics.Text Then
                mnuTool_Reload.PerformClick()
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
End Class
