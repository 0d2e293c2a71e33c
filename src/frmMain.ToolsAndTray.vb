' Handles the main form's tool-menu and task-tray actions by driving iTunes through the shared
' goItunes object. A single tray click does not act at once: it stores the configured action name
' in TimerForDoubleClick's Tag and starts that timer. A double click, or the timer's tick, runs
' NotifyIcon1_PerformClick, which stops the timer and matches the name against the tray menu
' captions. Launching an external program substitutes track fields into its command line and
' starts TimerForCheckLyrics, which polls CheckLyrics for about ten seconds.
' TimerForVolumeDownSlowly lowers the volume in steps, with its interval recomputed from
' GetTotalDuration and the current volume.
Option Strict On
Option Explicit On
Imports System.Threading
Imports System.Runtime.InteropServices
Imports iTunesLib
Imports System.Math
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	Private Sub mnuShowITunes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowITunes.Click
		Try
			' Minimized is set to the inverse of the item's current Checked state. When the item
			' is checked, the iTunes window is also brought forward by its window name through
			' AppActivate.
			goItunes.BrowserWindow.Minimized = Not mnuShowITunes.Checked '最小化のプロパティがTrueのときウィンドウは最小化されてる
            If mnuShowITunes.Checked = True Then AppActivate(goItunes.BrowserWindow.Name)
			Activate() 'フォームをアクティブにしないと再表示したときにアクティブ化しない


        Catch ex As Exception
            ShowMsg(Me, "iTunesの表示設定に失敗しました。", MsgBoxStyle.Exclamation, "iTunes表示設定エラー")
        End Try
    End Sub

    Private Sub mnuTool_アルバムをブラウズ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool_アルバムをブラウズ.Click
        ' Matches by album name only, so tracks from other albums with the same name are listed
        ' too. With no playing track, or when nothing matches, the old list stays.
        If goItunes.CurrentTrack Is Nothing Then Exit Sub
        ' Searches the whole library by the album field, using the playing track's album name as
        ' the search text.
        Dim objTracks As IITTrackCollection = goItunes.LibraryPlaylist.Search(goItunes.CurrentTrack.Album, ITPlaylistSearchField.ITPlaylistSearchFieldAlbums) 'ITByFieldAllはヘルプだとADOBの内容で検索出来るような記事が書かれていた
        If objTracks IsNot Nothing AndAlso objTracks.Count > 0 Then
            mnuTrackList.DropDownItems.Clear()
            For Each objTrack As IITTrack In objTracks
                With CType(mnuTrackList.DropDownItems.Add(objTrack.Name), ToolStripMenuItem)
                    ' The stored PlayOrderIndex counts positions in the library playlist, so it
                    ' only makes sense together with the playlist put in mnuTrackList.Tag below.
                    .Tag = objTrack.PlayOrderIndex
                    ' A fresh handler is attached to each new item, because Clear above removed
                    ' the previous items along with their handlers.
                    AddHandler .Click, AddressOf mnuTrackList_Click
                End With
            Next
            mnuTrackList.Tag = goItunes.LibraryPlaylist 'ドロップダウンが開いてるときに処理がある
        End If
        objTracks = Nothing
    End Sub

    Private Sub mnuTool_CallExternalProgramPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mnuTool_CallExternalProgramPath1.Click, mnuTool_CallExternalProgramPath2.Click
        Dim strPath As String = My.Settings.frmSetting_txtExternalProgramPath1_Text
        ' Only the second menu item selects path 2; any other sender keeps path 1.
        If sender Is mnuTool_CallExternalProgramPath2 Then strPath = My.Settings.frmSetting_txtExternalProgramPath2_Text
        If strPath = "" Then
            ShowMsg(Me, "外部プログラムのパスが設定されていません。", MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End If

        Try
            If IsNothing(goItunes.CurrentTrack) = False Then
                ' Substitution runs only when the first "[" is not the very first character of the
                ' path, so a path that begins with "[" is launched unchanged.
                If strPath.IndexOf("[") > 0 Then '変換が必要であれば変換する
                    With goItunes.CurrentTrack
                        ' Double quotes are stripped from artist and title so that a value cannot
                        ' close a quoted argument early.
                        strPath = ReplaceArgumentPlaceholder(strPath, "[artist]", Replace(.Artist, """", "", , , Microsoft.VisualBasic.CompareMethod.Binary))
                        strPath = ReplaceArgumentPlaceholder(strPath, "[title]", Replace(.Name, """", "", , , Microsoft.VisualBasic.CompareMethod.Binary))
                    End With
                    ' Takes only the first 20 characters of the lyrics. The cast to
                    ' IITFileOrCDTrack throws for other track kinds, and that error ends up in the
                    ' Catch below.
                    strPath = ReplaceArgumentPlaceholder(strPath, "[lyrics]", Replace(Strings.Left(MyCnv.ToStr(CType(goItunes.CurrentTrack, IITFileOrCDTrack).Lyrics), 20), """", "", , , Microsoft.VisualBasic.CompareMethod.Binary))
                    ' The lyrics poll starts only when placeholders were processed, before the
                    ' program is even launched.
                    TimerForCheckLyrics.Start() 'このTimerをタイムに外部プロセスで取得した歌詞をTextへ戻す
                End If
            End If
            ' With Wait set to False, Shell returns at once and does not wait for the program to
            ' finish.
            Shell(strPath, AppWinStyle.MinimizedFocus, False)
        Catch ex As Exception
            ShowMsg(Me, "外部プログラムの起動時にエラーが発生しました。" + vbCrLf + vbCrLf + _
                    "パス:" + strPath + vbCrLf + _
                    "エラータイプ:" + ex.GetType.ToString + vbCrLf + _
                    "エラーメッセージ：" + vbCrLf + _
                    ex.Message, MsgBoxStyle.Exclamation, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of strKey. When the text right after an occurrence begins with a
    ''' double quote, the value's trailing backslashes are doubled so they do not escape that
    ''' closing quote. Example: value a\\ (two trailing backslashes) gives iEnd 3→1, Substring(1) is
    ''' \\, and the result is a\\\\ before the quote.
    ''' </summary>
    Private Shared Function ReplaceArgumentPlaceholder(ByVal strPath As String, ByVal strKey As String, ByVal strValue As String) As String
        Dim strQuoted As String = strValue
        If Not String.IsNullOrEmpty(strValue) Then
            Dim iEnd As Integer = strValue.Length
            Do While iEnd > 0 AndAlso strValue.Chars(iEnd - 1) = "\"c
                iEnd -= 1
            Loop
            strQuoted = strValue & strValue.Substring(iEnd) '閉じ引用符の直前では末尾の\を二重にする
        End If
        ' StringSplitOptions.None keeps empty parts, so every occurrence, including adjacent ones
        ' or one at the end, yields exactly one boundary. With no occurrence there is a single
        ' part, and the path comes back unchanged.
        Dim astrParts() As String = strPath.Split(New String() {strKey}, StringSplitOptions.None)
        Dim sb As New System.Text.StringBuilder(astrParts(0))
        For i As Integer = 1 To astrParts.Length - 1
            If astrParts(i).StartsWith("""", StringComparison.Ordinal) Then
                sb.Append(strQuoted)
            Else
                sb.Append(strValue)
            End If
            sb.Append(astrParts(i))
        Next
        Return sb.ToString()
    End Function

    Private Sub mnuTool_Reload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool_Reload.Click
        ' This only raises the mbReload flag; the reload itself is done wherever that flag is
        ' read.
        mbReload = True
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    NotifyIcon1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The images are copied on right-button down, before the context menu shows, so the
            ' tray items display the main items' current mute and play-pause icons.
            mnuNotifyIcon_SoundMute.Image = mnuSoundMute.Image '常に最新のアイコンを持ってくる
            mnuNotifyIcon_PlayPause.Image = mnuPlayPause.Image
        End If
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    NotifyIcon1.MouseClick
        ' An unknown button leaves the timer stopped. A double click arriving before the tick
        ' stops the timer in NotifyIcon1_PerformClick, so the single-click action never runs.
        With TimerForDoubleClick
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    .Tag = My.Settings.frmSetting_cboTaskTrayOnClickLeft1_Text
                    .Start()
                Case Windows.Forms.MouseButtons.Middle
                    .Tag = My.Settings.frmSetting_cboTaskTrayOnClickMiddle1_Text
                    .Start()
            End Select
        End With
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    NotifyIcon1.MouseDoubleClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                NotifyIcon1_PerformClick(My.Settings.frmSetting_cboTaskTrayOnClickLeft2_Text)
            Case Windows.Forms.MouseButtons.Middle
                NotifyIcon1_PerformClick(My.Settings.frmSetting_cboTaskTrayOnClickMiddle2_Text)
        End Select
    End Sub

    ''' <summary>
    ''' Settings store menu captions, so this matches on Text. A name that fits no caption does
    ''' nothing, but the pending single-click timer is still stopped.
    ''' </summary>
    Private Sub NotifyIcon1_PerformClick(ByVal strPerformClickNm As String)
        TimerForDoubleClick.Stop()
        Select Case strPerformClickNm
            Case mnuNotifyIcon_ShowMe.Text : mnuNotifyIcon_ShowMe.PerformClick()
            Case mnuNotifyIcon_MovePrev.Text : mnuNotifyIcon_MovePrev.PerformClick()
            Case mnuNotifyIcon_PlayPause.Text : mnuNotifyIcon_PlayPause.PerformClick()
            Case mnuNotifyIcon_MoveNext.Text : mnuNotifyIcon_MoveNext.PerformClick()
            Case mnuNotifyIcon_SoundMute.Text : mnuNotifyIcon_SoundMute.PerformClick()
            Case mnuNotifyIcon_Setting.Text : mnuNotifyIcon_Setting.PerformClick()
            Case mnuNotifyIcon_End.Text : mnuNotifyIcon_End.PerformClick()
        End Select
    End Sub

    Private Sub TimerForDoubleClick_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForDoubleClick.Tick
        ' NotifyIcon1_PerformClick stops this timer, so each pending single click fires only once.
        NotifyIcon1_PerformClick(CType(TimerForDoubleClick.Tag, String))
    End Sub

    Private Sub txtLyrics_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLyrics.TextChanged
        ' While the item is checked, every text change writes the whole text to the track,
        ' keystroke by keystroke.
        If mnuState_UpdateLyrics.Checked = True Then 'イベントの接続が外れてないのに動いてしまう
            If IsAccessableITunes(True) = False Then Exit Sub
            If goItunes.CurrentTrack Is Nothing Then
                ShowMsg(Me, "歌詞の設定に失敗しました。" + vbCrLf + "再生中の曲がありません。", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            End If
            Try
                ' The cast throws for tracks that are not IITFileOrCDTrack; the message below
                ' reports it.
                CType(goItunes.CurrentTrack, IITFileOrCDTrack).Lyrics = txtLyrics.Text
            Catch ex As Exception
                ShowMsg(Me, "歌詞の設定に失敗しました。" + vbCrLf + vbCrLf + _
                    "エラーメッセージ：" + vbCrLf + _
                    ex.Message, MsgBoxStyle.Exclamation, Nothing)
            End Try
        End If
    End Sub

    Private Sub ToolStrip1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStrip1.Resize
        ' Resizes that happen while the form is hidden are skipped.
        If Me.Visible = True Then ToolStrip1_Init()
    End Sub

    Sub ToolStrip1_Init(Optional ByVal isImageAndText As Boolean = True)
        For Each objDropDownItem As ToolStripItem In ToolStrip1.Items
            ' Items pushed into the overflow menu show image and text, while those on the strip
            ' show the image only. Passing False forces image-only for every item.
            If objDropDownItem.Placement = ToolStripItemPlacement.Overflow AndAlso _
            isImageAndText Then
                objDropDownItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                objDropDownItem.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
        Next
    End Sub

    Private Sub ToolStrip1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStrip1.MouseEnter
        barVolume.Hide()
        Activate()
    End Sub

    Private Sub TimerForCheckLyrics_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForCheckLyrics.Tick
        miTimerForCheckLyricsCount += 1
        ' Elapsed time is estimated as ticks × Interval milliseconds; with Interval 500, for
        ' example, polling gives up after 20 ticks. The count is reset so the next launch starts
        ' from zero.
        If CheckLyrics() OrElse _
        (miTimerForCheckLyricsCount * TimerForCheckLyrics.Interval) / 1000 >= 10 Then
            TimerForCheckLyrics.Stop()
            miTimerForCheckLyricsCount = 0
        End If
    End Sub

    Private Sub TimerForVolumeDownSlowly_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForVolumeDownSlowly.Tick
        If IsAccessableITunes(False) = False Then Exit Sub
        Dim lngTotalDuration As Long = GetTotalDuration()
        If lngTotalDuration < 0 Then Exit Sub '曲が流れているときのみ動作させる
        ' The step is ceil(volume/10), capped at 6: volume 35 gives 4, 100 gives 6, 5 gives 1, and
        ' 0 gives 0.
        Dim iVolume As Integer = CInt(Math.Ceiling(goItunes.SoundVolume / 10)) '音量の逓減数を求める
        Dim iMaxVolume As Integer = 6
        If iVolume > iMaxVolume Then iVolume = iMaxVolume

        ' When SetSoundVolume returns zero or less, the tick ends here and the interval is left as
        ' it was.
        If SetSoundVolume(Integer.MinValue, -1 * iVolume, True) <= 0 Then Exit Sub '行われれば曲の終わりの前に最低音量になる

        ' This Static value keeps the previous step across ticks so that a change in step can be
        ' detected.
        Static siOldVolumeDownCount As Integer = 0
        If mbStartVolumeDownSlowly = False OrElse siOldVolumeDownCount <> iVolume Then '初回もしくは音量の逓減数に変化がある場合、インターバルを変更する
            mbStartVolumeDownSlowly = True
            ' The duration is treated as seconds, and the volume read here is the already lowered
            ' one. Example: 120 s, volume 60, step 6 gives 120000/60×6×1.2+1 = 14401 ms.
            If lngTotalDuration > 0 Then _
            TimerForVolumeDownSlowly.Interval = CInt(CDbl(lngTotalDuration * 1000) / CDbl(goItunes.SoundVolume) * iVolume * 1.2) + 1 '1.2は対応遅延？オーバー分　+1でなんか前に上がってきてしまう場合の対策
        End If
        siOldVolumeDownCount = iVolume
    End Sub

End Class
