Imports System.Linq

''' <summary>
''' このプログラムの仕事を、利用者と同じ操作（メニューのクリック、キー、フォームのイベント）で1つずつ確かめる。
''' </summary>
<Collection("UI")>
Public Class OperationTest

    <Fact>
    Public Sub ShowsThePlayingTrack()
        Run(Sub()
                ResetPlayer()
                ' The track is started on the player object rather than through a menu, so the
                ' assertions show the form picks up playback it did not start itself.
                Main.goItunes.LibraryPlaylist.Tracks.Item(1).Play()
                Tick()
                Assert.Equal("One - Alpha", Main.Text)
                Assert.Equal("3:20", Main.lblTime.Text)
                ' A 200-second track shows as 3:20 and sets the position bar's maximum to the same
                ' 200 seconds.
                Assert.Equal(200, Main.barPosition.PositionMax)
                Assert.Equal("line1" & vbCrLf & "line2", Main.txtLyrics.Text)
                Assert.True(Main.picArtWork.Visible)
                ' With the default artwork position the picture sits inside the lyrics box, which
                ' the Bounds check confirms.
                Assert.True(Main.txtLyrics.Bounds.Contains(Main.picArtWork.Bounds))
                ' 壊れたアートワークでエラーになった後も、次のアートワークを出せる
                Dim strArt As String = IO.Path.Combine(LibraryFolder, "art.png")
                ' The real image bytes are kept so the Finally block can restore them even if an
                ' assertion fails, since the second reload below and later tests expect valid
                ' artwork.
                Dim abytArt() As Byte = IO.File.ReadAllBytes(strArt)
                IO.File.WriteAllText(strArt, "broken")
                Try
                    ' The OK reply is registered before the click, which is what raises the
                    ' message box for the unreadable image.
                    Answer(Reply(DialogResult.OK))
                    Main.mnuTool_Reload.PerformClick()
                    Tick()
                    Assert.False(Main.picArtWork.Visible)
                Finally
                    IO.File.WriteAllBytes(strArt, abytArt)
                End Try
                Answer(Reply(DialogResult.OK))
                Main.mnuTool_Reload.PerformClick()
                Tick()
                ' Reloading after the restore shows the picture again, so the earlier error left
                ' nothing that blocks later artwork.
                Assert.True(Main.picArtWork.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayPauseNextPrevious()
        Run(Sub()
                ResetPlayer()
                Main.mnuPlayPause.PerformClick()
                Assert.Equal(ITPlayerState.ITPlayerStatePlaying, Main.goItunes.PlayerState)
                Main.mnuMoveNext.PerformClick()
                Assert.Equal("Two", Main.goItunes.CurrentTrack.Name)
                ' 再生中に2秒を過ぎていれば、まず曲の先頭へ戻る
                Main.goItunes.PlayerPosition = 30
                ' At 30 seconds previous restarts Two rather than changing track, and the 0 to 1
                ' range leaves room for playback moving on.
                Main.mnuMovePrev.PerformClick()
                Assert.Equal("Two", Main.goItunes.CurrentTrack.Name)
                Assert.InRange(Main.goItunes.PlayerPosition, 0, 1)
                ' The position is now near zero, so the tray menu's previous item moves back to
                ' One, the same as the toolbar command.
                Main.mnuNotifyIcon_MovePrev.PerformClick()
                Assert.Equal("One", Main.goItunes.CurrentTrack.Name)
                Main.mnuNotifyIcon_PlayPause.PerformClick()
                Assert.Equal(ITPlayerState.ITPlayerStateStopped, Main.goItunes.PlayerState)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeekKey()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                Main.goItunes.PlayerPosition = 30
                PressKey(Keys.Right)
                ' Each Right press seeks five seconds forward, so 30 becomes 35.
                Assert.Equal(35, Main.goItunes.PlayerPosition)
                ' プレーヤーに繋がっていない時のシークのキーはエラーにしない
                Main.goItunes = Nothing
                Try
                    PressKey(Keys.Right)
                Finally
                    ' A fresh player is put back in Finally so later steps and tests still have
                    ' one even if the key press throws.
                    Main.goItunes = New iTunesApp
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub VolumeAndMute()
        Run(Sub()
                ResetPlayer()
                PressKey(Keys.Up)
                ' One Up press leaves the volume at 55, and the title shows that percentage in
                ' place of the track.
                Assert.Equal(55, Main.goItunes.SoundVolume)
                Assert.Equal("音量：55%", Main.Text)
                Main.mnuSoundMute.PerformClick()
                Assert.True(Main.goItunes.Mute)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShuffleAndRepeat()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                Main.mnuState_Shuffle.PerformClick()
                Assert.True(Main.goItunes.CurrentPlaylist.Shuffle)
                Assert.Equal("シャッフルを解除", Main.mnuState_Shuffle.Text)
                Main.mnuState_Repeat1.PerformClick()
                ' mnuState_Repeat1 sets the all-songs mode, and its text switches to the wording
                ' that undoes it.
                Assert.Equal(ITPlaylistRepeatMode.ITPlaylistRepeatModeAll, Main.goItunes.CurrentPlaylist.SongRepeat)
                Assert.Equal("リピートを解除", Main.mnuState_Repeat1.Text)
                ' リピートのホットキーは 全曲 → 1曲 → 解除 と回る
                PressKey(Keys.Control Or Keys.R)
                Assert.Equal(ITPlaylistRepeatMode.ITPlaylistRepeatModeOne, Main.goItunes.CurrentPlaylist.SongRepeat)
                ' The hotkey changes the mode on the player only; the menu check and texts follow
                ' after the next Tick.
                Tick()
                Assert.False(Main.mnuState_Repeat1.Checked)
                Assert.Equal("1曲リピートを解除", Main.mnuState_Repeat2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RepeatAB()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                Main.goItunes.PlayerPosition = 50
                ' A Tick after each position change lets the form read the position before A or B
                ' is clicked, so A is 50 and B is 100.
                Tick()
                Main.mnuRepeatA.PerformClick()
                Main.goItunes.PlayerPosition = 100
                Tick()
                Main.mnuRepeatB.PerformClick()
                Main.goItunes.PlayerPosition = 150
                Tick()
                ' Position 150 is past B, so the Tick jumps back to A.
                Assert.Equal(50, Main.goItunes.PlayerPosition)
                ' A-B の間だけへシークする
                Assert.Equal(50, CallPrivate("SetPlayerPosition", 10))
                ' SetPlayerPosition clamps into the A-B range and returns the clamped value: 10
                ' rises to A (50), 190 drops to B (100), and the player is moved there too.
                Assert.Equal(100, CallPrivate("SetPlayerPosition", 190))
                Assert.Equal(100, Main.goItunes.PlayerPosition)
                ' Clicking A and then B again clears the loop and hides its bar.
                Main.mnuRepeatA.PerformClick()
                Main.mnuRepeatB.PerformClick()
                Assert.False(Main.barPositionRepeatAB.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Rating()
        Run(Sub()
                ResetPlayer()
                Dim objTrack As IITFileOrCDTrack = PlayLibraryTrack(2)
                Main.mnuState_Rating3.PerformClick()
                ' Ratings use 20 per star on the 0 to 100 scale, so three stars is 60; the menu
                ' text updates only on the next Tick.
                Assert.Equal(60, objTrack.Rating)
                Tick()
                Assert.Equal("★★★☆☆", Main.mnuState_Rating.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditLyrics()
        Run(Sub()
                ResetPlayer()
                Dim objTrack As IITFileOrCDTrack = PlayLibraryTrack(1)
                ' The same menu item toggles editing: the first click unlocks the box, the second
                ' writes its text to the track and locks it again.
                Main.mnuState_UpdateLyrics.PerformClick()
                Assert.False(Main.txtLyrics.ReadOnly)
                Main.txtLyrics.Text = "new lyrics"
                Main.mnuState_UpdateLyrics.PerformClick()
                Assert.Equal("new lyrics", objTrack.Lyrics)
                Assert.True(Main.txtLyrics.ReadOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlaylistsMenu()
        Run(Sub()
                ResetPlayer()
                Main.goItunes.LibrarySource.Playlists.Item(3).PlayFirstTrack()
                ' The items are built when the drop-down opens, so they are copied to a list
                ' between showing and hiding it.
                Main.mnuPlayLists.ShowDropDown()
                Dim lstItems As List(Of ToolStripMenuItem) = Main.mnuPlayLists.DropDownItems.Cast(Of ToolStripMenuItem).ToList()
                Main.mnuPlayLists.HideDropDown()
                Assert.Equal({"Mix", "Drive"}, lstItems.Select(Function(i) i.Text))
                ' Only two playlists are listed, and the one playing, started as the source's
                ' third playlist, is the checked second entry; clicking Mix plays its first track.
                Assert.True(lstItems(1).Checked)
                lstItems(0).PerformClick()
                Assert.Equal("Mix", Main.goItunes.CurrentPlaylist.Name)
                Assert.Equal("One", Main.goItunes.CurrentTrack.Name)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrackListMenu()
        Run(Sub()
                Settings.frmSetting_txtTrackListPrev_Value = 0
                Settings.frmSetting_txtTrackListNext_Value = 1
                Try
                    ResetPlayer()
                    PlayLibraryTrack(3)
                    Main.mnuTrackList.ShowDropDown()
                    ' With zero tracks before and one after the current track, playing track 3
                    ' lists tracks 3 and 4 between the two paging items.
                    Assert.Equal({" - 前の10曲を表示 -", "3. Three - Beta (4:00)", "4. Four - Beta (2:30)", " - 次の10曲を表示 -"},
                                 TrackListTexts())
                    ' 「次の10曲」をクリックすると、広げた一覧が開いたまま
                    ClickItem(Main.mnuTrackList.DropDownItems(3))
                    Assert.True(Main.mnuTrackList.DropDown.Visible)
                    ' The list now runs to track 6, the last in the library, so no further next
                    ' item is added; the playing track stays checked at index 1.
                    Assert.Equal({" - 前の10曲を表示 -", "3. Three - Beta (4:00)", "4. Four - Beta (2:30)", "5. Five - Gamma (3:30)", "6. Six - Gamma (3:10)"},
                                 TrackListTexts())
                    Assert.True(CType(Main.mnuTrackList.DropDownItems(1), ToolStripMenuItem).Checked)
                    Main.mnuTrackList.DropDownItems(3).PerformClick()
                    Assert.Equal("Five", Main.goItunes.CurrentTrack.Name)
                Finally
                    Main.mnuTrackList.HideDropDown()
                    ' Finally puts back the window of ten tracks on each side and closes the
                    ' drop-down so later tests start from a closed menu.
                    Settings.frmSetting_txtTrackListPrev_Value = 10
                    Settings.frmSetting_txtTrackListNext_Value = 10
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Reads every drop-down item, paging items included, as text in menu order.
    ''' </summary>
    Private Function TrackListTexts() As String()
        Return Main.mnuTrackList.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub SleepTimer()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1, False)
                ' The dialog is accepted unchanged, so the pattern expects 29 min 50 to 59 s left,
                ' just under thirty minutes, followed by the stop time.
                Answer(Sub(f) CType(f, frmSleepTimer).btnOK.PerformClick())
                Main.mnuShowSleepTimer.PerformClick()
                Tick()
                Assert.Matches("^29分5\d秒後（\d+:\d\d:\d\d）に停止します$", Main.Text)
                ' 時刻が来ると停止し、タイトルを戻す
                SetPrivateField("mdSleepTime", Now.AddSeconds(-1))
                Tick()
                Assert.Equal(ITPlayerState.ITPlayerStateStopped, Main.goItunes.PlayerState)
                Assert.Equal("One - Alpha", Main.Text)
                ' The sleep flag is cleared after the stop so the timer does not stop playback
                ' again.
                Assert.False(CBool(PrivateField("mbSleep")))
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsDialog()
        Run(Sub()
                Try
                    ResetPlayer()
                    PlayLibraryTrack(1)
                    ' The button order is captured before the dialog so the final comparison can
                    ' check that only the moved buttons changed place.
                    Dim astrButtons() As String = ToolStripNames()
                    Answer(Sub(f)
                               With CType(f, frmSetting)
                                   .TabControl1.SelectedTab = .tabShow1
                                   .cboArtWorkPosition.SelectedItem = "右"
                                   ' The colour is written straight to Settings inside the dialog;
                                   ' the assertion below checks the form applies it once OK is
                                   ' pressed.
                                   Settings.frmMain_txtLyrics_BackColor = Drawing.Color.Red
                                   ' 「次の曲へ」を↑で2つ上げ、「前の曲へ」をドロップと同じ呼び方でミュートの後へ
                                   .lstShowButtons.Items("mnuMoveNext").Selected = True
                                   .btnMoveButtonUp.PerformClick()
                                   .btnMoveButtonUp.PerformClick()
                                   .lstShowButtons.Items("mnuMoveNext").Selected = False
                                   .lstShowButtons.Items("mnuMovePrev").Selected = True
                                   MyForm.ListView_MoveSelectedItems(.lstShowButtons, True, .lstShowButtons.Items("mnuSoundMute").Index)
                                   .TabControl1.SelectedTab = .tabShow2
                                   .txtTrackInfoFormat_TitleNm.Text = "[Artist]: [Name]"
                                   ' Unchecking a button sends it to permanent overflow, stored in
                                   ' the setting as its name.
                                   .lstShowButtons.Items("mnuRepeatA").Checked = False
                                   .btnOK.PerformClick()
                               End With
                           End Sub)
                    Main.mnuSetting.PerformClick()
                    Assert.Equal("右", Settings.frmSetting_cboArtWorkPosition_Text)
                    Assert.Equal(Drawing.Color.Red, Main.txtLyrics.BackColor)
                    Assert.Equal("[Artist]: [Name]", Settings.frmSetting_txtTrackInfoFormat_TitleNm_Text)
                    ' The new title format is applied at once: artist Alpha and name One give
                    ' Alpha: One.
                    Assert.Equal("Alpha: One", Main.Text)
                    Assert.Equal("mnuRepeatA", Settings.frmMain_ToolStrip1_Overflow_Always_Items)
                    Assert.Equal(ToolStripItemOverflow.Always, Main.mnuRepeatA.Overflow)
                    ' 動かした2つの他、ボタンの並びはそのまま（一覧に無い非表示の mnuArtistList は外れる）
                    Assert.Equal({"mnuMoveNext", "mnuPlayPause", "mnuSoundMute", "mnuMovePrev"}.Concat(astrButtons.Skip(4).Where(Function(n) n <> "mnuArtistList")), ToolStripNames())
                Finally
                    ' Each changed setting and the overflow mode are put back so later tests see
                    ' the defaults.
                    Settings.frmSetting_cboArtWorkPosition_Text = "歌詞の右下"
                    Settings.frmMain_txtLyrics_BackColor = Drawing.SystemColors.Window
                    Settings.frmSetting_txtTrackInfoFormat_TitleNm_Text = "[Name] - [Artist]"
                    Settings.frmMain_ToolStrip1_Overflow_Always_Items = ""
                    Main.mnuRepeatA.Overflow = ToolStripItemOverflow.AsNeeded
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' OrderBy is stable, so left-aligned items come first in collection order, followed by
    ''' right-aligned ones in collection order.
    ''' </summary>
    Private Function ToolStripNames() As String()
        ' 右寄せのボタンは、コレクションでの位置ではなく右から並ぶので、左寄せの後に分けて比べる
        Return Main.ToolStrip1.Items.Cast(Of ToolStripItem).OrderBy(Function(i) i.Alignment).Select(Function(i) i.Name).ToArray()
    End Function

    <Fact>
    Public Sub HotKey()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                PressKey(Keys.Space)
                Assert.Equal(ITPlayerState.ITPlayerStatePlaying, Main.goItunes.PlayerState)
                PressKey(Keys.Control Or Keys.D5)
                ' Ctrl+5 gives five stars, 100 on the same 20-per-star scale as the rating menu.
                Assert.Equal(100, Main.goItunes.CurrentTrack.Rating)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrayIcon()
        Run(Sub()
                ' With this setting Close only hides the window to the tray, so the form stays
                ' usable for the rest of the test.
                Settings.frmSetting_chkShowInTaskTrayOnClose_Checked = True
                Try
                    ResetPlayer()
                    PlayLibraryTrack(1)
                    Main.Close()
                    Assert.False(Main.Visible)
                    ' ダブルクリックは「再生／一時停止」、クリックは「コントローラを表示」
                    CallPrivate("NotifyIcon1_MouseDoubleClick", Main.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                    Assert.Equal(ITPlayerState.ITPlayerStatePlaying, Main.goItunes.PlayerState)
                    CallPrivate("NotifyIcon1_MouseClick", Main.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    ' The wait covers the system double-click time plus a margin, so the single
                    ' click's effect is checked only after no double-click could still follow.
                    Wait(SystemInformation.DoubleClickTime + 300)
                    Assert.True(Main.Visible)
                Finally
                    Settings.frmSetting_chkShowInTaskTrayOnClose_Checked = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TrackInfo()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(2)
                Main.mnuShowTrackInfo.PerformClick()
                With Forms.frmTool_TrackInfo
                    Assert.True(.Visible)
                    ' The property grid holds the current track itself, so its name is read from
                    ' the selected object.
                    Assert.Equal("Two", CType(.PropertyGrid1.SelectedObject, IITTrack).Name)
                    ' Closing the window keeps it from carrying into later tests.
                    .Close()
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub About()
        Run(Sub()
                Dim strTitle As String = Nothing
                Answer(Sub(f)
                           ' The title is read inside the callback, while the dialog is still
                           ' open.
                           strTitle = CType(f, frmAbout).lblTitle.Text
                           CType(f, frmAbout).btnOK.PerformClick()
                       End Sub)
                Main.mnuAbout.PerformClick()
                Assert.Equal("iTunesController", strTitle)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExternalProgram()
        Run(Sub()
                Dim strOut As String = IO.Path.Combine(LibraryFolder, "args.txt")
                Dim strScript As String = IO.Path.Combine(LibraryFolder, "ext.sh")
                WriteArgumentsScript(strScript, strOut)
                ' The placeholders are filled from track 3: artist Beta, name Three and lyrics
                ' classic words.
                Settings.frmSetting_txtExternalProgramPath1_Text = strScript & " [artist] [title] [lyrics]"
                Try
                    ResetPlayer()
                    Dim objTrack As IITFileOrCDTrack = PlayLibraryTrack(3)
                    Main.mnuTool_CallExternalProgramPath1.PerformClick()
                    Assert.Equal("Beta Three classic words", ReadArguments(strOut))
                    ' 外部プログラムが書いた歌詞を読み直す
                    objTrack.Lyrics = "written"
                    ' Lyrics changed outside the form are picked up once the lyrics check timer
                    ' has run, so the wait is one interval plus 200 ms before the Tick.
                    Wait(Main.TimerForCheckLyrics.Interval + 200)
                    Tick()
                    Assert.Equal("written", Main.txtLyrics.Text)
                Finally
                    Settings.frmSetting_txtExternalProgramPath1_Text = ""
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Reload()
        Run(Sub()
                ResetPlayer()
                Dim objTrack As IITFileOrCDTrack = PlayLibraryTrack(1)
                objTrack.Lyrics = "reloaded"
                Tick()
                ' Changing the lyrics on the track is not picked up by a Tick alone; Reload reads
                ' them again.
                Assert.Equal("line1" & vbCrLf & "line2", Main.txtLyrics.Text)
                Main.mnuTool_Reload.PerformClick()
                Tick()
                Assert.Equal("reloaded", Main.txtLyrics.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenFolderOfPlayingFile()
        Run(Sub()
                ' EXPLORER.EXE の代わりに、頼まれた引数をファイルに書くスクリプトを PATH の先頭に置く
                Dim strBin As String = IO.Path.Combine(LibraryFolder, "bin")
                Dim strOut As String = IO.Path.Combine(LibraryFolder, "explorer.txt")
                IO.Directory.CreateDirectory(strBin)
                WriteArgumentsScript(IO.Path.Combine(strBin, "EXPLORER.EXE"), strOut)
                ' The script folder is put first in PATH so the EXPLORER.EXE written here is found
                ' before any other.
                Environment.SetEnvironmentVariable("PATH", strBin & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
                ResetPlayer()
                PlayLibraryTrack(1)
                Main.mnuTool_再生中のファイルを含むフォルダを開く.PerformClick()
                ' 引用符はここの引数の解釈で外れる
                Assert.Equal("/select," & IO.Path.Combine(LibraryFolder, "01.mp3"), ReadArguments(strOut))
            End Sub)
    End Sub

    <Fact>
    Public Sub ConvertGenres()
        Run(Sub()
                ResetPlayer()
                Main.mnuTool_日本語のジャンル名を英語に一括変換.PerformClick()
                Dim strLogFolder As String = MyCommon.GetAppPath()
                ' Existing logs are listed before the conversion so the new log is found by set
                ' difference, with Single failing unless exactly one was written.
                Dim astrOldLogs() As String = IO.Directory.GetFiles(strLogFolder, "ジャンル名の変換処理ログ_*.log")
                Answer(Reply(DialogResult.OK), Reply(DialogResult.OK))
                Forms.frmTool_CnvGenreJpToEn.btnCnv.PerformClick()
                Forms.frmTool_CnvGenreJpToEn.Close()
                With Main.goItunes.LibraryPlaylist.Tracks
                    ' Tracks with Japanese genres are converted, while Classical and the tracks
                    ' already set to Rock stay as they were.
                    Assert.Equal({"Rock", "Jazz", "Classical", "Pop", "Rock", "Rock"}, Enumerable.Range(1, .Count).Select(Function(i) .Item(i).Genre))
                End With
                Dim strLog As String = IO.Directory.GetFiles(strLogFolder, "ジャンル名の変換処理ログ_*.log").Except(astrOldLogs).Single()
                Dim astrLines() As String = IO.File.ReadAllLines(strLog)
                ' The log is deleted so later runs do not take it for a new one.
                IO.File.Delete(strLog)
                ' Only changed tracks are logged, one line each with index, old genre, new genre,
                ' artist and name, separated by tabs.
                Assert.Equal({"1" & vbTab & "ロック" & vbTab & "Rock" & vbTab & "Alpha" & vbTab & "One", "2" & vbTab & "ジャズ" & vbTab & "Jazz" & vbTab & "Alpha" & vbTab & "Two",
                              "4" & vbTab & "ポップ" & vbTab & "Pop" & vbTab & "Beta" & vbTab & "Four"}, astrLines)
            End Sub)
    End Sub

    <Fact>
    Public Sub LyricsPlaylistAndDeleteMissing()
        Run(Sub()
                ResetPlayer()
                ' The first reply supplies the playlist name With, and the new playlist is
                ' expected last in the source's list.
                Answer(Reply(DialogResult.OK, "With"), Reply(DialogResult.OK), Reply(DialogResult.OK))
                Main.mnuTool_歌詞が設定されている曲のプレイリスト作成.PerformClick()
                With Main.goItunes.LibrarySource.Playlists
                    Assert.Equal("With", .Item(.Count).Name)
                    ' Classical の曲は歌詞があっても入れない
                    Assert.Equal({"One", "Five"}, .Item(.Count).Tracks.Cast(Of IITTrack).Select(Function(t) t.Name))
                End With
                ' Four is the track whose file is missing; after the Yes confirmation it is
                ' deleted and the last message reports completion.
                Answer(Reply(DialogResult.OK), Reply(DialogResult.Yes), Reply(DialogResult.OK))
                Main.mnuTool_元ファイルが存在しない曲を削除.PerformClick()
                Assert.Equal({"One", "Two", "Three", "Five", "Six"}, Main.goItunes.LibraryPlaylist.Tracks.Cast(Of IITTrack).Select(Function(t) t.Name))
                Assert.Equal("処理を完了しました。", Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub ShowPlayerWindow()
        Run(Sub()
                ResetPlayer()
                Main.goItunes.BrowserWindow.Minimized = True
                ' ここには iTunes のウィンドウが無いので、コントローラの見出しが「iTunes」で始まらない時は AppActivate が失敗のメッセージを出す
                Answer(Reply(DialogResult.OK))
                ' The same command toggles the player window: the first click restores it from
                ' minimized, the second minimizes it again.
                Main.mnuShowITunes.PerformClick()
                Assert.False(Main.goItunes.BrowserWindow.Minimized)
                Main.mnuShowITunes.PerformClick()
                Assert.True(Main.goItunes.BrowserWindow.Minimized)
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowSizeAndTitleScroll()
        Run(Sub()
                Settings.frmSetting_chkScrollTitleNm_Checked = True
                Settings.frmSetting_txtScrollTitleNmWaitSec_Value = 1
                Try
                    ResetPlayer()
                    Main.Width += 20
                    ' コードが変えた大きさは保存しない（マウスで枠を動かした時だけ Resize で保存する。ボタンの状態はテストから作れない）
                    Assert.NotEqual(Main.Width, Settings.frmMain_Width)
                    ' OnResizeEnd is protected, so it is called by reflection on the form to act
                    ' as the end of a drag.
                    GetType(Form).InvokeMember("OnResizeEnd", Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, Main, New Object() {EventArgs.Empty})
                    Assert.Equal(Main.Width, Settings.frmMain_Width)
                    PlayLibraryTrack(1)
                    ' 待ち時間（1秒）を過ぎると1文字ずつ左へ回る
                    Tick()
                    Tick()
                    Assert.Equal("One - Alpha", Main.Text)
                    Tick()
                    ' The title rotates as if a space joined its end to its start, so one step
                    ' turns One - Alpha into ne - Alpha O.
                    Assert.Equal("ne - Alpha O", Main.Text)
                Finally
                    Settings.frmSetting_chkScrollTitleNm_Checked = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ArtworkWindow()
        Run(Sub()
                Settings.frmSetting_cboArtWorkPosition_Text = "右"
                Try
                    ResetPlayer()
                    PlayLibraryTrack(1)
                    With Forms.frmArtWork
                        Assert.True(.Visible)
                        ' With the right-side position the artwork has its own window against the
                        ' main form's right edge, with an 80 by 80 client area.
                        Assert.Equal(Main.Right, .Left)
                        Assert.Equal(New Drawing.Size(80, 80), .ClientSize)
                        Assert.NotNull(.picArtWork.Image)
                        .Close()
                    End With
                Finally
                    Settings.frmSetting_cboArtWorkPosition_Text = "歌詞の右下"
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TaskbarProgress()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                Dim objOut As New IO.StringWriter
                Dim objOldOut As IO.TextWriter = Console.Out
                ' Console output is captured to read the taskbar progress lines, and the old
                ' writer is restored in Finally even if a Tick throws.
                Console.SetOut(objOut)
                Try
                    Tick()
                    Main.goItunes.PlayPause()
                    ' Position 20 of the 200-second track is what the progress value then reports
                    ' as 20/200.
                    Main.goItunes.PlayerPosition = 20
                    Tick()
                Finally
                    Console.SetOut(objOldOut)
                End Try
                ' 停止中は黄色（一時停止）、再生中は緑色（通常）と位置
                Assert.Equal({"Taskbar: progress state Paused", "Taskbar: progress state Normal", "Taskbar: progress value 20/200"},
                             objOut.ToString().Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries))
            End Sub)
    End Sub

    <Fact>
    Public Sub EndPausesAndQuitsThePlayer()
        Run(Sub()
                Settings.frmSetting_chkStopWithITunes_Checked = True
                Settings.frmSetting_chkEndWithITunes_Checked = True
                ' Placing the artwork on the right opens its window, so the test can check that
                ' ending also disposes it.
                Settings.frmSetting_cboArtWorkPosition_Text = "右"
                Try
                    ResetPlayer()
                    PlayLibraryTrack(1, False)
                    Dim frm As frmMain = Main
                    Dim frmArt As frmArtWork = Forms.frmArtWork
                    ' Yes answers the end confirmation; the form, the artwork window and the
                    ' player reference are then all gone.
                    Answer(Reply(DialogResult.Yes))
                    frm.mnuEnd.PerformClick()
                    Assert.True(frm.IsDisposed)
                    ' 開いていたアートワークのウィンドウも閉じる
                    Assert.True(frmArt.IsDisposed)
                    Assert.Null(frm.goItunes)
                    ' 終了したプレーヤーは、次に繋ぐ時にライブラリを読み直す
                    Assert.Null(New iTunesApp().CurrentTrack)
                Finally
                    Settings.frmSetting_chkStopWithITunes_Checked = False
                    Settings.frmSetting_chkEndWithITunes_Checked = False
                    Settings.frmSetting_cboArtWorkPosition_Text = "歌詞の右下"
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SecondStartShowsTheWindow()
        Run(Sub()
                Settings.frmSetting_chkShowInTaskTrayOnClose_Checked = True
                Try
                    Main.Close()
                    Assert.False(Main.Visible)
                    ' The next-instance handler is invoked by reflection with an empty command
                    ' line, as when a second copy starts, and it must show the hidden window
                    ' again.
                    GetType(Global.iTunesController.My.MyApplication).InvokeMember("MyApplication_StartupNextInstance", Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                        Nothing, New Global.iTunesController.My.MyApplication(),
                        New Object() {Nothing, New ApplicationServices.StartupNextInstanceEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}), True)})
                    Assert.True(Main.Visible)
                Finally
                    Settings.frmSetting_chkShowInTaskTrayOnClose_Checked = False
                End Try
            End Sub)
    End Sub

End Class
