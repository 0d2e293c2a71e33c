' Handles the main form's menu, tray-menu and toolbar events that drive iTunes through the shared
' goItunes COM object. They cover track navigation, mute and volume, rating, shuffle and repeat,
' the playlist and track pickers, the sleep timer, settings, and library tools. Many handlers
' first call IsAccessableITunes(True) and return if it fails. The playlist and track-list
' dropdowns keep a signature string in a Static local, rebuild only when it changes, and store
' indexes in item Tags for their click handlers to read back. The sleep-timer handler fills
' form-level fields such as mdSleepTime and miSleepTrackCount, which GetTotalDuration then reads
' to time the gradual volume fade.
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.VisualBasic.FileIO
Imports iTunesLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " メニュー（再生操作）のクリックイベント "

    ''' <summary>
    ''' Restarts the playing track when more than 2 seconds of it have played. When stopped or
    ''' paused, or within the first 2 seconds, it moves to the previous track instead.
    ''' </summary>
    Private Sub mnuMovePrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMovePrev.Click, mnuNotifyIcon_MovePrev.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If

        If goItunes.PlayerState = ITPlayerState.ITPlayerStatePlaying AndAlso 2 < goItunes.PlayerPosition Then
            SetPlayerPosition(0)
        Else
            goItunes.PreviousTrack()
        End If
    End Sub

    ''' <summary>
    ''' Shows the volume slider when the cursor is over the top of the mute button. It returns early
    ''' while the slider is already visible, so the slider is not moved again on every mouse move.
    ''' </summary>
    Private Sub mnuSoundMute_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mnuSoundMute.MouseMove
        If barVolume.Visible = True Then
            Exit Sub
        End If

        ' If the volume cannot be read from iTunes, the slider is not shown at all.
        Try
            '音量をバーに設定
            barVolume.Value = goItunes.SoundVolume
        Catch ex As Exception
            Exit Sub
        End Try

        'スピンボタンに対してカーソルが捕らえた位置を取得
        Dim posInSpinButton As Point = ToolStrip1.PointToClient(Cursor.Position)
        ' Only the upper quarter of the button's height shows the slider. Height / 4 is a Double,
        ' so a 24-pixel button reacts only while Y is 6 or less.
        If posInSpinButton.Y > (Me.mnuSoundMute.Height / 4) Then
            Exit Sub
        End If

        With Me.barVolume
            ' fX is the offset of the current value along the slider track, after taking 6 + 13
            ' pixels of margin off the width. Width 100, Value 50 and Maximum 100 give CInt(81 *
            ' 50 / 100) = CInt(40.5) = 40 (banker's rounding), so Left becomes cursor X - 46 and
            ' the current-value point lands under the cursor.
            Dim fX As Integer = CInt(((.Width - 6 - 13) * .Value) / .Maximum)
            .Location = New Point(posInSpinButton.X - fX - 6, 1)
        End With

        barVolume.Show()
    End Sub

    Private Sub mnuSoundMute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSoundMute.Click, mnuNotifyIcon_SoundMute.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If

        ' Toggles iTunes' own mute flag; no local copy of the state is kept.
        goItunes.Mute = Not (goItunes.Mute)
    End Sub


    Private Sub mnuState_Rating_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Rating.DropDownOpening
        ' Checks only the child whose Text equals the parent item's current Text and unchecks the
        ' rest. If none matches, all are left unchecked.
        For Each mnuRate As ToolStripMenuItem In mnuState_Rating.DropDownItems
            If mnuRate.Text = mnuState_Rating.Text Then
                mnuRate.Checked = True
            Else
                mnuRate.Checked = False
            End If
        Next

    End Sub

#End Region

#Region " メニュー（ツール）のクリックイベント "

    ''' <summary>
    ''' Acts as a toggle. While a sleep timer is active, it offers to cancel it through
    ''' InitSleepTimer; otherwise it opens the sleep-timer dialog and arms the timer from the
    ''' settings that dialog saved.
    ''' </summary>
    Private Sub mnuShowSleepTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowSleepTimer.Click
        Dim lDuration As Long

        If mbSleep = True Then
            If ShowMsg(Me, "スリープタイマーを解除ますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "スリープタイマーの解除") = MsgBoxResult.Ok Then
                InitSleepTimer()
            End If
        Else
            If frmSleepTimer.ShowDialog(Me) = DialogResult.OK Then
                mbSleep = True

                mnuShowSleepTimer.Image = My.Resources.clock_stop
                mnuShowSleepTimer.ToolTipText = "スリープタイマーを解除"

                ' Option value 1 is the track-count mode handled in GetTotalDuration. Any other
                ' value is a time limit, so the end moment is fixed now: 30 minutes chosen at
                ' 22:00 gives 22:30.
                If My.Settings.frmSleepTimer_optWayOfSleep_Value <> 1 Then
                    mdSleepTime = Now.AddMinutes(CDbl(My.Settings.frmSleepTimer_txtSleepMinute_Value))
                End If

                ' The track count is read in both modes, and GetTotalDuration may later cut it
                ' down when the playlist is too short.
                miSleepTrackCount = MyCnv.ToInt(My.Settings.frmSleepTimer_txtSleepTrackCount_Value)

                '0で初期化
                miOldSoundVolume = 0
                ' Resetting these first means that a run with no fade leaves miOldSoundVolume at 0
                ' and the fade timer untouched.
                mbStartVolumeDownSlowly = False

                '徐々に音量を下げる場合、タイマーの準備をする
                ' 現在の音量が0、または、ミュートの場合は開始しない
                If My.Settings.frmSleepTimer_chkVolumeDownSlowly_Checked AndAlso goItunes.SoundVolume > 0 AndAlso goItunes.Mute = False Then
                    ' Only a positive remaining time arms the fade. The -1 that GetTotalDuration
                    ' returns with no current track, or an end time already passed, leaves the
                    ' fade off.
                    lDuration = GetTotalDuration()
                    If lDuration > 0 Then
                        miOldSoundVolume = goItunes.SoundVolume
                        '現在の音量を0にまで下げるインターバルを計算する
                        TimerForVolumeDownSlowly.Interval = CInt((((lDuration * 1000) * My.Settings.frmSleepTimer_txtVolumeDownSlowlyRate_Value) / 100))
                        TimerForVolumeDownSlowly.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the seconds left until the sleep timer should fire, or a value of 0 or less when
    ''' none can be worked out.
    ''' </summary>
    Private Function GetTotalDuration() As Long
        Dim lDuration As Long = -1

        ' In track-count mode the result is the summed length of the current track and the
        ' following miSleepTrackCount tracks in play order. The part of the current track already
        ' played is subtracted, and the sum starts from -1.
        If My.Settings.frmSleepTimer_optWayOfSleep_Value = 1 Then
            If goItunes.CurrentTrack Is Nothing Then
                Return lDuration
            End If

            Dim intCurrentPlayOrderIndex As Integer = goItunes.CurrentTrack.PlayOrderIndex
            With goItunes.CurrentPlaylist.Tracks
                ' Both loop bounds are inclusive, so miSleepTrackCount + 1 play-order positions
                ' are visited.
                For i As Integer = intCurrentPlayOrderIndex To intCurrentPlayOrderIndex + miSleepTrackCount
                    ' When the range runs past the end of the playlist, miSleepTrackCount is cut
                    ' down as a side effect. With 10 tracks, current index 8 and count 5, indexes
                    ' 8 to 10 are summed; at 11 the count becomes 10 - 8 = 2 and the loop stops.
                    If i > .Count Then
                        miSleepTrackCount = .Count - intCurrentPlayOrderIndex
                        Exit For
                    End If
                    lDuration += .ItemByPlayOrder(i).Duration
                    '再生中の楽曲は経過時間を減らす
                    If i = intCurrentPlayOrderIndex Then
                        lDuration -= goItunes.PlayerPosition
                    End If
                Next
            End With
        Else
            ' In time mode, DateDiff gives whole seconds from now to mdSleepTime, which turns
            ' negative once that moment has passed.
            lDuration = DateDiff(DateInterval.Second, Now, mdSleepTime)
        End If

        Return lDuration
    End Function

#End Region

#Region " メニュー（プレイリスト）のクリックイベント "

    ''' <summary>
    ''' Rebuilds the playlist menu only when the library's set or order of playlist IDs has changed,
    ''' then checks the playlist in use.
    ''' </summary>
    Private Sub mnuPlayLists_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPlayLists.DropDownOpening
#Region "準備"
        If IsAccessableITunes(True) = False Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Static keeps the ID signature between openings. It starts empty, so the first opening
        ' builds the list unless the library has no playlists.
        Static strOldPlayListPlayListIDGroup As String = ""
#End Region

#Region "プレイリスト一覧"
        Dim lPlaylistID As Integer
        Dim strPlayListPlayListIDGroup As String = ""

        For Each ITPlayList As IITPlaylist In goItunes.LibrarySource.Playlists
            ' The signature is each playlistID followed by a comma, such as "3,7,12,". Adding,
            ' removing or reordering a playlist changes it.
            strPlayListPlayListIDGroup &= ITPlayList.playlistID & ","
        Next

        If strPlayListPlayListIDGroup <> strOldPlayListPlayListIDGroup Then
            mnuPlayLists.DropDownItems.Clear()

            ' The loop starts at index 2, so the first entry of LibrarySource.Playlists gets no
            ' menu item.
            For i As Integer = 2 To goItunes.LibrarySource.Playlists.Count
                With CType(mnuPlayLists.DropDownItems.Add(goItunes.LibrarySource.Playlists.Item(i).Name), ToolStripMenuItem)
                    ' Name holds the playlistID for the check-mark pass below. Tag holds the
                    ' 1-based collection index that mnuPlayList_Click passes back to
                    ' Playlists.Item.
                    .Name = goItunes.LibrarySource.Playlists.Item(i).playlistID.ToString
                    .Tag = i

                    ' Handlers are attached only to items created in this pass. The earlier items
                    ' were removed by Clear, so each item gets exactly one handler.
                    AddHandler .Click, AddressOf mnuPlayList_Click
                End With
            Next
        End If
        '前回表示時のグループを保持する
        strOldPlayListPlayListIDGroup = strPlayListPlayListIDGroup
#End Region

#Region "再生中のプレイリストをチェック"
        ' The playlist selected in the iTunes browser window is the fallback; the current track's
        ' playlist takes priority over it.
        lPlaylistID = goItunes.BrowserWindow.SelectedPlaylist.playlistID

        If Not goItunes.CurrentTrack Is Nothing Then
            lPlaylistID = goItunes.CurrentTrack.Playlist.playlistID
        End If

        For Each mnuPlayList As ToolStripMenuItem In mnuPlayLists.DropDownItems
            ' Name was set from playlistID when the item was built, which is what lets CInt parse
            ' it here.
            If CInt(mnuPlayList.Name) = lPlaylistID Then
                mnuPlayList.Checked = True
            Else
                mnuPlayList.Checked = False
            End If
        Next
#End Region

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts the chosen playlist from its first track, found by the index stored in the item's Tag
    ''' when the menu was built.
    ''' </summary>
    Private Sub mnuPlayList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsAccessableITunes(True) Then Exit Sub

        ' Tag は LibrarySource.Playlists での番号
        goItunes.LibrarySource.Playlists.Item(MyCnv.ToInt(CType(sender, ToolStripItem).Tag)).PlayFirstTrack()
    End Sub
#End Region

#Region " メニュー（ヘルプ）のクリックイベント "

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog(Me)
    End Sub

#End Region

#Region " メニュー画面のドロップダウンボタン（再生）のクリックイベント "

    ''' <summary>
    ''' Appends the cancel suffix to the current caption when checked and restores the base caption
    ''' when unchecked. The tooltip always mirrors the caption.
    ''' </summary>
    Private Sub mnuState_Shuffle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Shuffle.CheckedChanged
        With mnuState_Shuffle
            If .Checked Then
                .Text &= "を解除"
            Else
                .Text = "シャッフル"
            End If
            .ToolTipText = .Text
        End With
    End Sub

    ''' <summary>
    ''' Flips shuffle on the playlist iTunes is playing from; the button's Checked state is not
    ''' changed here.
    ''' </summary>
    Private Sub mnuState_Shuffle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Shuffle.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If
        If goItunes.CurrentPlaylist Is Nothing Then
            Exit Sub
        End If

        With goItunes.CurrentPlaylist
            .Shuffle = Not (.Shuffle)
        End With
    End Sub

    ''' <summary>
    ''' Shared by both repeat buttons; the sender decides which base caption is restored on uncheck.
    ''' </summary>
    Private Sub mnuState_Repeat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Repeat1.CheckedChanged, mnuState_Repeat2.CheckedChanged
        With CType(sender, ToolStripButton)
            If .Checked Then
                .Text &= "を解除"
            Else
                If sender Is mnuState_Repeat1 Then
                    .Text = "リピート"
                Else
                    .Text = "1曲リピート"
                End If
            End If
            .ToolTipText = .Text
        End With
    End Sub

    ''' <summary>
    ''' Each button sets its own mode, or turns repeat off when that mode is already active.
    ''' Pressing Repeat1 twice therefore goes All, then Off.
    ''' </summary>
    Private Sub mnuState_Repeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Repeat1.Click, mnuState_Repeat2.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If
        If goItunes.CurrentPlaylist Is Nothing Then
            Exit Sub
        End If

        With goItunes.CurrentPlaylist
            ' Off is the default, so any branch that picks no mode turns repeat off.
            Dim e_repeat As ITPlaylistRepeatMode = ITPlaylistRepeatMode.ITPlaylistRepeatModeOff

            'リピート
            If sender Is Me.mnuState_Repeat1 Then
                '解除以外
                If .SongRepeat <> ITPlaylistRepeatMode.ITPlaylistRepeatModeAll Then
                    e_repeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeAll
                End If
            ElseIf sender Is Me.mnuState_Repeat2 Then
                '解除以外
                If .SongRepeat <> ITPlaylistRepeatMode.ITPlaylistRepeatModeOne Then
                    e_repeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeOne
                End If
            Else
                ' For any other sender the mode cycles Off → All → One → Off. One has no Case of
                ' its own and falls back to the Off default.
                Select Case .SongRepeat
                    Case ITPlaylistRepeatMode.ITPlaylistRepeatModeOff
                        e_repeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeAll
                    Case ITPlaylistRepeatMode.ITPlaylistRepeatModeAll
                        e_repeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeOne
                End Select
            End If
            .SongRepeat = e_repeat
        End With
    End Sub

    Private Sub mnuState_Rating_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_Rating0.Click, mnuState_Rating1.Click, mnuState_Rating2.Click, mnuState_Rating3.Click, mnuState_Rating4.Click, mnuState_Rating5.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If
        If goItunes.CurrentTrack Is Nothing Then
            Exit Sub
        End If

        Try
            With goItunes.CurrentTrack
                ' The last character of the item's Name is a star count from 0 to 5, multiplied by
                ' 20 to fit the iTunes 0–100 scale. For example, mnuState_Rating3 sets 60.
                .Rating = MyCnv.ToInt(Microsoft.VisualBasic.Right(CType(sender, ToolStripMenuItem).Name, 1)) * 20
                ' Text here is the form's own caption, which now shows the new rating.
                Text = "レート：" & GetRateString(.Rating, True)
            End With
            ' When the configured title format contains a "[Rating" placeholder, the reload menu
            ' is clicked so the title shows the new value.
            If My.Settings.frmSetting_txtTrackInfoFormat_TitleNm_Text.Contains("[Rating") = True Then
                mnuTool_Reload.PerformClick()
            End If
        Catch ex As Exception
            ShowMsg(Me, "レートの設定に失敗しました。", MsgBoxStyle.Exclamation, Nothing)
        End Try
    End Sub

    Private Sub mnuState_UpdateLyrics_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuState_UpdateLyrics.CheckStateChanged
        ' Lyrics can be edited only while this menu item is checked.
        txtLyrics.ReadOnly = Not (mnuState_UpdateLyrics.Checked)
        Dim strToolTip As String = ""
        If mnuState_UpdateLyrics.Checked = True Then
            strToolTip = "歌詞編集中の為、ショートカットキーは無効です。"
        End If
        ToolTip1.SetToolTip(txtLyrics, strToolTip)
        Me.ShowContents(Windows.Forms.CheckState.Checked, True)

        ' When checked, both scroll bars are always shown. Otherwise MyForm.TextBox_SetScrollBars
        ' sets them for visible lyrics, and when the lyrics box is hidden the artwork picture is
        ' hidden too.
        If mnuState_UpdateLyrics.Checked = True Then
            txtLyrics.ScrollBars = ScrollBars.Both
        ElseIf txtLyrics.Visible Then
            MyForm.TextBox_SetScrollBars(txtLyrics)
        Else
            picArtWork.Visible = False
        End If
    End Sub

#End Region

#Region " メニュー画面のドロップダウンボタン（設定）のクリックイベント "

    ''' <summary>
    ''' An active sleep timer must be cancelled before the settings dialog opens. Declining the
    ''' prompt leaves both the timer and the settings untouched.
    ''' </summary>
    Private Sub mnuSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetting.Click, mnuNotifyIcon_Setting.Click
        If mbSleep Then
            If ShowMsg(Me, "スリープタイマーを解除して設定画面を表示しますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Nothing) <> MsgBoxResult.Ok Then
                Exit Sub
            End If
            InitSleepTimer()
        End If

        Select Case frmSetting.ShowDialog(Me)
            ' OK reapplies settings with InitMe(False) and Retry with InitMe(True); any other
            ' dialog result changes nothing.
            Case DialogResult.OK
                InitMe(False)
                ' When the form is hidden and both the taskbar and tray options are now off, the
                ' End menu is clicked to close the program.
                If Not Me.Visible AndAlso Not My.Settings.frmSetting_chkShowInTaskbar_Checked AndAlso Not My.Settings.frmSetting_chkShowInTaskTray_Checked Then
                    mnuEnd.PerformClick()
                End If
            Case DialogResult.Retry
                InitMe(True)
        End Select

        ' Clears the taskbar progress indicator when the progress option is off. This happens only
        ' where the platform supports it and the form is visible and shown in the taskbar.
        If Me.Visible AndAlso ShowInTaskbar AndAlso TaskbarManager.IsPlatformSupported _
         AndAlso Not My.Settings.frmSetting_chkShowTaskbarProgressState_Checked Then
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
        End If
    End Sub

#End Region

#Region " メニュー画面のドロップダウンボタン（話）のクリックイベント "

    ''' <summary>
    ''' Opens a modeless window whose property grid lists the current track COM object's properties,
    ''' titled from this form's Tag.
    ''' </summary>
    Private Sub mnuShowTrackInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowTrackInfo.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If
        If goItunes.CurrentTrack Is Nothing Then
            ShowMsg(Me, "曲の再生中にのみ表示可能です。", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        With frmTool_TrackInfo
            .Text = MyCnv.ToStr(Me.Tag)
            .PropertyGrid1.SelectedObject = goItunes.CurrentTrack
            .Show(Me)
        End With
    End Sub

#End Region

#Region " メニュー画面のドロップダウンボタン（Tools）のクリックイベント "

    ''' <summary>
    ''' Opens Explorer with the playing track's file selected.
    ''' </summary>
    Private Sub mnuTool_再生中のファイルを含むフォルダを開く_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool_再生中のファイルを含むフォルダを開く.Click
        If goItunes.CurrentTrack Is Nothing Then
            Exit Sub
        End If


        Dim strCurrentTrackFile As String = ""
        ' The cast fails for tracks that are not file or CD tracks. That error is shown with its
        ' message and the handler returns.
        Try
            strCurrentTrackFile = MyCnv.ToStr(CType(goItunes.CurrentTrack, iTunesLib.IITFileOrCDTrack).Location)
        Catch ex As Exception
            ShowMsg(Me, "ファイルパスの取得に失敗しました。" & vbNewLine & vbNewLine _
                    & "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End Try

        ' An empty Location means no file path is known, so Explorer is not started.
        If strCurrentTrackFile <> "" Then
            ' The /select, switch makes Explorer open the containing folder with the file
            ' highlighted. The path is quoted so that spaces in it survive.
            Process.Start("EXPLORER.EXE", "/select,""" & strCurrentTrackFile & """")
        End If
    End Sub

    Private Sub mnuTool_日本語のジャンル名を英語に一括変換_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool_日本語のジャンル名を英語に一括変換.Click
        frmTool_CnvGenreJpToEn.Show(Me)
    End Sub

    ''' <summary>
    ''' プレイリストを作成します。
    ''' </summary>
    Private Sub mnuTool_MakePlayList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool_歌詞が設定されている曲のプレイリスト作成.Click, mnuTool_歌詞が設定されていない曲のプレイリスト作成.Click, mnuTool_元ファイルが存在しない曲を削除.Click
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If

        ' Command 1 collects tracks with lyrics, 2 collects tracks without lyrics, and 3 deletes
        ' file tracks whose location is empty. Only 1 and 2 ask for a playlist name.
        Dim intCommandType As Integer = 0
        '追加した場合のプレイリスト名(追加するコマンドが歌詞を無いプレイリストだけの場合)
        Dim strPlayListName As String = ""
        If sender Is mnuTool_歌詞が設定されている曲のプレイリスト作成 Then
            intCommandType = 1
            strPlayListName = "歌詞設定済み"
        ElseIf sender Is mnuTool_歌詞が設定されていない曲のプレイリスト作成 Then
            intCommandType = 2
            strPlayListName = "歌詞未設定"
        ElseIf sender Is mnuTool_元ファイルが存在しない曲を削除 Then
            intCommandType = 3
        End If

        If strPlayListName <> "" Then
            'プレイリスト名入力
            strPlayListName = InputBox("作成するプレイリスト名を入力して下さい。", CType(sender, ToolStripItem).Text, strPlayListName)
            ' InputBox returns an empty string both on Cancel and when the field is cleared, and
            ' either one ends the command.
            If strPlayListName = "" Then
                Exit Sub
            End If
        End If

        If ShowMsg(Me, "曲数によっては数分かかる場合もあります。" & vbNewLine _
            & CType(sender, ToolStripItem).Text & "処理を開始してよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "確認") <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        'カーソル戻しのためバッファ確保
        Dim oldCursor As Cursor = Me.Cursor
        ' The playlist is created on the first matching track, so no empty playlist is left when
        ' nothing matches.
        Dim lyricsPlayList As IITPlaylist = Nothing
        Try
            With lblProcessing
                .Visible = True
                ' Centres the progress label on the form; / gives a Double, which CType rounds to
                ' Integer.
                .Location = New Point(CType((Me.Width - .Width) / 2, Integer), CType((Me.Height - .Height) / 2, Integer))
            End With

            Me.Cursor = Cursors.WaitCursor
            ' Refresh paints the label and cursor now, because the loop below runs on the UI
            ' thread without yielding.
            Me.Refresh()
            With goItunes.LibraryPlaylist.Tracks
                Dim intTrack As Integer
                ' The For end bound is evaluated only once. The check below is what keeps the loop
                ' inside a library that shrinks as tracks are deleted.
                For intTrack = 1 To .Count
                    ' 削除で曲数が減った時は、減った分だけ早く終える
                    If intTrack > .Count Then Exit For
                    '選択された処理を行う
                    Select Case intCommandType
                        Case 1, 2
                            Dim strLyrics As String
                            Try
                                strLyrics = MyCnv.ToStr(CType(.Item(intTrack), IITFileOrCDTrack).Lyrics)
                                ' Command 1 keeps tracks with non-empty lyrics and command 2 keeps
                                ' tracks with empty lyrics.
                                If (intCommandType = 1 AndAlso strLyrics <> "") Or (intCommandType = 2 AndAlso strLyrics = "") Then
                                    'Podcast,Radio,Instrumental,Classical,Game musicのジャンルを除外する
                                    Dim strGenre As String = .Item(intTrack).Genre
                                    ' Tracks in these five genres are skipped. Any other genre,
                                    ' including an empty one, is added.
                                    If strGenre = "Podcast" OrElse strGenre = "Radio" OrElse strGenre = "Instrumental" _
                                        OrElse strGenre = "Classical" OrElse strGenre = "Game Music" Then

                                    Else
                                        'プレイリストがまだ設定されていなければ
                                        If lyricsPlayList Is Nothing Then
                                            lyricsPlayList = goItunes.CreatePlaylist(strPlayListName)
                                        End If
                                        CType(lyricsPlayList, IITUserPlaylist).AddTrack(.Item(intTrack))
                                    End If
                                End If
                            Catch ex As Exception
                                ' A failure on one track asks whether to go on. Any answer but Yes
                                ' stops the whole loop, and tracks already added stay in the
                                ' playlist.
                                If ShowMsg(Me, "歌詞の取得に失敗しました。" & vbNewLine _
                            & ex.Message & vbNewLine _
                            & "処理を続行しますか？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, .Item(intTrack).Name) <> MsgBoxResult.Yes Then
                                    Exit For
                                End If
                            End Try
                            Exit Select
                        Case 3
                            ' Only file-kind tracks whose Location comes back empty are offered
                            ' for deletion; tracks of other kinds are left alone.
                            Try
                                '＊＊＊ファイルの存在チェック(tool:元ファイルが存在しない曲を削除相当)
                                If .Item(intTrack).Kind = ITTrackKind.ITTrackKindFile _
                                        AndAlso MyCnv.ToStr(CType(.Item(intTrack), IITFileOrCDTrack).Location) = "" Then
                                    ' Yes deletes the track, No skips it, and Cancel stops the
                                    ' whole run.
                                    Select Case ShowMsg(Me, "以下の曲を削除してよろしいですか？" & vbNewLine _
                                        & "アーティスト：" & .Item(intTrack).Artist & vbNewLine _
                                        & "曲名：" & .Item(intTrack).Name & vbNewLine _
                                        & "キャンセルを押すと処理を中断します。",
                                        MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "削除確認")

                                        Case MsgBoxResult.Yes
                                            ' Deleting moves every later track down one index.
                                            ' With 5 tracks, deleting track 3 sets intTrack back
                                            ' to 2, so the next pass checks the former track 4.
                                            .Item(intTrack).Delete()
                                            ' 後ろの曲が1つ詰まるので、同じ番号をもう一度調べる
                                            intTrack -= 1
                                        Case MsgBoxResult.Cancel
                                            Exit For
                                    End Select
                                End If
                            Catch ex As Exception
                                ' As with lyrics, a failure asks whether to continue, and any
                                ' answer but Yes ends the loop.
                                If ShowMsg(Me, "元ファイルの存在チェックに失敗しました。" & vbNewLine _
                                        & ex.Message & vbNewLine _
                                        & "処理を続行しますか？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, .Item(intTrack).Name) <> MsgBoxResult.Yes Then
                                    Exit For
                                End If
                            End Try
                            Exit Select
                    End Select


                    ' Shows the running position against the current count, which falls as tracks
                    ' are deleted.
                    lblProcessing.Text = ("処理中です…(" & intTrack & "/" & .Count & ")")
                    lblProcessing.Refresh()
                Next
            End With
            ' This completion message also appears when No or Cancel has stopped the loop early.
            ShowMsg(Me, "処理を完了しました。", MsgBoxStyle.Information, Nothing)
        Catch ex As Exception
            ShowMsg(Me, "実行時エラーが発生しました。" & vbNewLine & vbNewLine _
                    & "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, Nothing)
        Finally
            ' Finally hides the label and restores the cursor saved before the run, whether or not
            ' an error occurred.
            lyricsPlayList = Nothing
            lblProcessing.Visible = False
            Me.Cursor = oldCursor
        End Try
    End Sub

#End Region

#Region " メニュー（終了・再表示）のクリックイベント "

    Private Sub mnuEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNotifyIcon_End.Click, mnuEnd.Click
        ' Close raises the form's closing events synchronously, so mbCloseReasonEnd is True only
        ' while they run. It is then reset for later closes.
        mbCloseReasonEnd = True
        Me.Close()
        mbCloseReasonEnd = False
    End Sub

    Private Sub mnuNotifyIcon_ShowMe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNotifyIcon_ShowMe.Click
        ' When NotifyIcon1 is the sender, e is cast to MouseEventArgs and only a left-button click
        ' goes on.
        If sender Is NotifyIcon1 AndAlso CType(e, MouseEventArgs).Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ' Setting Visible and the Normal state, then calling Activate, brings back a window that
        ' was hidden or minimised.
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Activate()

    End Sub

#End Region


    ''' <summary>
    ''' Sets or clears the A and B points of A–B repeat and draws barPositionRepeatAB over
    ''' barPosition to span them. With both points off, the marker is hidden.
    ''' </summary>
    Private Sub mnuRepeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepeatA.Click, mnuRepeatB.Click
        If mnuRepeatA.Checked = False AndAlso mnuRepeatB.Checked = False Then
            barPositionRepeatAB.Visible = False
            Exit Sub
        End If

        With barPosition
            barPositionRepeatAB.Visible = True

            'repeat A
            Dim intRepeatA As Integer = 0
            ' A takes the current position only when its own item was clicked. Otherwise the value
            ' kept in its Tag is reused, and an unchecked A counts as 0.
            If mnuRepeatA.Checked = True Then
                If sender Is mnuRepeatA Then
                    intRepeatA = .Position
                Else
                    intRepeatA = MyCnv.ToInt(mnuRepeatA.Tag)
                End If
            End If
            mnuRepeatA.Tag = intRepeatA
            ' Positions are scaled to pixels. With PositionMax 200, Width 100 and A = 50, Left is
            ' barPosition.Left + Floor(50 / 200 × 100) = barPosition.Left + 25.
            barPositionRepeatAB.Left = (.Left + CInt((Math.Floor(intRepeatA / .PositionMax * .Width))))

            'repeat B
            Dim intRepeatB As Integer = .PositionMax
            ' An unchecked B counts as PositionMax, so the marker runs to the end of the bar.
            If mnuRepeatB.Checked = True Then
                If sender Is mnuRepeatB Then
                    intRepeatB = .Position
                Else
                    intRepeatB = MyCnv.ToInt(mnuRepeatB.Tag)
                End If
            End If
            mnuRepeatB.Tag = intRepeatB
            ' Width covers B − A on the same scale, rounded up. B = 150 in the example above gives
            ' Ceiling(100 / 200 × 100) = 50 pixels.
            barPositionRepeatAB.Width = CInt((Math.Ceiling((intRepeatB - intRepeatA) / .PositionMax * .Width)))
        End With
    End Sub

#Region "アーティスト用ドロップダウンボタンのイベント"
    Private Sub mnuArtistList_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuArtistList.DropDownOpening
    End Sub

#End Region

#Region "再生中、または選択中の曲リスト用ドロップダウンボタンのイベント "
    ''' <summary>
    ''' Rebuilds the track list through SetTrackList from the playing track's playlist, or from the
    ''' browser's selected playlist when nothing is playing.
    ''' </summary>
    Private Sub mnuTrackList_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrackList.DropDownOpening
        If Not IsAccessableITunes(True) Then
            Exit Sub
        End If

        With goItunes
            ' Stays -1 when no track is playing, which still yields a signature of its own.
            Dim intCurrentTrack As Integer = -1
            Dim itpCurrentTrackPlayList As IITPlaylist
            If .CurrentTrack Is Nothing Then
                itpCurrentTrackPlayList = .BrowserWindow.SelectedPlaylist
            Else
                itpCurrentTrackPlayList = .CurrentTrack.Playlist
                intCurrentTrack = .CurrentTrack.trackID
            End If
            'プレイリストが異なれば再作成する
            Static strOldPlayListDetailGroup As String = ""

            '現在の状態
            Dim strPlayListDetailGroup As String = itpCurrentTrackPlayList.Name _
                                & intCurrentTrack _
                                & itpCurrentTrackPlayList.Shuffle _
                                & miTrackListPrevCount _
                                & miTrackListNextCount
            ' The signature joins the playlist name, current track ID, shuffle flag and both
            ' window counts. A shuffled playlist is rebuilt on every opening; an unshuffled one
            ' only when the signature has changed.
            If itpCurrentTrackPlayList.Shuffle = False AndAlso strPlayListDetailGroup = strOldPlayListDetailGroup Then
                Exit Sub
            End If

            '表示中の情報
            strOldPlayListDetailGroup = strPlayListDetailGroup
            SetTrackList(itpCurrentTrackPlayList)
        End With
    End Sub

    Private Sub mnuTrackList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsAccessableITunes(True) Then Exit Sub

        ' "AddPrev" and "AddNext" raise miTrackListPrevCount or miTrackListNextCount by 10. Any
        ' other Tag is a track index in the playlist kept in mnuTrackList.Tag.
        Select Case MyCnv.ToStr(CType(sender, ToolStripItem).Tag)
            Case "AddPrev"
                miTrackListPrevCount += 10
            Case "AddNext"
                miTrackListNextCount += 10
            Case Else
                ' Tag は曲のプレイリスト内での Index
                CType(mnuTrackList.Tag, IITPlaylist).Tracks.Item(MyCnv.ToInt(CType(sender, ToolStripItem).Tag)).Play()
                ' Playing a track returns at once, so only the two count changes reopen the
                ' dropdown.
                Exit Sub
        End Select
        ' 表示件数を広げてもう一度開く。開く時に DropDownOpening が一覧を作り直す
        ' （Mono はマウスのクリックを処理し終えてからドロップダウンを閉じるので、その後で開く）
        BeginInvoke(New MethodInvoker(AddressOf mnuTrackList.ShowDropDown))
    End Sub
#End Region

End Class
