Imports System.Linq
Imports System.Runtime.InteropServices

''' <summary>
''' 仕事が頼る規則、分かれ道、エラーの道筋
''' </summary>
<Collection("UI")>
Public Class RuleTest

    <Fact>
    Public Sub StartShowsAnErrorAndExitsWhenThePlayerCannotBeReached()
        ' The variable is read before the test changes it, so the Finally block can put back
        ' whatever the other tests use.
        Dim strLibrary As String = Environment.GetEnvironmentVariable("ITUNES_LIBRARY")
        Try
            Run(Sub()
                    ' The player is quit first, so the new form finds neither a running player nor
                    ' a library file when it starts.
                    Call New iTunesAppClass().Quit()
                    ' WriteLibrary never writes none.tsv, so this points the player at a file that
                    ' does not exist in the test folder.
                    Environment.SetEnvironmentVariable("ITUNES_LIBRARY", IO.Path.Combine(LibraryFolder, "none.tsv"))
                    ' The OK answer is queued before Show because the failure message is a modal
                    ' box raised while the form loads.
                    Answer(Reply(DialogResult.OK))
                    Dim frm As New frmMain
                    frm.Show()
                    ' On failure the form is left with no player object, and its last answered
                    ' dialog carries the failure text.
                    Assert.Null(frm.goItunes)
                    Assert.StartsWith("iTunesアプリケーションの取得に失敗しました。", Messages.Last())
                End Sub)
        Finally
            ' If the variable was unset before, passing Nothing removes it again.
            Environment.SetEnvironmentVariable("ITUNES_LIBRARY", strLibrary)
            ' Application.Exit で終わった UI スレッドのループは、次の Run が作り直す
            WaitForLoopEnd()
        End Try
    End Sub

    <Fact>
    Public Sub RateStringRoundsHalvesToEven()
        Run(Sub()
                ' The expectations show a rate of 0 to 100 divided by 20 and rounded half to even.
                ' With False only filled stars are written, so 0 gives an empty string.
                Assert.Equal("", CallPrivate("GetRateString", 0, False))
                ' 50 / 20 = 2.5 rounds down to 2, and True pads the result with ☆ to five
                ' characters.
                Assert.Equal("★★☆☆☆", CallPrivate("GetRateString", 50, True))
                ' 70 / 20 = 3.5 rounds up to the even 4.
                Assert.Equal("★★★★☆", CallPrivate("GetRateString", 70, True))
                Assert.Equal("★★★★★", CallPrivate("GetRateString", 100, False))
            End Sub)
    End Sub

    <Fact>
    Public Sub TrackInfoStringReplacesEveryToken()
        Run(Sub()
                ' A fresh player is used so the track, its position and the playlist come straight
                ' from the library file.
                ResetPlayer()
                Dim objTrack As IITTrack = PlayLibraryTrack(1)
                ' Track One gives 200 seconds, shown as 3:20. Its rate of 60 gives three stars.
                ' The fixed track 1 of 2 and disc 1 of 1 come from WriteLibrary, and [Count] is
                ' the six library tracks.
                Assert.Equal("Alpha|First|One|1|6|1|2|1|1|ロック|3:20|ライブラリ|60|★★★|★★★☆☆",
                             CallPrivate("GetTrackInfoString", objTrack, "[Artist]|[Album]|[Name]|[No]|[Count]|[TrackNo]|[TrackCount]|[DiscNo]|[DiscCount]|[Genre]|[Time]|[PlayList]|[Rating]|[Rating1]|[Rating2]"))
                ' With no track, every template yields an empty string rather than an error.
                Assert.Equal("", CallPrivate("GetTrackInfoString", Nothing, "[Name]"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExternalProgramMenuTextAndArguments()
        Run(Sub()
                ' The menu text is the file name of the first word without its path or extension,
                ' whatever the case of the extension.
                Assert.Equal("fooの起動", CallPrivate("GetCallExternalProgramText", "C:\Tools\foo.EXE [artist]", 1))
                Assert.Equal("barの起動", CallPrivate("GetCallExternalProgramText", "bar.exe", 1))
                ' This first word has no .exe ending, so the text falls back to the numbered name
                ' built from the index argument.
                Assert.Equal("外部プログラム2の起動", CallPrivate("GetCallExternalProgramText", "/usr/bin/tool [title]", 2))
                ' A wscript command that runs ExtSupport.js gets its own fixed program name
                ' instead of wscript.
                Assert.Equal("LyricsMasterの起動", CallPrivate("GetCallExternalProgramText", "wscript C:\LM\ExtSupport.js [title]", 1))
                ' 閉じ引用符の直前でだけ末尾の \ を二重にする
                Assert.Equal("p ""C:\\"" C:\ x", CallPrivate("ReplaceArgumentPlaceholder", "p ""[v]"" [v] x", "[v]", "C:\"))
                ' A backslash that is not the last character stays single even inside quotes.
                Assert.Equal("p ""a\b""", CallPrivate("ReplaceArgumentPlaceholder", "p ""[v]""", "[v]", "a\b"))
                ' Without the placeholder the template comes back unchanged, even when the value
                ' ends in a backslash.
                Assert.Equal("p", CallPrivate("ReplaceArgumentPlaceholder", "p", "[v]", "x\"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ArtworkSizeIsScaledToTheLyricsHeight()
        ' The chosen size is saved so later tests see the same setting.
        Dim strSize As String = Settings.frmSetting_cboArtWorkSize_Text
        Try
            Run(Sub()
                    ' A lyrics height of 200 is the limit that every size below is scaled against.
                    Settings.frmMain_txtLyrics_Height = 200
                    Settings.frmSetting_cboArtWorkSize_Text = "160×160"
                    ' 160×160 already fits under 200, so it is returned as it is.
                    Assert.Equal(New Drawing.Size(160, 160), CallPrivate("GetArtWorkSize"))
                    Settings.frmSetting_cboArtWorkSize_Text = "400×300"
                    ' 300 is taken down to 200, and 400 × 200 / 300 = 266.7 rounds to 267, which
                    ' keeps the aspect ratio.
                    Assert.Equal(New Drawing.Size(267, 200), CallPrivate("GetArtWorkSize"))
                    Settings.frmSetting_cboArtWorkSize_Text = "コントローラと同幅"
                    ' The same-width choice gives a square whose side is the smaller of the
                    ' controller width and the lyrics height.
                    Dim intSide As Integer = Math.Min(Main.Width, 200)
                    Assert.Equal(New Drawing.Size(intSide, intSide), CallPrivate("GetArtWorkSize"))
                    Settings.frmSetting_cboArtWorkSize_Text = "大"
                    ' Text that is not a width×height pair gives an empty size.
                    Assert.Equal(New Drawing.Size(0, 0), CallPrivate("GetArtWorkSize"))
                End Sub)
        Finally
            Settings.frmSetting_cboArtWorkSize_Text = strSize
        End Try
    End Sub

    <Fact>
    Public Sub SleepTimerTotalDuration()
        Run(Sub()
                Try
                    ResetPlayer()
                    ' Mode 1 counts tracks; the dialog's optWayOfSleep1 option selects the same
                    ' mode.
                    Settings.frmSleepTimer_optWayOfSleep_Value = 1
                    PlayLibraryTrack(1)
                    Main.goItunes.PlayerPosition = 50
                    ' 再生中の曲の残りと、その後の2曲（初めの値は -1）
                    SetPrivateField("miSleepTrackCount", 2)
                    ' 150 seconds are left of One, plus Two (180) and Three (240), which sums to
                    ' 570. The expected total is one second under that plain sum.
                    Assert.Equal(569L, CallPrivate("GetTotalDuration"))
                    ' プレイリストの終わりを越える分は曲数を減らす
                    PlayLibraryTrack(5)
                    SetPrivateField("miSleepTrackCount", 3)
                    ' Five (210) is the second-to-last track, so of the three requested only Six
                    ' (190) follows. 210 + 190 = 400, and the expected value is again one under.
                    Assert.Equal(399L, CallPrivate("GetTotalDuration"))
                    ' The count is written back to the number of tracks that actually remain.
                    Assert.Equal(1, PrivateField("miSleepTrackCount"))
                    ' 再生中の曲が無い時
                    Main.goItunes.CurrentTrack.Delete()
                    ' -1 marks that no duration can be worked out.
                    Assert.Equal(-1L, CallPrivate("GetTotalDuration"))
                    ' 時刻指定では、その時刻までの秒数
                    Settings.frmSleepTimer_optWayOfSleep_Value = 2
                    SetPrivateField("mdSleepTime", Now.AddSeconds(90))
                    ' A one-second range absorbs the time that passes between setting the field
                    ' and the call.
                    Assert.InRange(CLng(CallPrivate("GetTotalDuration")), 89L, 90L)
                Finally
                    ' The time mode is put back so the next test opens the sleep dialog in it.
                    Settings.frmSleepTimer_optWayOfSleep_Value = 2
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SleepTimerCountsTracksDown()
        Run(Sub()
                Try
                    ResetPlayer()
                    ' The track is left playing, so advancing to the next track counts as a real
                    ' track change.
                    PlayLibraryTrack(1, False)
                    ' The queued answer fills in the dialog that the menu click opens: one
                    ' remaining track, then OK.
                    Answer(Sub(f)
                               With CType(f, frmSleepTimer)
                                   .optWayOfSleep1.Checked = True
                                   .txtSleepTrackCount.Value = 1
                                   .btnOK.PerformClick()
                               End With
                           End Sub)
                    Main.mnuShowSleepTimer.PerformClick()
                    ' The first tick after OK puts the remaining count into the window title.
                    Tick()
                    Assert.Equal("あと1曲で停止します", Main.Text)
                    ' 曲が変わった回に数を減らし、次の回にその数を出す
                    Main.goItunes.NextTrack()
                    Tick()
                    Tick()
                    Assert.Equal("この曲が終わったら停止します", Main.Text)
                    Main.goItunes.NextTrack()
                    Tick()
                    ' When the track changes with no tracks left, the player is stopped and the
                    ' sleep flag is cleared.
                    Assert.Equal(ITPlayerState.ITPlayerStateStopped, Main.goItunes.PlayerState)
                    Assert.False(CBool(PrivateField("mbSleep")))
                Finally
                    Settings.frmSleepTimer_optWayOfSleep_Value = 2
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SleepTimerCancelRestoresTheTitle()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                ' Pressing OK with the dialog's current values starts a timer in the time mode.
                Answer(Sub(f) CType(f, frmSleepTimer).btnOK.PerformClick())
                Main.mnuShowSleepTimer.PerformClick()
                Tick()
                Assert.EndsWith("に停止します", Main.Text)
                Answer(Reply(DialogResult.OK))
                ' While a timer is running, the same menu asks for confirmation instead of opening
                ' the dialog.
                Main.mnuShowSleepTimer.PerformClick()
                Assert.Equal("スリープタイマーを解除ますか？", Messages.Last())
                Assert.False(CBool(PrivateField("mbSleep")))
                ' After cancelling, the title returns to the "Name - Artist" form of the current
                ' track.
                Assert.Equal("One - Alpha", Main.Text)
                ' The watch timer's interval is reset to the configured value.
                Assert.Equal(CInt(Settings.frmSetting_txtTimerForWatchITunesInterval_Value), Main.TimerForWatchITunes.Interval)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeekKeysMoveByTheirSettings()
        Run(Sub()
                ResetPlayer()
                PlayLibraryTrack(1)
                Main.goItunes.PlayerPosition = 100
                ' A plain arrow moves 5 seconds with the current settings (100 → 95).
                PressKey(Keys.Left)
                Assert.Equal(95, Main.goItunes.PlayerPosition)
                ' With Shift the step is 30 seconds (95 → 65), and Shift+Right adds the same 30
                ' back.
                PressKey(Keys.Shift Or Keys.Left)
                Assert.Equal(65, Main.goItunes.PlayerPosition)
                PressKey(Keys.Shift Or Keys.Right)
                Assert.Equal(95, Main.goItunes.PlayerPosition)
                ' 設定に無いキーは処理済みにしない
                Assert.False(CBool(CallPrivate("ExecHotKeys", MyKey.GetState(Keys.F12))))
            End Sub)
    End Sub

    <Fact>
    Public Sub ListViewMovesSelectedItems()
        Run(Sub()
                Dim lvw As New ListView
                Dim frm As New Form
                frm.Controls.Add(lvw)
                frm.Show()
                lvw.Items.AddRange({New ListViewItem("A"), New ListViewItem("B"), New ListViewItem("C"), New ListViewItem("D")})
                lvw.Items(1).Selected = True
                ' True moves the selection down one row: B swaps with C.
                Assert.True(MyForm.ListView_MoveSelectedItems(lvw, True))
                Assert.Equal("ACBD", String.Concat(lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                ' 移す先が選んだ行の時は、選んでいない行を探してその前へ
                lvw.Items(2).Selected = False
                lvw.Items(3).Selected = True
                ' The third argument gives the target row. Row 3 is D itself, so D is placed
                ' before the unselected B.
                Assert.True(MyForm.ListView_MoveSelectedItems(lvw, False, 3))
                Assert.Equal("ACDB", String.Concat(lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                For Each objItem As ListViewItem In lvw.Items
                    objItem.Selected = True
                Next
                ' When every row is selected there is nothing to swap with, so nothing moves and
                ' False is returned.
                Assert.False(MyForm.ListView_MoveSelectedItems(lvw, True))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ComErrorsThatDoNotEndTheProgram()
        Run(Sub()
                Main.TimerForWatchITunes.Start()
                Answer(Reply(DialogResult.OK))
                ' This code is the one the program treats as recoverable. It shows a notice, and
                ' the watch timer keeps running.
                CallPrivate("ExceptionProc", New COMException("busy", -2147418111), True)
                Assert.Equal("iTunes側でプロパティ等を開いている時は操作できません。", Messages.Last())
                Assert.True(Main.TimerForWatchITunes.Enabled)
                ' プレイリストの名前の変更中のエラーは何も出さない
                Dim intCount As Integer = Messages.Count
                ' A second recoverable code raises no dialog at all, so the message count stays
                ' the same.
                CallPrivate("ExceptionProc", New COMException("rename", -1610350078), True)
                Assert.Equal(intCount, Messages.Count)
                Assert.True(Main.TimerForWatchITunes.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub GenreListWithDuplicateNamesChangesNothing()
        Run(Sub()
                ResetPlayer()
                Main.mnuTool_日本語のジャンル名を英語に一括変換.PerformClick()
                With Forms.frmTool_CnvGenreJpToEn
                    ' Each line has the form "Japanese name<TAB>-> English name"; here the same
                    ' Japanese name appears twice.
                    .txtCnvList.Text = "ロック" & vbTab & "-> Rock" & vbCrLf & "ロック" & vbTab & "-> Rock Music" & vbCrLf
                    Answer(Reply(DialogResult.OK))
                    .btnCnv.PerformClick()
                    .Close()
                End With
                Assert.Equal("ジャンル日本語名に重複があります。", Messages.Last())
                ' The duplicate check rejects the whole list before any track is changed, so track
                ' 1 keeps its genre.
                Assert.Equal("ロック", Main.goItunes.LibraryPlaylist.Tracks.Item(1).Genre)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlaylistOfTracksWithoutLyrics()
        Run(Sub()
                ResetPlayer()
                ' 名前の入力を取り消すと何も作らない
                Answer(Reply(DialogResult.Cancel))
                Main.mnuTool_歌詞が設定されていない曲のプレイリスト作成.PerformClick()
                ' Three is the playlist count right after ResetPlayer, so cancelling the name
                ' prompt added nothing.
                Assert.Equal(3, Main.goItunes.LibrarySource.Playlists.Count)
                ' The answers are applied in order: the name prompt gets "Without", then the two
                ' following boxes each get OK.
                Answer(Reply(DialogResult.OK, "Without"), Reply(DialogResult.OK), Reply(DialogResult.OK))
                Main.mnuTool_歌詞が設定されていない曲のプレイリスト作成.PerformClick()
                With Main.goItunes.LibrarySource.Playlists
                    Assert.Equal("Without", .Item(4).Name)
                    ' These are exactly the tracks whose lyrics column in the test library is
                    ' empty.
                    Assert.Equal({"Two", "Four", "Six"}, .Item(4).Tracks.Cast(Of IITTrack).Select(Function(t) t.Name))
                End With
            End Sub)
    End Sub

End Class
