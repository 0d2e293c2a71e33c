Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TimerForWatchITunes = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.mnuMovePrev = New System.Windows.Forms.ToolStripButton()
        Me.mnuPlayPause = New System.Windows.Forms.ToolStripButton()
        Me.mnuMoveNext = New System.Windows.Forms.ToolStripButton()
        Me.mnuSoundMute = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPlayLists = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuArtistList = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuTrackList = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuState_Shuffle = New System.Windows.Forms.ToolStripButton()
        Me.mnuState_Repeat1 = New System.Windows.Forms.ToolStripButton()
        Me.mnuState_Repeat2 = New System.Windows.Forms.ToolStripButton()
        Me.mnuRepeatA = New System.Windows.Forms.ToolStripButton()
        Me.mnuRepeatB = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuState_Rating = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuState_Rating0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_Rating1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_Rating2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_Rating3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_Rating4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_Rating5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState_UpdateLyrics = New System.Windows.Forms.ToolStripButton()
        Me.mnuETC = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator_End = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuTool_Reload = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTool_CallExternalProgramPath1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_CallExternalProgramPath2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTool_アーティストをブラウズ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_アルバムをブラウズ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_再生中のファイルを含むフォルダを開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTool_日本語のジャンル名を英語に一括変換 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_元ファイルが存在しない曲を削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_歌詞が設定されている曲のプレイリスト作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowSleepTimer = New System.Windows.Forms.ToolStripButton()
        Me.mnuShowITunes = New System.Windows.Forms.ToolStripButton()
        Me.mnuShowTrackInfo = New System.Windows.Forms.ToolStripButton()
        Me.txtLyrics = New System.Windows.Forms.TextBox()
        Me.panelPlayerPosition = New System.Windows.Forms.Panel()
        Me.barPositionRepeatAB = New System.Windows.Forms.PictureBox()
        Me.barPosition = New Framework.Controls.XpProgressBar()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblNowTime = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuNotifyIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNotifyIcon_ShowMe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotifyIcon_MovePrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotifyIcon_PlayPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotifyIcon_MoveNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotifyIcon_SoundMute = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNotifyIcon_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotifyIcon_End = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerForVolumeDownSlowly = New System.Windows.Forms.Timer(Me.components)
        Me.lblProcessing = New System.Windows.Forms.Label()
        Me.barVolume = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerForDoubleClick = New System.Windows.Forms.Timer(Me.components)
        Me.barPosition2 = New Framework.Controls.XpProgressBar()
        Me.picArtWork = New System.Windows.Forms.PictureBox()
        Me.picHideToolStripBottomLine = New System.Windows.Forms.PictureBox()
        Me.TimerForCheckLyrics = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.panelPlayerPosition.SuspendLayout()
        CType(Me.barPositionRepeatAB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuNotifyIcon.SuspendLayout()
        CType(Me.picArtWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHideToolStripBottomLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = My.MySettings.Default.frmMain_BackColor
        Me.ToolStrip1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "frmMain_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMovePrev, Me.mnuPlayPause, Me.mnuMoveNext, Me.mnuSoundMute, Me.ToolStripSeparator5, Me.mnuPlayLists, Me.mnuArtistList, Me.mnuTrackList, Me.ToolStripSeparator2, Me.mnuState_Shuffle, Me.mnuState_Repeat1, Me.mnuState_Repeat2, Me.mnuRepeatA, Me.mnuRepeatB, Me.ToolStripSeparator1, Me.mnuState_Rating, Me.mnuState_UpdateLyrics, Me.mnuETC, Me.mnuTool, Me.mnuShowSleepTimer, Me.mnuShowITunes, Me.mnuShowTrackInfo})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(477, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ボタンメニュー"
        '
        'mnuMovePrev
        '
        Me.mnuMovePrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuMovePrev.Image = My.Resources.Resources.control_rewind_blue
        Me.mnuMovePrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuMovePrev.Name = "mnuMovePrev"
        Me.mnuMovePrev.Size = New System.Drawing.Size(23, 22)
        Me.mnuMovePrev.Text = "前の曲へ"
        '
        'mnuPlayPause
        '
        Me.mnuPlayPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuPlayPause.Image = My.Resources.Resources.control_play_blue
        Me.mnuPlayPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPlayPause.Name = "mnuPlayPause"
        Me.mnuPlayPause.Size = New System.Drawing.Size(23, 22)
        Me.mnuPlayPause.Text = "再生／一時停止"
        '
        'mnuMoveNext
        '
        Me.mnuMoveNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuMoveNext.Image = My.Resources.Resources.control_fastforward_blue
        Me.mnuMoveNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuMoveNext.Name = "mnuMoveNext"
        Me.mnuMoveNext.Size = New System.Drawing.Size(23, 22)
        Me.mnuMoveNext.Text = "次の曲へ"
        '
        'mnuSoundMute
        '
        Me.mnuSoundMute.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuSoundMute.Image = CType(resources.GetObject("mnuSoundMute.Image"), System.Drawing.Image)
        Me.mnuSoundMute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSoundMute.Name = "mnuSoundMute"
        Me.mnuSoundMute.Size = New System.Drawing.Size(23, 22)
        Me.mnuSoundMute.Text = "ミュート"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'mnuPlayLists
        '
        Me.mnuPlayLists.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuPlayLists.Image = CType(resources.GetObject("mnuPlayLists.Image"), System.Drawing.Image)
        Me.mnuPlayLists.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPlayLists.Name = "mnuPlayLists"
        Me.mnuPlayLists.Size = New System.Drawing.Size(29, 22)
        Me.mnuPlayLists.Text = "プレイリスト"
        '
        'mnuArtistList
        '
        Me.mnuArtistList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuArtistList.Image = CType(resources.GetObject("mnuArtistList.Image"), System.Drawing.Image)
        Me.mnuArtistList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuArtistList.Name = "mnuArtistList"
        Me.mnuArtistList.Size = New System.Drawing.Size(29, 22)
        Me.mnuArtistList.Text = "アーティストリスト"
        Me.mnuArtistList.Visible = False
        '
        'mnuTrackList
        '
        Me.mnuTrackList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuTrackList.Image = CType(resources.GetObject("mnuTrackList.Image"), System.Drawing.Image)
        Me.mnuTrackList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuTrackList.Name = "mnuTrackList"
        Me.mnuTrackList.Size = New System.Drawing.Size(29, 22)
        Me.mnuTrackList.Text = "曲リスト"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'mnuState_Shuffle
        '
        Me.mnuState_Shuffle.CheckOnClick = True
        Me.mnuState_Shuffle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuState_Shuffle.Image = CType(resources.GetObject("mnuState_Shuffle.Image"), System.Drawing.Image)
        Me.mnuState_Shuffle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuState_Shuffle.Name = "mnuState_Shuffle"
        Me.mnuState_Shuffle.Size = New System.Drawing.Size(23, 22)
        Me.mnuState_Shuffle.Text = "シャッフル"
        '
        'mnuState_Repeat1
        '
        Me.mnuState_Repeat1.CheckOnClick = True
        Me.mnuState_Repeat1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuState_Repeat1.Image = CType(resources.GetObject("mnuState_Repeat1.Image"), System.Drawing.Image)
        Me.mnuState_Repeat1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuState_Repeat1.Name = "mnuState_Repeat1"
        Me.mnuState_Repeat1.Size = New System.Drawing.Size(23, 22)
        Me.mnuState_Repeat1.Text = "リピート"
        '
        'mnuState_Repeat2
        '
        Me.mnuState_Repeat2.CheckOnClick = True
        Me.mnuState_Repeat2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuState_Repeat2.Image = CType(resources.GetObject("mnuState_Repeat2.Image"), System.Drawing.Image)
        Me.mnuState_Repeat2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuState_Repeat2.Name = "mnuState_Repeat2"
        Me.mnuState_Repeat2.Size = New System.Drawing.Size(23, 22)
        Me.mnuState_Repeat2.Text = "1曲リピート"
        '
        'mnuRepeatA
        '
        Me.mnuRepeatA.CheckOnClick = True
        Me.mnuRepeatA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuRepeatA.Image = CType(resources.GetObject("mnuRepeatA.Image"), System.Drawing.Image)
        Me.mnuRepeatA.Name = "mnuRepeatA"
        Me.mnuRepeatA.Size = New System.Drawing.Size(23, 22)
        Me.mnuRepeatA.Text = "AB間リピート - A"
        '
        'mnuRepeatB
        '
        Me.mnuRepeatB.CheckOnClick = True
        Me.mnuRepeatB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuRepeatB.Image = CType(resources.GetObject("mnuRepeatB.Image"), System.Drawing.Image)
        Me.mnuRepeatB.Name = "mnuRepeatB"
        Me.mnuRepeatB.Size = New System.Drawing.Size(23, 22)
        Me.mnuRepeatB.Text = "AB間リピート - B"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'mnuState_Rating
        '
        Me.mnuState_Rating.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuState_Rating.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuState_Rating0, Me.mnuState_Rating1, Me.mnuState_Rating2, Me.mnuState_Rating3, Me.mnuState_Rating4, Me.mnuState_Rating5})
        Me.mnuState_Rating.Image = CType(resources.GetObject("mnuState_Rating.Image"), System.Drawing.Image)
        Me.mnuState_Rating.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuState_Rating.Name = "mnuState_Rating"
        Me.mnuState_Rating.Size = New System.Drawing.Size(29, 22)
        Me.mnuState_Rating.Text = "レート"
        '
        'mnuState_Rating0
        '
        Me.mnuState_Rating0.Name = "mnuState_Rating0"
        Me.mnuState_Rating0.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating0.Text = "☆☆☆☆☆"
        '
        'mnuState_Rating1
        '
        Me.mnuState_Rating1.Name = "mnuState_Rating1"
        Me.mnuState_Rating1.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating1.Text = "★☆☆☆☆"
        '
        'mnuState_Rating2
        '
        Me.mnuState_Rating2.Name = "mnuState_Rating2"
        Me.mnuState_Rating2.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating2.Text = "★★☆☆☆"
        '
        'mnuState_Rating3
        '
        Me.mnuState_Rating3.Name = "mnuState_Rating3"
        Me.mnuState_Rating3.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating3.Text = "★★★☆☆"
        '
        'mnuState_Rating4
        '
        Me.mnuState_Rating4.Name = "mnuState_Rating4"
        Me.mnuState_Rating4.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating4.Text = "★★★★☆"
        '
        'mnuState_Rating5
        '
        Me.mnuState_Rating5.Name = "mnuState_Rating5"
        Me.mnuState_Rating5.Size = New System.Drawing.Size(136, 22)
        Me.mnuState_Rating5.Text = "★★★★★"
        '
        'mnuState_UpdateLyrics
        '
        Me.mnuState_UpdateLyrics.CheckOnClick = True
        Me.mnuState_UpdateLyrics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuState_UpdateLyrics.Image = CType(resources.GetObject("mnuState_UpdateLyrics.Image"), System.Drawing.Image)
        Me.mnuState_UpdateLyrics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuState_UpdateLyrics.Name = "mnuState_UpdateLyrics"
        Me.mnuState_UpdateLyrics.Size = New System.Drawing.Size(23, 22)
        Me.mnuState_UpdateLyrics.Text = "歌詞の編集"
        '
        'mnuETC
        '
        Me.mnuETC.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuETC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuETC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetting, Me.mnuAbout, Me.ToolStripSeparator_End, Me.mnuEnd})
        Me.mnuETC.Image = CType(resources.GetObject("mnuETC.Image"), System.Drawing.Image)
        Me.mnuETC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuETC.Name = "mnuETC"
        Me.mnuETC.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.mnuETC.Size = New System.Drawing.Size(29, 22)
        Me.mnuETC.Text = "その他"
        '
        'mnuSetting
        '
        Me.mnuSetting.Image = My.Resources.Resources.application_view_list
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Size = New System.Drawing.Size(233, 22)
        Me.mnuSetting.Text = "設定"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(233, 22)
        Me.mnuAbout.Text = "iTunesコントローラについて"
        '
        'ToolStripSeparator_End
        '
        Me.ToolStripSeparator_End.Name = "ToolStripSeparator_End"
        Me.ToolStripSeparator_End.Size = New System.Drawing.Size(230, 6)
        '
        'mnuEnd
        '
        Me.mnuEnd.Image = CType(resources.GetObject("mnuEnd.Image"), System.Drawing.Image)
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Size = New System.Drawing.Size(233, 22)
        Me.mnuEnd.Text = "終了"
        '
        'mnuTool
        '
        Me.mnuTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTool_Reload, Me.ToolStripSeparator9, Me.mnuTool_CallExternalProgramPath1, Me.mnuTool_CallExternalProgramPath2, Me.ToolStripSeparator8, Me.mnuTool_アーティストをブラウズ, Me.mnuTool_アルバムをブラウズ, Me.mnuTool_再生中のファイルを含むフォルダを開く, Me.ToolStripSeparator3, Me.mnuTool_日本語のジャンル名を英語に一括変換, Me.mnuTool_元ファイルが存在しない曲を削除, Me.mnuTool_歌詞が設定されている曲のプレイリスト作成, Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成})
        Me.mnuTool.Image = CType(resources.GetObject("mnuTool.Image"), System.Drawing.Image)
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(29, 22)
        Me.mnuTool.Text = "ツール"
        '
        'mnuTool_Reload
        '
        Me.mnuTool_Reload.Image = CType(resources.GetObject("mnuTool_Reload.Image"), System.Drawing.Image)
        Me.mnuTool_Reload.Name = "mnuTool_Reload"
        Me.mnuTool_Reload.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_Reload.Text = "最新の情報に更新"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(325, 6)
        '
        'mnuTool_CallExternalProgramPath1
        '
        Me.mnuTool_CallExternalProgramPath1.Image = My.Resources.Resources.application_lightning
        Me.mnuTool_CallExternalProgramPath1.Name = "mnuTool_CallExternalProgramPath1"
        Me.mnuTool_CallExternalProgramPath1.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_CallExternalProgramPath1.Text = "外部プログラム1の起動"
        '
        'mnuTool_CallExternalProgramPath2
        '
        Me.mnuTool_CallExternalProgramPath2.Image = My.Resources.Resources.application_lightning
        Me.mnuTool_CallExternalProgramPath2.Name = "mnuTool_CallExternalProgramPath2"
        Me.mnuTool_CallExternalProgramPath2.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_CallExternalProgramPath2.Text = "外部プログラム2の起動"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(325, 6)
        '
        'mnuTool_アーティストをブラウズ
        '
        Me.mnuTool_アーティストをブラウズ.Image = My.Resources.Resources.page_white_gear
        Me.mnuTool_アーティストをブラウズ.Name = "mnuTool_アーティストをブラウズ"
        Me.mnuTool_アーティストをブラウズ.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_アーティストをブラウズ.Text = "アーティストをブラウズ"
        Me.mnuTool_アーティストをブラウズ.Visible = False
        '
        'mnuTool_アルバムをブラウズ
        '
        Me.mnuTool_アルバムをブラウズ.Image = My.Resources.Resources.page_white_gear
        Me.mnuTool_アルバムをブラウズ.Name = "mnuTool_アルバムをブラウズ"
        Me.mnuTool_アルバムをブラウズ.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_アルバムをブラウズ.Text = "アルバムをブラウズ"
        Me.mnuTool_アルバムをブラウズ.Visible = False
        '
        'mnuTool_再生中のファイルを含むフォルダを開く
        '
        Me.mnuTool_再生中のファイルを含むフォルダを開く.Image = My.Resources.Resources.page_white_gear
        Me.mnuTool_再生中のファイルを含むフォルダを開く.Name = "mnuTool_再生中のファイルを含むフォルダを開く"
        Me.mnuTool_再生中のファイルを含むフォルダを開く.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_再生中のファイルを含むフォルダを開く.Text = "再生中のファイルを含むフォルダを開く"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(325, 6)
        '
        'mnuTool_日本語のジャンル名を英語に一括変換
        '
        Me.mnuTool_日本語のジャンル名を英語に一括変換.Image = My.Resources.Resources.page_white_wrench
        Me.mnuTool_日本語のジャンル名を英語に一括変換.Name = "mnuTool_日本語のジャンル名を英語に一括変換"
        Me.mnuTool_日本語のジャンル名を英語に一括変換.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_日本語のジャンル名を英語に一括変換.Text = "日本語のジャンル名を英語に一括変換"
        '
        'mnuTool_元ファイルが存在しない曲を削除
        '
        Me.mnuTool_元ファイルが存在しない曲を削除.Image = My.Resources.Resources.page_white_wrench
        Me.mnuTool_元ファイルが存在しない曲を削除.Name = "mnuTool_元ファイルが存在しない曲を削除"
        Me.mnuTool_元ファイルが存在しない曲を削除.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_元ファイルが存在しない曲を削除.Text = "元ファイルが存在しない曲を削除"
        '
        'mnuTool_歌詞が設定されている曲のプレイリスト作成
        '
        Me.mnuTool_歌詞が設定されている曲のプレイリスト作成.Image = My.Resources.Resources.page_white_wrench
        Me.mnuTool_歌詞が設定されている曲のプレイリスト作成.Name = "mnuTool_歌詞が設定されている曲のプレイリスト作成"
        Me.mnuTool_歌詞が設定されている曲のプレイリスト作成.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_歌詞が設定されている曲のプレイリスト作成.Text = "歌詞が設定されている曲のプレイリスト作成"
        '
        'mnuTool_歌詞が設定されていない曲のプレイリスト作成
        '
        Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成.Image = My.Resources.Resources.page_white_wrench
        Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成.Name = "mnuTool_歌詞が設定されていない曲のプレイリスト作成"
        Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成.Size = New System.Drawing.Size(328, 22)
        Me.mnuTool_歌詞が設定されていない曲のプレイリスト作成.Text = "歌詞が設定されていない曲のプレイリスト作成"
        '
        'mnuShowSleepTimer
        '
        Me.mnuShowSleepTimer.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuShowSleepTimer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuShowSleepTimer.Image = My.Resources.Resources.clock
        Me.mnuShowSleepTimer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuShowSleepTimer.Name = "mnuShowSleepTimer"
        Me.mnuShowSleepTimer.Size = New System.Drawing.Size(23, 22)
        Me.mnuShowSleepTimer.Text = "スリープタイマー"
        '
        'mnuShowITunes
        '
        Me.mnuShowITunes.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuShowITunes.CheckOnClick = True
        Me.mnuShowITunes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuShowITunes.Image = CType(resources.GetObject("mnuShowITunes.Image"), System.Drawing.Image)
        Me.mnuShowITunes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuShowITunes.Name = "mnuShowITunes"
        Me.mnuShowITunes.Size = New System.Drawing.Size(23, 22)
        Me.mnuShowITunes.Text = "iTunesの表示"
        '
        'mnuShowTrackInfo
        '
        Me.mnuShowTrackInfo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuShowTrackInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuShowTrackInfo.Image = CType(resources.GetObject("mnuShowTrackInfo.Image"), System.Drawing.Image)
        Me.mnuShowTrackInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuShowTrackInfo.Name = "mnuShowTrackInfo"
        Me.mnuShowTrackInfo.Size = New System.Drawing.Size(23, 22)
        Me.mnuShowTrackInfo.Text = "曲情報を表示"
        '
        'txtLyrics
        '
        Me.txtLyrics.BackColor = My.MySettings.Default.frmMain_txtLyrics_BackColor
        Me.txtLyrics.BorderStyle = My.MySettings.Default.frmMain_txtLyrics_BorderStyle
        Me.txtLyrics.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "frmMain_txtLyrics_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLyrics.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "frmMain_txtLyrics_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLyrics.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "frmMain_txtLyrics_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLyrics.DataBindings.Add(New System.Windows.Forms.Binding("BorderStyle", My.MySettings.Default, "frmMain_txtLyrics_BorderStyle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLyrics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLyrics.Font = My.MySettings.Default.frmMain_txtLyrics_Font
        Me.txtLyrics.ForeColor = My.MySettings.Default.frmMain_txtLyrics_ForeColor
        Me.txtLyrics.HideSelection = False
        Me.txtLyrics.Location = New System.Drawing.Point(3, 41)
        Me.txtLyrics.Multiline = True
        Me.txtLyrics.Name = "txtLyrics"
        Me.txtLyrics.ReadOnly = True
        Me.txtLyrics.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLyrics.Size = New System.Drawing.Size(477, 286)
        Me.txtLyrics.TabIndex = 11
        Me.txtLyrics.TabStop = False
        Me.txtLyrics.WordWrap = False
        '
        'panelPlayerPosition
        '
        Me.panelPlayerPosition.Controls.Add(Me.barPositionRepeatAB)
        Me.panelPlayerPosition.Controls.Add(Me.barPosition)
        Me.panelPlayerPosition.Controls.Add(Me.lblTime)
        Me.panelPlayerPosition.Controls.Add(Me.lblNowTime)
        Me.panelPlayerPosition.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelPlayerPosition.Location = New System.Drawing.Point(3, 25)
        Me.panelPlayerPosition.Name = "panelPlayerPosition"
        Me.panelPlayerPosition.Padding = New System.Windows.Forms.Padding(2, 0, 2, 3)
        Me.panelPlayerPosition.Size = New System.Drawing.Size(477, 16)
        Me.panelPlayerPosition.TabIndex = 12
        '
        'barPositionRepeatAB
        '
        Me.barPositionRepeatAB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.barPositionRepeatAB.BackColor = System.Drawing.Color.Red
        Me.barPositionRepeatAB.Location = New System.Drawing.Point(166, 10)
        Me.barPositionRepeatAB.Name = "barPositionRepeatAB"
        Me.barPositionRepeatAB.Size = New System.Drawing.Size(139, 3)
        Me.barPositionRepeatAB.TabIndex = 15
        Me.barPositionRepeatAB.TabStop = False
        Me.barPositionRepeatAB.Visible = False
        '
        'barPosition
        '
        Me.barPosition.ColorBackGround = My.MySettings.Default.frmMain_barPosition_ColorBackGround
        Me.barPosition.ColorBarBorder = My.MySettings.Default.frmMain_barPosition_ColorBarBorder
        Me.barPosition.ColorBarCenter = My.MySettings.Default.frmMain_barPosition_ColorBarCenter
        Me.barPosition.ColorText = System.Drawing.Color.Black
        Me.barPosition.DataBindings.Add(New System.Windows.Forms.Binding("ColorBackGround", My.MySettings.Default, "frmMain_barPosition_ColorBackGround", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition.DataBindings.Add(New System.Windows.Forms.Binding("ColorBarBorder", My.MySettings.Default, "frmMain_barPosition_ColorBarBorder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition.DataBindings.Add(New System.Windows.Forms.Binding("ColorBarCenter", My.MySettings.Default, "frmMain_barPosition_ColorBarCenter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition.DataBindings.Add(New System.Windows.Forms.Binding("GradientStyle", My.MySettings.Default, "frmMain_barPosition_GradientStyle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.barPosition.GradientStyle = My.MySettings.Default.frmMain_barPosition_GradientStyle
        Me.barPosition.Location = New System.Drawing.Point(36, 0)
        Me.barPosition.Name = "barPosition"
        Me.barPosition.Padding = New System.Windows.Forms.Padding(1)
        Me.barPosition.Position = 0
        Me.barPosition.PositionMax = 100
        Me.barPosition.PositionMin = 0
        Me.barPosition.Size = New System.Drawing.Size(403, 13)
        Me.barPosition.SteepDistance = CType(0, Byte)
        Me.barPosition.SteepWidth = CType(1, Byte)
        Me.barPosition.TabIndex = 16
        Me.barPosition.TabStop = False
        Me.barPosition.TextShadow = False
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblTime.Location = New System.Drawing.Point(439, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lblTime.Size = New System.Drawing.Size(36, 17)
        Me.lblTime.TabIndex = 13
        Me.lblTime.Text = "0:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNowTime
        '
        Me.lblNowTime.AutoSize = True
        Me.lblNowTime.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNowTime.Location = New System.Drawing.Point(2, 0)
        Me.lblNowTime.Name = "lblNowTime"
        Me.lblNowTime.Size = New System.Drawing.Size(34, 17)
        Me.lblNowTime.TabIndex = 12
        Me.lblNowTime.Text = "0:00"
        Me.lblNowTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.mnuNotifyIcon
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "iTunesController"
        '
        'mnuNotifyIcon
        '
        Me.mnuNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNotifyIcon_ShowMe, Me.ToolStripSeparator4, Me.mnuNotifyIcon_MovePrev, Me.mnuNotifyIcon_PlayPause, Me.mnuNotifyIcon_MoveNext, Me.mnuNotifyIcon_SoundMute, Me.ToolStripSeparator6, Me.mnuNotifyIcon_Setting, Me.mnuNotifyIcon_End})
        Me.mnuNotifyIcon.Name = "mnuNotifyIcon"
        Me.mnuNotifyIcon.Size = New System.Drawing.Size(185, 170)
        '
        'mnuNotifyIcon_ShowMe
        '
        Me.mnuNotifyIcon_ShowMe.Image = CType(resources.GetObject("mnuNotifyIcon_ShowMe.Image"), System.Drawing.Image)
        Me.mnuNotifyIcon_ShowMe.Name = "mnuNotifyIcon_ShowMe"
        Me.mnuNotifyIcon_ShowMe.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_ShowMe.Text = "コントローラを表示"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(181, 6)
        '
        'mnuNotifyIcon_MovePrev
        '
        Me.mnuNotifyIcon_MovePrev.Image = My.Resources.Resources.control_rewind_blue
        Me.mnuNotifyIcon_MovePrev.Name = "mnuNotifyIcon_MovePrev"
        Me.mnuNotifyIcon_MovePrev.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_MovePrev.Text = "前の曲へ"
        '
        'mnuNotifyIcon_PlayPause
        '
        Me.mnuNotifyIcon_PlayPause.Image = My.Resources.Resources.control_play_blue
        Me.mnuNotifyIcon_PlayPause.Name = "mnuNotifyIcon_PlayPause"
        Me.mnuNotifyIcon_PlayPause.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_PlayPause.Text = "再生／一時停止"
        '
        'mnuNotifyIcon_MoveNext
        '
        Me.mnuNotifyIcon_MoveNext.Image = My.Resources.Resources.control_fastforward_blue
        Me.mnuNotifyIcon_MoveNext.Name = "mnuNotifyIcon_MoveNext"
        Me.mnuNotifyIcon_MoveNext.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_MoveNext.Text = "次の曲へ"
        '
        'mnuNotifyIcon_SoundMute
        '
        Me.mnuNotifyIcon_SoundMute.Image = My.Resources.Resources.sound
        Me.mnuNotifyIcon_SoundMute.Name = "mnuNotifyIcon_SoundMute"
        Me.mnuNotifyIcon_SoundMute.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_SoundMute.Text = "ミュート"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(181, 6)
        '
        'mnuNotifyIcon_Setting
        '
        Me.mnuNotifyIcon_Setting.Image = My.Resources.Resources.application_view_list
        Me.mnuNotifyIcon_Setting.Name = "mnuNotifyIcon_Setting"
        Me.mnuNotifyIcon_Setting.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_Setting.Text = "設定"
        '
        'mnuNotifyIcon_End
        '
        Me.mnuNotifyIcon_End.Image = CType(resources.GetObject("mnuNotifyIcon_End.Image"), System.Drawing.Image)
        Me.mnuNotifyIcon_End.Name = "mnuNotifyIcon_End"
        Me.mnuNotifyIcon_End.Size = New System.Drawing.Size(184, 22)
        Me.mnuNotifyIcon_End.Text = "終了"
        '
        'TimerForVolumeDownSlowly
        '
        Me.TimerForVolumeDownSlowly.Interval = 500
        '
        'lblProcessing
        '
        Me.lblProcessing.AutoSize = True
        Me.lblProcessing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProcessing.Location = New System.Drawing.Point(102, 148)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.Padding = New System.Windows.Forms.Padding(10)
        Me.lblProcessing.Size = New System.Drawing.Size(167, 39)
        Me.lblProcessing.TabIndex = 14
        Me.lblProcessing.Text = "処理中です…(9999/9999)"
        Me.lblProcessing.Visible = False
        '
        'barVolume
        '
        Me.barVolume.Location = New System.Drawing.Point(102, 95)
        Me.barVolume.Name = "barVolume"
        Me.barVolume.Size = New System.Drawing.Size(52, 8)
        Me.barVolume.TabIndex = 14
        Me.barVolume.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'barPosition2
        '
        Me.barPosition2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barPosition2.ColorBackGround = My.MySettings.Default.frmMain_barPosition_ColorBackGround
        Me.barPosition2.ColorBarBorder = My.MySettings.Default.frmMain_barPosition_ColorBarBorder
        Me.barPosition2.ColorBarCenter = My.MySettings.Default.frmMain_barPosition_ColorBarCenter
        Me.barPosition2.ColorText = System.Drawing.Color.Black
        Me.barPosition2.DataBindings.Add(New System.Windows.Forms.Binding("ColorBackGround", My.MySettings.Default, "frmMain_barPosition_ColorBackGround", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition2.DataBindings.Add(New System.Windows.Forms.Binding("ColorBarBorder", My.MySettings.Default, "frmMain_barPosition_ColorBarBorder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition2.DataBindings.Add(New System.Windows.Forms.Binding("ColorBarCenter", My.MySettings.Default, "frmMain_barPosition_ColorBarCenter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition2.DataBindings.Add(New System.Windows.Forms.Binding("GradientStyle", My.MySettings.Default, "frmMain_barPosition_GradientStyle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barPosition2.GradientStyle = My.MySettings.Default.frmMain_barPosition_GradientStyle
        Me.barPosition2.Location = New System.Drawing.Point(-1, -4)
        Me.barPosition2.Name = "barPosition2"
        Me.barPosition2.Position = 0
        Me.barPosition2.PositionMax = 100
        Me.barPosition2.PositionMin = 0
        Me.barPosition2.Size = New System.Drawing.Size(484, 12)
        Me.barPosition2.SteepDistance = CType(0, Byte)
        Me.barPosition2.SteepWidth = CType(1, Byte)
        Me.barPosition2.TabIndex = 17
        Me.barPosition2.TabStop = False
        Me.barPosition2.TextShadow = False
        Me.barPosition2.Visible = False
        '
        'picArtWork
        '
        Me.picArtWork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picArtWork.Location = New System.Drawing.Point(371, 230)
        Me.picArtWork.Name = "picArtWork"
        Me.picArtWork.Size = New System.Drawing.Size(109, 97)
        Me.picArtWork.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picArtWork.TabIndex = 16
        Me.picArtWork.TabStop = False
        Me.picArtWork.Visible = False
        '
        'picHideToolStripBottomLine
        '
        Me.picHideToolStripBottomLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picHideToolStripBottomLine.Location = New System.Drawing.Point(3, 23)
        Me.picHideToolStripBottomLine.Name = "picHideToolStripBottomLine"
        Me.picHideToolStripBottomLine.Size = New System.Drawing.Size(477, 2)
        Me.picHideToolStripBottomLine.TabIndex = 15
        Me.picHideToolStripBottomLine.TabStop = False
        '
        'TimerForCheckLyrics
        '
        Me.TimerForCheckLyrics.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = My.MySettings.Default.frmMain_BackColor
        Me.ClientSize = New System.Drawing.Size(483, 330)
        Me.Controls.Add(Me.picArtWork)
        Me.Controls.Add(Me.barVolume)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.barPosition2)
        Me.Controls.Add(Me.picHideToolStripBottomLine)
        Me.Controls.Add(Me.txtLyrics)
        Me.Controls.Add(Me.panelPlayerPosition)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmMain_Location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("TopMost", My.MySettings.Default, "frmMain_TopMost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ShowInTaskbar", My.MySettings.Default, "frmSetting_chkShowInTaskbar_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("MinimizeBox", My.MySettings.Default, "frmSetting_chkShowMinMaxBox_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("MaximizeBox", My.MySettings.Default, "frmSetting_chkShowMinMaxBox_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ShowIcon", My.MySettings.Default, "frmSetting_chkShowInTaskbar_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "frmMain_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "frmMain_ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "frmMain_Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.frmMain_Font
        Me.ForeColor = My.MySettings.Default.frmMain_ForeColor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.frmMain_Location
        Me.MaximizeBox = My.MySettings.Default.frmSetting_chkShowMinMaxBox_Checked
        Me.MinimizeBox = My.MySettings.Default.frmSetting_chkShowMinMaxBox_Checked
        Me.MinimumSize = New System.Drawing.Size(20, 0)
        Me.Name = "frmMain"
        Me.Opacity = 0R
        Me.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.ShowIcon = My.MySettings.Default.frmSetting_chkShowInTaskbar_Checked
        Me.ShowInTaskbar = My.MySettings.Default.frmSetting_chkShowInTaskbar_Checked
        Me.Tag = "iTunesコントローラ"
        Me.Text = "iTunesコントローラ"
        Me.TopMost = My.MySettings.Default.frmMain_TopMost
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panelPlayerPosition.ResumeLayout(False)
        Me.panelPlayerPosition.PerformLayout()
        CType(Me.barPositionRepeatAB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuNotifyIcon.ResumeLayout(False)
        CType(Me.picArtWork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHideToolStripBottomLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
