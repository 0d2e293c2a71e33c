' Helpers for the main form that drive iTunes through the shared COM object goItunes. They handle
' COM errors, run the sleep-timer action, turn a track into text by replacing bracketed
' placeholders in a settings template, and fill the track-list menu with a window of tracks around
' the one playing. The volume, play position, form title and tray tooltip are set here.
' ShowContents collapses or expands the form, and WndProc calls it from hit-test results and also
' dispatches global hotkeys. TimerForWatchITunes is the shared polling timer: error handling and
' the sleep action stop it first and bring it back only on their paths that do not exit.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports iTunesLib
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.Threading
Imports System.Linq
Imports Microsoft.Win32
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 例外を共通処理する
    ''' </summary>
    Private Sub ExceptionProc(ByRef ex As Exception, ByVal isShowMsg As Boolean)
        Dim errorCode As Integer
        ' The timer's prior state is captured before disabling it, so the two recoverable COM
        ' cases can restore it exactly.
        Dim blTimer As Boolean = TimerForWatchITunes.Enabled

        TimerForWatchITunes.Enabled = False
        ' -1 remains the reported code for any exception that is not a COMException.
        errorCode = -1
        If TypeOf ex Is COMException Then
            errorCode = CType(ex, COMException).ErrorCode
            ' Only these two COM codes are recoverable; each returns to the caller with the timer
            ' restored to its earlier state.
            Select Case errorCode
                Case -2147418111
                    If isShowMsg Then
                        ShowMsg(Me, "iTunes側でプロパティ等を開いている時は操作できません。", MsgBoxStyle.Exclamation, Nothing)
                    End If
                    TimerForWatchITunes.Enabled = blTimer
                    Exit Sub
                Case -1610350078
                    'プレイリストの名前の変更時はエラーを無視する
                    TimerForWatchITunes.Enabled = blTimer
                    Exit Sub
            End Select
            ' Any other COM error ends the application silently, whatever the caller passed, while
            ' a non-COM error always shows the message first.
            isShowMsg = False
        Else
            isShowMsg = True
        End If
        If isShowMsg Then
            Dim strMsg As String
            strMsg = "以下のエラーが発生した為、" & My.Application.Info.Title & "を終了します。" & vbNewLine & vbNewLine & "エラーコード:" & errorCode & vbNewLine & "エラーメッセージ：" & vbNewLine & ex.Message
            ShowMsg(Me, strMsg, MsgBoxStyle.Critical, Nothing)
        End If
        ' Reached for every case except the two recoverable codes, so the timer is left disabled
        ' while the application exits.
        Application.Exit()
    End Sub

    Private Sub ExecSleepTimer()
        Dim strMsg As String
        Dim isPro As Boolean
        ' The setting selects the action: 1 only stops playback, 2 is standby, 3 is hibernate and
        ' 4 is shutdown. The force flag comes from the same dialog's settings.
        Dim iSleepKind As Integer = My.Settings.frmSleepTimer_optProcOnSleep_Value

        ' Playback and polling stop first, whatever action follows.
        goItunes.Stop()
        TimerForWatchITunes.Stop()

        'システム終了処理の場合
        strMsg = "iTunesを " & Now.ToString("M/dd H:mm:ss") & " に停止しました。"
        ' isPro records whether a power action reported success. It stays False for action 1 and
        ' for unknown values, so no confirmation is shown for them.
        isPro = False
        Select Case iSleepKind
            Case 1 'do nothing
                Exit Select
            Case 2 'standby
                isPro = MyOS.SetStandby(My.Settings.frmSleepTimer_chkForceSleep_Checked)
                Exit Select
            Case 3 'hibernate
                isPro = MyOS.SetHibernate(My.Settings.frmSleepTimer_chkForceSleep_Checked)
                Exit Select
            Case 4 'shutdown
                isPro = MyOS.SetShutdown(My.Settings.frmSleepTimer_chkForceSleep_Checked)
                ' A successful shutdown returns without resetting the sleep timer or restarting
                ' polling; a failed one falls through to the common tail.
                If (isPro) Then
                    Exit Sub
                End If
            Case Else
                ShowMsg(Me, "不正に関数が呼ばれました。", MsgBoxStyle.Critical, "システムエラー")
        End Select
        If isPro Then
            ShowMsg(Me, strMsg, MsgBoxStyle.Information, "iTunesスリープタイマー")
        End If
        'Bugfix:1.1 09/07/28 スリープタイマーを初期化しておく
        InitSleepTimer()
        ' Polling resumes on every path except a successful shutdown.
        TimerForWatchITunes.Start()
    End Sub

    ''' <summary>
    ''' 設定に基づいたトラック情報を返す
    ''' </summary>
    Private Function GetTrackInfoString(ByRef objTrack As IITTrack, strFormat As String) As String
        Dim strResults As String

        'トラック情報の作成
        If objTrack Is Nothing Then
            ' Returning an empty string lets SetMeText treat a missing track as nothing to show.
            Return ""
        End If
        With objTrack
            ' Placeholders are replaced by plain text substitution, with numeric properties
            ' converted to strings implicitly. Tokens such as [No] and [TrackNo] never collide
            ' because the opening bracket is part of each token. Example: "[Artist] - [Name]
            ' ([No]/[Count])" for artist A, name B, play order 3 of 12 gives "A - B (3/12)".
            strResults = strFormat
            strResults = strResults.Replace("[Artist]", .Artist)
            strResults = strResults.Replace("[Album]", .Album)
            strResults = strResults.Replace("[Name]", .Name)
            strResults = strResults.Replace("[No]", .PlayOrderIndex)
            strResults = strResults.Replace("[Count]", .Playlist.Tracks.Count)
            strResults = strResults.Replace("[TrackNo]", .TrackNumber)
            strResults = strResults.Replace("[TrackCount]", .TrackCount)
            strResults = strResults.Replace("[DiscCount]", .DiscCount)
            strResults = strResults.Replace("[DiscNo]", .DiscNumber)
            strResults = strResults.Replace("[Genre]", .Genre)
            strResults = strResults.Replace("[Time]", .Time)
            strResults = strResults.Replace("[PlayList]", .Playlist.Name)

            ' The prefix check skips the three rating lookups when the template has no rating
            ' token. [Rating] is the raw 0–100 value, [Rating1] gives black stars only, and
            ' [Rating2] pads to five stars with white ones.
            If strResults.Contains("[Rating") Then
                strResults = strResults.Replace("[Rating]", .Rating)
                strResults = strResults.Replace("[Rating1]", GetRateString(.Rating))
                strResults = strResults.Replace("[Rating2]", GetRateString(.Rating, True))
            End If
            ' Any NUL characters left in the assembled text are removed.
            strResults = strResults.Replace(Chr(0), "")
        End With

        Return strResults
    End Function

    Private Function GetCallExternalProgramText(ByVal strPath As String, ByVal intIndex As Integer) As String
        Dim intPosStart As Integer
        Dim intPosLast As Integer

        ' A path containing the ExtSupport.js script after its first character, together with a
        ' bracket, gets a fixed label instead of a file name.
        If (strPath.IndexOf("\ExtSupport.js") > 0 AndAlso strPath.IndexOf("[") > 0) Then
            Return "LyricsMasterの起動"
        End If

        ' Prepending a backslash guarantees that LastIndexOf finds a separator even for a bare
        ' file name.
        strPath = "\" & strPath
        ' Example: "C:\Tools\app.exe" becomes "\C:\Tools\app.exe". ".exe" is found at 13, so
        ' intPosLast is 12, the last backslash before it is at 9, and Substring(10, 3) yields
        ' "app". A path without ".exe" gives -2 and skips to the generic label.
        intPosLast = strPath.ToLower().IndexOf(".exe") - 1
        If (intPosLast > 0) Then
            intPosStart = strPath.Substring(0, intPosLast).LastIndexOf("\")
            Return strPath.Substring(intPosStart + 1, intPosLast - intPosStart) & "の起動"
        End If

        ' The generic label is numbered with the caller's intIndex.
        Return "外部プログラム" & intIndex & "の起動"
    End Function

    ''' <summary>
    ''' レートを表す文字列を返す
    ''' </summary>
    ''' <param name="intRating">レート0～100</param>
    ''' <param name="isAddWhiteStar">白星も表示するか</param>
    Private Function GetRateString(ByVal intRating As Integer, Optional ByVal isAddWhiteStar As Boolean = False) As String
        Dim strTmp As String

        ' intRating / 20 is floating-point division, and CInt rounds to the nearest integer with
        ' ties to even: 60 gives 3 stars, 50 gives 2. With isAddWhiteStar, "★★★" becomes "★★★☆☆";
        ' PadRight leaves a string already five long unchanged.
        strTmp = "".PadRight(CInt(intRating / 20), "★"c)
        If isAddWhiteStar Then
            strTmp = strTmp.PadRight(5, "☆"c)
        End If
        Return strTmp
    End Function

    Public Function GetArtWorkSize() As Size
        Dim strArtWorkSize() As String
        Dim intWidth As Integer
        Dim intHeight As Integer


        strArtWorkSize = Split(My.Settings.frmSetting_cboArtWorkSize_Text, "×")
        intWidth = 0
        intHeight = 0
        ' UBound > 0 means the text split on "×" into at least two parts. A non-numeric part makes
        ' CType throw.
        If UBound(strArtWorkSize) > 0 Then
            intWidth = CType(strArtWorkSize(0), Integer)
            intHeight = CType(strArtWorkSize(1), Integer)
        ElseIf My.Settings.frmSetting_cboArtWorkSize_Text = "コントローラと同幅" Then
            intWidth = Me.Width
            intHeight = Me.Width
        End If
        ' A height above the lyrics-box height is scaled down with the aspect ratio kept. For
        ' example, 400×300 with a limit of 200 becomes 267×200, because 400*200/300 = 266.67
        ' rounds to 267.
        If intHeight > My.Settings.frmMain_txtLyrics_Height Then
            intWidth = CType(intWidth * My.Settings.frmMain_txtLyrics_Height / intHeight, Integer)
            intHeight = My.Settings.frmMain_txtLyrics_Height
        End If
        Return New Size(intWidth, intHeight)
    End Function

    Private Sub SetMeText()
        Dim strTrackInfo As String

        strTrackInfo = GetTrackInfoString(goItunes.CurrentTrack, My.Settings.frmSetting_txtTrackInfoFormat_TitleNm_Text)
        ' An empty result leaves the title, Tag and tray text unchanged.
        If strTrackInfo = "" Then
            Exit Sub
        End If
        Me.Tag = strTrackInfo
        Me.Text = strTrackInfo
        ' NotifyIcon.Text rejects text longer than 63 characters, so the text is cut to fit.
        Me.NotifyIcon1.Text = Strings.Left(strTrackInfo, 63)

    End Sub

    Private Function SetPlayerPosition(ByVal intPosition As Integer) As Integer
        Try
            'リピート再生の範囲制御
            If barPositionRepeatAB.Visible Then
                If intPosition < MyCnv.ToInt(mnuRepeatA.Tag) Then
                    intPosition = MyCnv.ToInt(mnuRepeatA.Tag)
                ElseIf intPosition > MyCnv.ToInt(mnuRepeatB.Tag) Then
                    intPosition = MyCnv.ToInt(mnuRepeatB.Tag)
                End If
            End If
            goItunes.PlayerPosition = intPosition
            ' Returns the position actually set. On failure the message is shown and the function
            ' falls through to its default return value, 0.
            Return intPosition
        Catch ex As Exception
            ShowMsg(Me, "再生位置の設定に失敗しました。", MsgBoxStyle.Exclamation, "再生位置設定エラー")
        End Try
    End Function

    Private Sub SetTrackList(ByVal objPlayList As IITPlaylist)
        Dim intPlayOrderIndex As Integer, i As Integer, intEndPlayOrder As Integer
        Dim intStartPlayOrder As Integer, intStep As Integer
        Dim objTracks As IITTrackCollection
        Dim strFmt As String
        Dim intIndex As Integer
        Dim intRefIndex As Integer

        '一覧の消去
        Me.mnuTrackList.DropDownItems.Clear()
        ' Nothing leaves the menu empty after the clear.
        If (objPlayList Is Nothing) Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            'プレイリストを参照されやすい様、タグに納める
            Me.mnuTrackList.Tag = objPlayList

            'カレントトラック取得
            intPlayOrderIndex = 0
            ' Without a current track both values stay 0, so the window starts at play order 1.
            intRefIndex = 0
            If goItunes.CurrentTrack IsNot Nothing Then
                With goItunes.CurrentTrack
                    intPlayOrderIndex = .PlayOrderIndex
                    intRefIndex = .Index
                End With
            End If
            'プレイリストからトラック取得 取得する順番を計算
            objTracks = objPlayList.Tracks
            ' The window spans the configured counts before and after the current play order,
            ' clamped to 1..Count. For example, with 50 tracks, position 20 and counts of 10, it
            ' spans 10..30.
            intStartPlayOrder = intPlayOrderIndex - miTrackListPrevCount
            If intStartPlayOrder < 1 Then
                intStartPlayOrder = 1
            End If
            intEndPlayOrder = intPlayOrderIndex + miTrackListNextCount
            If intEndPlayOrder >= objTracks.Count Then
                intEndPlayOrder = objTracks.Count
            End If
            intStep = 1
            ' If the track at the current play-order position in this playlist is not the current
            ' track, both ends are mirrored and the loop runs backward: 10..30 becomes 41..21 with
            ' step -1. The short-circuit skips the lookup when there is no current track.
            If intPlayOrderIndex <> 0 AndAlso objTracks.ItemByPlayOrder(intPlayOrderIndex).trackID <> goItunes.CurrentTrack.trackID Then
                intStartPlayOrder = objTracks.Count - intStartPlayOrder + 1
                intEndPlayOrder = objTracks.Count - intEndPlayOrder + 1
                intStep = -1
            End If

            For i = intStartPlayOrder To intEndPlayOrder Step intStep
                'データソース
                strFmt = GetTrackInfoString(objTracks.ItemByPlayOrder(i), My.Settings.frmSetting_txtTrackInfoFormat_TrackListNm_Text)
                With CType(mnuTrackList.DropDownItems.Add(strFmt), ToolStripMenuItem)
                    'Tag に実際のindexを入れておく
                    intIndex = objTracks.ItemByPlayOrder(i).Index
                    .Tag = intIndex
                    ' The current track is marked by its Index, not by play order.
                    If intRefIndex = intIndex Then
                        .Checked = True
                    End If
                    'イベント条件
                    AddHandler .Click, AddressOf mnuTrackList_Click
                End With
            Next

            '前に曲があるか
            If objTracks.ItemByPlayOrder(intStartPlayOrder).PlayOrderIndex > 1 Then
                Dim objButton As ToolStripItem
                ' Add appends the item, so the last item is then inserted at position 0 to place
                ' it first. Its string Tag lets mnuTrackList_Click tell it apart from track
                ' entries, whose Tag is an Integer index.
                objButton = mnuTrackList.DropDownItems.Add(" - 前の10曲を表示 -")
                objButton.Tag = "AddPrev"
                AddHandler objButton.Click, AddressOf mnuTrackList_Click
                mnuTrackList.DropDownItems.Insert(0, mnuTrackList.DropDownItems(mnuTrackList.DropDownItems.Count - 1))
            End If

            '後ろに曲があるか
            If intEndPlayOrder > 0 AndAlso objTracks.ItemByPlayOrder(intEndPlayOrder).PlayOrderIndex < objTracks.Count Then
                ' Reached only when intEndPlayOrder > 0, which keeps an empty playlist (Count 0)
                ' from a lookup at position 0.
                Dim objButton As ToolStripItem
                objButton = mnuTrackList.DropDownItems.Add(" - 次の10曲を表示 -")
                objButton.Tag = "AddNext"
                AddHandler objButton.Click, AddressOf mnuTrackList_Click
            End If
            objTracks = Nothing
        Finally
            ' Finally restores the cursor even when a COM call throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function SetSoundVolume(Optional ByVal intVolume As Integer = System.Int32.MinValue, Optional ByVal intAddVolume As Integer = 0, Optional ByVal isSetMeText As Boolean = True) As Integer
        ' -1 tells the caller that iTunes could not be reached.
        If IsAccessableITunes(False) = False Then
            Return -1
        End If
        With goItunes
            ' Int32.MinValue is the sentinel for "no absolute volume", so the current volume is
            ' used and intAddVolume applies as a step. For example, 40 with +5 sets 45.
            If intVolume = System.Int32.MinValue Then
                intVolume = .SoundVolume
            End If
            .SoundVolume = intVolume + intAddVolume
            ' Reading the volume back returns whatever iTunes holds after the assignment, and that
            ' value is what the title and return report.
            intVolume = .SoundVolume
        End With
        If isSetMeText Then
            Me.Text = barVolume_GetVolumeString(intVolume)
        End If
        Return intVolume
    End Function

    Private Sub ShowContents(Optional isContentsVisible As CheckState = CheckState.Indeterminate, _
                             Optional isForce As Boolean = False)
        ' Static locals keep the shown state and the width to restore across calls; they start as
        ' Unchecked and 0.
        Static iwState As CheckState = CheckState.Unchecked
        Static iwContentsBackInVisibleWidth As Integer = 0
        Dim cornerHeight As Integer

        Try
            ' Indeterminate means reapply the current state, which changes anything only when
            ' isForce is True.
            If isContentsVisible = CheckState.Indeterminate Then
                isContentsVisible = iwState
            End If
            ' While the form is expanded, its width is recorded on each call so a later expand can
            ' restore it after a width-shrinking hide.
            If iwState = CheckState.Checked Then
                iwContentsBackInVisibleWidth = Me.Width
            End If
            If iwState = isContentsVisible AndAlso isForce = False Then
                Exit Sub
            End If

            iwState = isContentsVisible

            ' This static initializer runs once, on the first call that passes the early exit. The
            ' base is the form height minus the position panel and lyrics box as measured then.
            Static mainHeightBase As Integer = Me.Height - panelPlayerPosition.Height - txtLyrics.Height

            If isContentsVisible = CheckState.Unchecked Then
                ' Height 0 shrinks the form as far as its MinimumSize allows, and barPosition2 is
                ' shown only while collapsed.
                Me.Height = 0
                If My.Settings.frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked Then
                    Me.Width = Me.MinimumSize.Width
                End If
                Me.barPosition2.Visible = True
            Else
                If iwContentsBackInVisibleWidth > 0 AndAlso My.Settings.frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked Then
                    Me.Width = iwContentsBackInVisibleWidth
                End If

                Me.barPosition2.Visible = False

                cornerHeight = mainHeightBase

                If My.Settings.frmSetting_chkShowPosition_Checked Then
                    cornerHeight = cornerHeight + panelPlayerPosition.Height
                    panelPlayerPosition.Visible = True
                Else
                    panelPlayerPosition.Visible = False
                End If
                ' AndAlso binds tighter than OrElse, so the lyrics box shows when lyrics are
                ' enabled and non-blank, or whenever lyric updating is on.
                If My.Settings.frmSetting_chkShowLyrics_Checked AndAlso Trim(txtLyrics.Text) <> "" OrElse mnuState_UpdateLyrics.Checked Then
                    cornerHeight = cornerHeight + My.Settings.frmMain_txtLyrics_Height
                    txtLyrics.Visible = True
                Else
                    txtLyrics.Visible = False
                End If
                ' Example: a base of 100, a panel of 20 and a stored lyrics height of 200 give a
                ' form height of 320.
                Me.Height = cornerHeight
                If mnuState_UpdateLyrics.Checked = False AndAlso txtLyrics.Visible Then
                    ' Scroll bars are adjusted only while lyrics are not being updated.
                    TextBox_SetScrollBars(txtLyrics)
                End If
            End If
        Catch ex As Exception
            ShowMsg(Me, "コンテンツ描画時にエラーが発生しました。" & vbNewLine & vbNewLine & _
                    "エラータイプ:" & ex.GetType().ToString & vbNewLine & _
                    "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, Nothing)
        End Try
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first, so m.Result already holds the default hit-test code read
        ' below.
        MyBase.WndProc(m)

        ' Any exception here is swallowed so message processing continues.
        Try
            Select Case (m.Msg)
                Case &H312  'WM_HOTKEY
                    Dim objKeyState As MyKey.KeyState
                    objKeyState = moHotKey.HotKeyGetKeyState(m.LParam)
                    ' With the Win-key option on, the Win flag is cleared before ExecHotKeys, so
                    ' bindings are matched without it.
                    If My.Settings.frmSetting_chkGlobalHotKeyWithWinKey_Checked Then
                        objKeyState.Win = False
                    End If
                    ' The result of ExecHotKeys is deliberately ignored.
                    If ExecHotKeys(objKeyState) Then
                        '構わないので通しておく
                    End If
                Case &H84
                    ' In hover mode, the cursor over the caption, top, bottom, border, minimize,
                    ' maximize or close areas expands the form. Over the client area or the left
                    ' or right edge it collapses the form.
                    If My.Settings.frmSetting_chkShowOnMouseOverOnly_Checked Then
                        Select Case m.Result.ToInt32()
                            Case WmNcMessages.HTCAPTION,
                                WmNcMessages.HTMINBUTTON,
                                WmNcMessages.HTMAXBUTTON,
                                WmNcMessages.HTTOP,
                                WmNcMessages.HTBOTTOM,
                                WmNcMessages.HTBORDER,
                                WmNcMessages.HTCLOSE
                                ShowContents(CheckState.Checked)
                            Case WmNcMessages.HTCLIENT,
                                WmNcMessages.HTLEFT,
                                WmNcMessages.HTRIGHT
                                ShowContents(CheckState.Unchecked)
                        End Select
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
