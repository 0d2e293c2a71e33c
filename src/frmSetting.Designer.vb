Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim dgvTrackInfoFormat_colCopy_DefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetting))
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtTrackInfoFormat_TrackListNm = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTrackListNext = New System.Windows.Forms.NumericUpDown
        Me.txtTrackListPrev = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabAction = New System.Windows.Forms.TabPage
        Me.chkShowOnMouseOverOnlyWithWidth = New System.Windows.Forms.CheckBox
        Me.chkShowInTaskTray = New System.Windows.Forms.CheckBox
        Me.chkShowMinMaxBox = New System.Windows.Forms.CheckBox
        Me.chkShowInTaskbar = New System.Windows.Forms.CheckBox
        Me.chkShowOnMouseOverOnly = New System.Windows.Forms.CheckBox
        Me.grpShowInTaskTray = New System.Windows.Forms.GroupBox
        Me.chkShowInTaskTrayOnClose = New System.Windows.Forms.CheckBox
        Me.cboTaskTrayOnDoubleClick = New System.Windows.Forms.ComboBox
        Me.cboTaskTrayOnClickMiddle2 = New System.Windows.Forms.ComboBox
        Me.cboTaskTrayOnClickMiddle1 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboTaskTrayOnClickLeft1 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.chkTopMost = New System.Windows.Forms.CheckBox
        Me.chkWindowMinimized = New System.Windows.Forms.CheckBox
        Me.chkStopWithITunes = New System.Windows.Forms.CheckBox
        Me.chkEndWithITunes = New System.Windows.Forms.CheckBox
        Me.tabShow1 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.btnFont = New System.Windows.Forms.Button
        Me.btnBackColor = New System.Windows.Forms.Button
        Me.barOpacity = New System.Windows.Forms.TrackBar
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.lstShowButtons = New System.Windows.Forms.ListView
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnMoveButtonDown = New System.Windows.Forms.Button
        Me.btnMoveButtonUp = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkShowLyrics = New System.Windows.Forms.CheckBox
        Me.chkShowArtWork = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboArtWorkSize = New System.Windows.Forms.ComboBox
        Me.cboArtWorkPosition = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkShowPosition = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkLyricsBorderStyle = New System.Windows.Forms.CheckBox
        Me.btnLyricsBackColor = New System.Windows.Forms.Button
        Me.btnLyricsFont = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnPositionColorBackGround = New System.Windows.Forms.Button
        Me.cboPositionGradientStyle = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.btnPositionColorBarCenter = New System.Windows.Forms.Button
        Me.btnPositionColorBarBorder = New System.Windows.Forms.Button
        Me.tabShow2 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtTrackInfoFormat_TitleNm = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtScrollTitleNmWaitSec = New System.Windows.Forms.NumericUpDown
        Me.chkScrollTitleNm = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.dgvTrackInfoFormat = New System.Windows.Forms.DataGridView
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colString = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCopy = New System.Windows.Forms.DataGridViewButtonColumn
        Me.tabKeys = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkGlobalHotKeyWithNoError = New System.Windows.Forms.CheckBox
        Me.chkGlobalHotKeyWithWinKey = New System.Windows.Forms.CheckBox
        Me.optGlobalHotKey = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.grpKeys = New System.Windows.Forms.GroupBox
        Me.txtKey_ShowITunes = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtKey_Reload = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating5 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtKey_CallExternalProgram1 = New System.Windows.Forms.TextBox
        Me.txtKey_CallExternalProgram2 = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating4 = New System.Windows.Forms.TextBox
        Me.txtKey_State_Repeat = New System.Windows.Forms.TextBox
        Me.txtKey_State_Shuffle = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating3 = New System.Windows.Forms.TextBox
        Me.txtKey_PlayPause = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating2 = New System.Windows.Forms.TextBox
        Me.txtKey_Close = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating1 = New System.Windows.Forms.TextBox
        Me.txtKey_State_Rating0 = New System.Windows.Forms.TextBox
        Me.txtKey_ShowFrmSleepTimer = New System.Windows.Forms.TextBox
        Me.txtKey_ShowFrmSetting = New System.Windows.Forms.TextBox
        Me.txtKey_VolumeUp = New System.Windows.Forms.TextBox
        Me.txtKey_RepeatA = New System.Windows.Forms.TextBox
        Me.txtKey_MoveTrackPrev = New System.Windows.Forms.TextBox
        Me.txtKey_MovePositionPrev1 = New System.Windows.Forms.TextBox
        Me.txtKey_MovePositionPrev2 = New System.Windows.Forms.TextBox
        Me.txtKey_RepeatB = New System.Windows.Forms.TextBox
        Me.txtKey_VolumeDown = New System.Windows.Forms.TextBox
        Me.txtKey_End = New System.Windows.Forms.TextBox
        Me.txtKey_MovePositionNext2 = New System.Windows.Forms.TextBox
        Me.txtKey_MoveTrackNext = New System.Windows.Forms.TextBox
        Me.txtKey_MovePositionNext1 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMovePositionSecond1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMovePositionSecond2 = New System.Windows.Forms.NumericUpDown
        Me.txtVolumeChangeValue = New System.Windows.Forms.NumericUpDown
        Me.tabETC = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.lnkURL_LyricsMaster = New System.Windows.Forms.LinkLabel
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtExternalProgramPath2 = New System.Windows.Forms.TextBox
        Me.btnExternalProgramPath2 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtExternalProgramPath1 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnExternalProgramPath1 = New System.Windows.Forms.Button
        Me.grpForWin7 = New System.Windows.Forms.GroupBox
        Me.chkShowTaskbarProgressState = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboTaskbarProgressStateColor1 = New System.Windows.Forms.ComboBox
        Me.cboTaskbarProgressStateColor2 = New System.Windows.Forms.ComboBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTimerForWatchITunesInterval = New System.Windows.Forms.NumericUpDown
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnUpgrade = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnDeleteUserConfig = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtTrackListNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrackListPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabAction.SuspendLayout()
        Me.grpShowInTaskTray.SuspendLayout()
        Me.tabShow1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.barOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabShow2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.txtScrollTitleNmWaitSec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgvTrackInfoFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKeys.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.grpKeys.SuspendLayout()
        CType(Me.txtMovePositionSecond1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMovePositionSecond2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeChangeValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabETC.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.grpForWin7.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.txtTimerForWatchITunesInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowVerticalFonts = False
        Me.FontDialog1.ScriptsOnly = True
        Me.FontDialog1.ShowColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtTrackInfoFormat_TrackListNm)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtTrackListNext)
        Me.GroupBox3.Controls.Add(Me.txtTrackListPrev)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(340, 67)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "曲リストの設定"
        '
        'txtTrackInfoFormat_TrackListNm
        '
        Me.txtTrackInfoFormat_TrackListNm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTrackInfoFormat_TrackListNm.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtTrackInfoFormat_TrackListNm_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTrackInfoFormat_TrackListNm.Location = New System.Drawing.Point(99, 16)
        Me.txtTrackInfoFormat_TrackListNm.Name = "txtTrackInfoFormat_TrackListNm"
        Me.txtTrackInfoFormat_TrackListNm.Size = New System.Drawing.Size(235, 19)
        Me.txtTrackInfoFormat_TrackListNm.TabIndex = 0
        Me.txtTrackInfoFormat_TrackListNm.Text = My.MySettings.Default.frmSetting_txtTrackInfoFormat_TrackListNm_Text
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "曲情報フォーマット："
        '
        'txtTrackListNext
        '
        Me.txtTrackListNext.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtTrackListNext_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTrackListNext.Location = New System.Drawing.Point(182, 41)
        Me.txtTrackListNext.Name = "txtTrackListNext"
        Me.txtTrackListNext.Size = New System.Drawing.Size(47, 19)
        Me.txtTrackListNext.TabIndex = 2
        Me.txtTrackListNext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTrackListNext.Value = My.MySettings.Default.frmSetting_txtTrackListNext_Value
        '
        'txtTrackListPrev
        '
        Me.txtTrackListPrev.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtTrackListPrev_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTrackListPrev.Location = New System.Drawing.Point(67, 41)
        Me.txtTrackListPrev.Name = "txtTrackListPrev"
        Me.txtTrackListPrev.Size = New System.Drawing.Size(47, 19)
        Me.txtTrackListPrev.TabIndex = 1
        Me.txtTrackListPrev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTrackListPrev.Value = My.MySettings.Default.frmSetting_txtTrackListPrev_Value
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "再生中の前　　　　　　 曲、及び後ろ　　　　　　 曲を表示"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabAction)
        Me.TabControl1.Controls.Add(Me.tabShow1)
        Me.TabControl1.Controls.Add(Me.tabShow2)
        Me.TabControl1.Controls.Add(Me.tabKeys)
        Me.TabControl1.Controls.Add(Me.tabETC)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 398)
        Me.TabControl1.TabIndex = 0
        '
        'tabAction
        '
        Me.tabAction.BackColor = System.Drawing.SystemColors.Control
        Me.tabAction.Controls.Add(Me.chkShowOnMouseOverOnlyWithWidth)
        Me.tabAction.Controls.Add(Me.chkShowInTaskTray)
        Me.tabAction.Controls.Add(Me.chkShowMinMaxBox)
        Me.tabAction.Controls.Add(Me.chkShowInTaskbar)
        Me.tabAction.Controls.Add(Me.chkShowOnMouseOverOnly)
        Me.tabAction.Controls.Add(Me.grpShowInTaskTray)
        Me.tabAction.Controls.Add(Me.chkTopMost)
        Me.tabAction.Controls.Add(Me.chkWindowMinimized)
        Me.tabAction.Controls.Add(Me.chkStopWithITunes)
        Me.tabAction.Controls.Add(Me.chkEndWithITunes)
        Me.tabAction.Location = New System.Drawing.Point(4, 22)
        Me.tabAction.Name = "tabAction"
        Me.tabAction.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAction.Size = New System.Drawing.Size(352, 372)
        Me.tabAction.TabIndex = 2
        Me.tabAction.Text = "動作"
        '
        'chkShowOnMouseOverOnlyWithWidth
        '
        Me.chkShowOnMouseOverOnlyWithWidth.AutoSize = True
        Me.chkShowOnMouseOverOnlyWithWidth.Checked = My.MySettings.Default.frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked
        Me.chkShowOnMouseOverOnlyWithWidth.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowOnMouseOverOnly_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowOnMouseOverOnlyWithWidth.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowOnMouseOverOnlyWithWidth.Enabled = My.MySettings.Default.frmSetting_chkShowOnMouseOverOnly_Checked
        Me.chkShowOnMouseOverOnlyWithWidth.Location = New System.Drawing.Point(11, 223)
        Me.chkShowOnMouseOverOnlyWithWidth.Name = "chkShowOnMouseOverOnlyWithWidth"
        Me.chkShowOnMouseOverOnlyWithWidth.Size = New System.Drawing.Size(223, 16)
        Me.chkShowOnMouseOverOnlyWithWidth.TabIndex = 5
        Me.chkShowOnMouseOverOnlyWithWidth.Text = "タイトルバーのみ表示の時、横幅も最小化"
        Me.chkShowOnMouseOverOnlyWithWidth.UseVisualStyleBackColor = True
        '
        'chkShowInTaskTray
        '
        Me.chkShowInTaskTray.AutoSize = True
        Me.chkShowInTaskTray.Checked = My.MySettings.Default.frmSetting_chkShowInTaskTray_Checked
        Me.chkShowInTaskTray.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowInTaskTray.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowInTaskTray_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowInTaskTray.Location = New System.Drawing.Point(11, 28)
        Me.chkShowInTaskTray.Name = "chkShowInTaskTray"
        Me.chkShowInTaskTray.Size = New System.Drawing.Size(152, 16)
        Me.chkShowInTaskTray.TabIndex = 1
        Me.chkShowInTaskTray.Text = "タスクトレイにアイコンを表示"
        Me.chkShowInTaskTray.UseVisualStyleBackColor = True
        '
        'chkShowMinMaxBox
        '
        Me.chkShowMinMaxBox.AutoSize = True
        Me.chkShowMinMaxBox.Checked = My.MySettings.Default.frmSetting_chkShowMinMaxBox_Checked
        Me.chkShowMinMaxBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowMinMaxBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowMinMaxBox_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowMinMaxBox.Location = New System.Drawing.Point(11, 245)
        Me.chkShowMinMaxBox.Name = "chkShowMinMaxBox"
        Me.chkShowMinMaxBox.Size = New System.Drawing.Size(255, 16)
        Me.chkShowMinMaxBox.TabIndex = 6
        Me.chkShowMinMaxBox.Text = "タイトルバーに最小化ボタンと最大化ボタンを表示"
        Me.chkShowMinMaxBox.UseVisualStyleBackColor = True
        '
        'chkShowInTaskbar
        '
        Me.chkShowInTaskbar.AutoSize = True
        Me.chkShowInTaskbar.Checked = My.MySettings.Default.frmSetting_chkShowInTaskbar_Checked
        Me.chkShowInTaskbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowInTaskbar.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowInTaskbar_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowInTaskbar.Location = New System.Drawing.Point(11, 6)
        Me.chkShowInTaskbar.Name = "chkShowInTaskbar"
        Me.chkShowInTaskbar.Size = New System.Drawing.Size(154, 16)
        Me.chkShowInTaskbar.TabIndex = 0
        Me.chkShowInTaskbar.Text = "タスクバーにウィンドウを表示"
        Me.ToolTip1.SetToolTip(Me.chkShowInTaskbar, "チェックを外すとウィンドウアイコンも非表示になります。")
        Me.chkShowInTaskbar.UseVisualStyleBackColor = True
        '
        'chkShowOnMouseOverOnly
        '
        Me.chkShowOnMouseOverOnly.AutoSize = True
        Me.chkShowOnMouseOverOnly.Checked = My.MySettings.Default.frmSetting_chkShowOnMouseOverOnly_Checked
        Me.chkShowOnMouseOverOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowOnMouseOverOnly.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowOnMouseOverOnly_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowOnMouseOverOnly.Location = New System.Drawing.Point(11, 201)
        Me.chkShowOnMouseOverOnly.Name = "chkShowOnMouseOverOnly"
        Me.chkShowOnMouseOverOnly.Size = New System.Drawing.Size(250, 16)
        Me.chkShowOnMouseOverOnly.TabIndex = 4
        Me.chkShowOnMouseOverOnly.Text = "タイトルバーのみ表示（マウスオーバで全体表示）"
        Me.chkShowOnMouseOverOnly.UseVisualStyleBackColor = True
        '
        'grpShowInTaskTray
        '
        Me.grpShowInTaskTray.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpShowInTaskTray.Controls.Add(Me.chkShowInTaskTrayOnClose)
        Me.grpShowInTaskTray.Controls.Add(Me.cboTaskTrayOnDoubleClick)
        Me.grpShowInTaskTray.Controls.Add(Me.cboTaskTrayOnClickMiddle2)
        Me.grpShowInTaskTray.Controls.Add(Me.cboTaskTrayOnClickMiddle1)
        Me.grpShowInTaskTray.Controls.Add(Me.Label30)
        Me.grpShowInTaskTray.Controls.Add(Me.cboTaskTrayOnClickLeft1)
        Me.grpShowInTaskTray.Controls.Add(Me.Label29)
        Me.grpShowInTaskTray.Controls.Add(Me.Label23)
        Me.grpShowInTaskTray.Controls.Add(Me.Label22)
        Me.grpShowInTaskTray.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowInTaskTray_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.grpShowInTaskTray.Enabled = My.MySettings.Default.frmSetting_chkShowInTaskTray_Checked
        Me.grpShowInTaskTray.Location = New System.Drawing.Point(6, 29)
        Me.grpShowInTaskTray.Name = "grpShowInTaskTray"
        Me.grpShowInTaskTray.Size = New System.Drawing.Size(340, 136)
        Me.grpShowInTaskTray.TabIndex = 2
        Me.grpShowInTaskTray.TabStop = False
        '
        'chkShowInTaskTrayOnClose
        '
        Me.chkShowInTaskTrayOnClose.AutoSize = True
        Me.chkShowInTaskTrayOnClose.Checked = My.MySettings.Default.frmSetting_chkShowInTaskTrayOnClose_Checked
        Me.chkShowInTaskTrayOnClose.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowInTaskTrayOnClose_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowInTaskTrayOnClose.Location = New System.Drawing.Point(8, 113)
        Me.chkShowInTaskTrayOnClose.Name = "chkShowInTaskTrayOnClose"
        Me.chkShowInTaskTrayOnClose.Size = New System.Drawing.Size(227, 16)
        Me.chkShowInTaskTrayOnClose.TabIndex = 21
        Me.chkShowInTaskTrayOnClose.Text = "[閉じる]ボタンで終了せずタスクトレイに格納"
        Me.chkShowInTaskTrayOnClose.UseVisualStyleBackColor = True
        '
        'cboTaskTrayOnDoubleClick
        '
        Me.cboTaskTrayOnDoubleClick.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTaskTrayOnDoubleClick.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskTrayOnClickLeft2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskTrayOnDoubleClick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskTrayOnDoubleClick.FormattingEnabled = True
        Me.cboTaskTrayOnDoubleClick.Items.AddRange(New Object() {"コントローラを表示", "前の曲へ", "再生／一時停止", "次の曲へ", "ミュート", "設定", "終了"})
        Me.cboTaskTrayOnDoubleClick.Location = New System.Drawing.Point(151, 43)
        Me.cboTaskTrayOnDoubleClick.Name = "cboTaskTrayOnDoubleClick"
        Me.cboTaskTrayOnDoubleClick.Size = New System.Drawing.Size(183, 20)
        Me.cboTaskTrayOnDoubleClick.TabIndex = 1
        Me.cboTaskTrayOnDoubleClick.Text = My.MySettings.Default.frmSetting_cboTaskTrayOnClickLeft2_Text
        '
        'cboTaskTrayOnClickMiddle2
        '
        Me.cboTaskTrayOnClickMiddle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTaskTrayOnClickMiddle2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskTrayOnClickMiddle2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskTrayOnClickMiddle2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskTrayOnClickMiddle2.FormattingEnabled = True
        Me.cboTaskTrayOnClickMiddle2.Items.AddRange(New Object() {"コントローラを表示", "前の曲へ", "再生／一時停止", "次の曲へ", "ミュート", "設定", "終了"})
        Me.cboTaskTrayOnClickMiddle2.Location = New System.Drawing.Point(151, 87)
        Me.cboTaskTrayOnClickMiddle2.Name = "cboTaskTrayOnClickMiddle2"
        Me.cboTaskTrayOnClickMiddle2.Size = New System.Drawing.Size(183, 20)
        Me.cboTaskTrayOnClickMiddle2.TabIndex = 3
        Me.cboTaskTrayOnClickMiddle2.Text = My.MySettings.Default.frmSetting_cboTaskTrayOnClickMiddle2_Text
        '
        'cboTaskTrayOnClickMiddle1
        '
        Me.cboTaskTrayOnClickMiddle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTaskTrayOnClickMiddle1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskTrayOnClickMiddle1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskTrayOnClickMiddle1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskTrayOnClickMiddle1.FormattingEnabled = True
        Me.cboTaskTrayOnClickMiddle1.Items.AddRange(New Object() {"コントローラを表示", "前の曲へ", "再生／一時停止", "次の曲へ", "ミュート", "設定", "終了"})
        Me.cboTaskTrayOnClickMiddle1.Location = New System.Drawing.Point(151, 65)
        Me.cboTaskTrayOnClickMiddle1.Name = "cboTaskTrayOnClickMiddle1"
        Me.cboTaskTrayOnClickMiddle1.Size = New System.Drawing.Size(183, 20)
        Me.cboTaskTrayOnClickMiddle1.TabIndex = 2
        Me.cboTaskTrayOnClickMiddle1.Text = My.MySettings.Default.frmSetting_cboTaskTrayOnClickMiddle1_Text
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 90)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(147, 12)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "マウス中ボタンダブルクリック時："
        '
        'cboTaskTrayOnClickLeft1
        '
        Me.cboTaskTrayOnClickLeft1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTaskTrayOnClickLeft1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskTrayOnClickLeft1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskTrayOnClickLeft1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskTrayOnClickLeft1.FormattingEnabled = True
        Me.cboTaskTrayOnClickLeft1.Items.AddRange(New Object() {"コントローラを表示", "前の曲へ", "再生／一時停止", "次の曲へ", "ミュート", "設定", "終了"})
        Me.cboTaskTrayOnClickLeft1.Location = New System.Drawing.Point(151, 21)
        Me.cboTaskTrayOnClickLeft1.Name = "cboTaskTrayOnClickLeft1"
        Me.cboTaskTrayOnClickLeft1.Size = New System.Drawing.Size(183, 20)
        Me.cboTaskTrayOnClickLeft1.TabIndex = 0
        Me.cboTaskTrayOnClickLeft1.Text = My.MySettings.Default.frmSetting_cboTaskTrayOnClickLeft1_Text
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(34, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 12)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "マウス中ボタンクリック時："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(147, 12)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "マウス左ボタンダブルクリック時："
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(34, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(119, 12)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "マウス左ボタンクリック時："
        '
        'chkTopMost
        '
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.Checked = My.MySettings.Default.frmMain_TopMost
        Me.chkTopMost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmMain_TopMost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkTopMost.Location = New System.Drawing.Point(11, 179)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(102, 16)
        Me.chkTopMost.TabIndex = 3
        Me.chkTopMost.Text = "常に手前に表示"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'chkWindowMinimized
        '
        Me.chkWindowMinimized.AutoSize = True
        Me.chkWindowMinimized.Checked = My.MySettings.Default.frmSetting_chkWindowMinimized_Checked
        Me.chkWindowMinimized.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkWindowMinimized_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkWindowMinimized.Location = New System.Drawing.Point(11, 267)
        Me.chkWindowMinimized.Name = "chkWindowMinimized"
        Me.chkWindowMinimized.Size = New System.Drawing.Size(148, 16)
        Me.chkWindowMinimized.TabIndex = 7
        Me.chkWindowMinimized.Text = "起動時にiTunesを最小化"
        Me.chkWindowMinimized.UseVisualStyleBackColor = True
        '
        'chkStopWithITunes
        '
        Me.chkStopWithITunes.AutoSize = True
        Me.chkStopWithITunes.Checked = My.MySettings.Default.frmSetting_chkStopWithITunes_Checked
        Me.chkStopWithITunes.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkStopWithITunes_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkStopWithITunes.Location = New System.Drawing.Point(11, 289)
        Me.chkStopWithITunes.Name = "chkStopWithITunes"
        Me.chkStopWithITunes.Size = New System.Drawing.Size(193, 16)
        Me.chkStopWithITunes.TabIndex = 8
        Me.chkStopWithITunes.Text = "終了時、iTunesの再生を一時停止"
        Me.chkStopWithITunes.UseVisualStyleBackColor = True
        '
        'chkEndWithITunes
        '
        Me.chkEndWithITunes.AutoSize = True
        Me.chkEndWithITunes.Checked = My.MySettings.Default.frmSetting_chkEndWithITunes_Checked
        Me.chkEndWithITunes.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkEndWithITunes_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkEndWithITunes.Location = New System.Drawing.Point(11, 311)
        Me.chkEndWithITunes.Name = "chkEndWithITunes"
        Me.chkEndWithITunes.Size = New System.Drawing.Size(234, 16)
        Me.chkEndWithITunes.TabIndex = 9
        Me.chkEndWithITunes.Text = "終了時、iTunesを閉じる確認ダイアログ表示"
        Me.chkEndWithITunes.UseVisualStyleBackColor = True
        '
        'tabShow1
        '
        Me.tabShow1.BackColor = System.Drawing.SystemColors.Control
        Me.tabShow1.Controls.Add(Me.GroupBox11)
        Me.tabShow1.Controls.Add(Me.GroupBox9)
        Me.tabShow1.Controls.Add(Me.chkShowLyrics)
        Me.tabShow1.Controls.Add(Me.chkShowArtWork)
        Me.tabShow1.Controls.Add(Me.GroupBox2)
        Me.tabShow1.Controls.Add(Me.chkShowPosition)
        Me.tabShow1.Controls.Add(Me.GroupBox1)
        Me.tabShow1.Controls.Add(Me.GroupBox4)
        Me.tabShow1.Location = New System.Drawing.Point(4, 22)
        Me.tabShow1.Name = "tabShow1"
        Me.tabShow1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShow1.Size = New System.Drawing.Size(352, 372)
        Me.tabShow1.TabIndex = 1
        Me.tabShow1.Text = "表示1"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnFont)
        Me.GroupBox11.Controls.Add(Me.btnBackColor)
        Me.GroupBox11.Controls.Add(Me.barOpacity)
        Me.GroupBox11.Controls.Add(Me.Label27)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(174, 72)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "画面の設定"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(6, 43)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(55, 20)
        Me.btnFont.TabIndex = 3
        Me.btnFont.Text = "フォント"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'btnBackColor
        '
        Me.btnBackColor.Location = New System.Drawing.Point(61, 43)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(55, 20)
        Me.btnBackColor.TabIndex = 4
        Me.btnBackColor.Text = "背景色"
        Me.btnBackColor.UseVisualStyleBackColor = True
        '
        'barOpacity
        '
        Me.barOpacity.AutoSize = False
        Me.barOpacity.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_barOpacity_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.barOpacity.Location = New System.Drawing.Point(52, 22)
        Me.barOpacity.Maximum = 100
        Me.barOpacity.Minimum = 10
        Me.barOpacity.Name = "barOpacity"
        Me.barOpacity.Size = New System.Drawing.Size(117, 19)
        Me.barOpacity.SmallChange = 5
        Me.barOpacity.TabIndex = 2
        Me.barOpacity.TickFrequency = 45
        Me.barOpacity.Value = My.MySettings.Default.frmSetting_barOpacity_Value
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 12)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "透明度："
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.lstShowButtons)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.btnMoveButtonDown)
        Me.GroupBox9.Controls.Add(Me.btnMoveButtonUp)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Location = New System.Drawing.Point(186, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(158, 360)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "ボタン表示設定"
        '
        'lstShowButtons
        '
        Me.lstShowButtons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstShowButtons.CheckBoxes = True
        Me.lstShowButtons.Location = New System.Drawing.Point(6, 15)
        Me.lstShowButtons.Name = "lstShowButtons"
        Me.lstShowButtons.Size = New System.Drawing.Size(146, 303)
        Me.lstShowButtons.TabIndex = 0
        Me.lstShowButtons.UseCompatibleStateImageBehavior = False
        Me.lstShowButtons.View = System.Windows.Forms.View.SmallIcon
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(25, 322)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(124, 33)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "※複数選択しての移動や、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　ドラッグドロップでの移動も" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　可能です。"
        '
        'btnMoveButtonDown
        '
        Me.btnMoveButtonDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMoveButtonDown.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMoveButtonDown.Location = New System.Drawing.Point(6, 338)
        Me.btnMoveButtonDown.Name = "btnMoveButtonDown"
        Me.btnMoveButtonDown.Size = New System.Drawing.Size(19, 18)
        Me.btnMoveButtonDown.TabIndex = 2
        Me.btnMoveButtonDown.Text = "↓"
        Me.btnMoveButtonDown.UseVisualStyleBackColor = True
        '
        'btnMoveButtonUp
        '
        Me.btnMoveButtonUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMoveButtonUp.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMoveButtonUp.Location = New System.Drawing.Point(6, 321)
        Me.btnMoveButtonUp.Name = "btnMoveButtonUp"
        Me.btnMoveButtonUp.Size = New System.Drawing.Size(19, 18)
        Me.btnMoveButtonUp.TabIndex = 1
        Me.btnMoveButtonUp.Text = "↑"
        Me.btnMoveButtonUp.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(25, 324)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 33)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "※Altキーを押しながら実際" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　のボタンをドラッグドロップで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　移動させることも可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        '
        'chkShowLyrics
        '
        Me.chkShowLyrics.AutoSize = True
        Me.chkShowLyrics.Checked = My.MySettings.Default.frmSetting_chkShowLyrics_Checked
        Me.chkShowLyrics.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowLyrics.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowLyrics_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowLyrics.Location = New System.Drawing.Point(12, 159)
        Me.chkShowLyrics.Name = "chkShowLyrics"
        Me.chkShowLyrics.Size = New System.Drawing.Size(81, 16)
        Me.chkShowLyrics.TabIndex = 3
        Me.chkShowLyrics.Text = "歌詞を表示"
        Me.chkShowLyrics.UseVisualStyleBackColor = True
        '
        'chkShowArtWork
        '
        Me.chkShowArtWork.AutoSize = True
        Me.chkShowArtWork.Checked = My.MySettings.Default.frmSetting_chkShowArtWork_Checked
        Me.chkShowArtWork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowArtWork.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowArtWork_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowArtWork.Location = New System.Drawing.Point(12, 235)
        Me.chkShowArtWork.Name = "chkShowArtWork"
        Me.chkShowArtWork.Size = New System.Drawing.Size(111, 16)
        Me.chkShowArtWork.TabIndex = 4
        Me.chkShowArtWork.Text = "アートワークを表示"
        Me.chkShowArtWork.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cboArtWorkSize)
        Me.GroupBox2.Controls.Add(Me.cboArtWorkPosition)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowArtWork_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox2.Enabled = My.MySettings.Default.frmSetting_chkShowArtWork_Checked
        Me.GroupBox2.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 69)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'cboArtWorkSize
        '
        Me.cboArtWorkSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboArtWorkSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboArtWorkSize_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboArtWorkSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArtWorkSize.FormattingEnabled = True
        Me.cboArtWorkSize.Items.AddRange(New Object() {"80×80", "160×160", "320×320", "コントローラと同幅"})
        Me.cboArtWorkSize.Location = New System.Drawing.Point(44, 40)
        Me.cboArtWorkSize.Name = "cboArtWorkSize"
        Me.cboArtWorkSize.Size = New System.Drawing.Size(124, 20)
        Me.cboArtWorkSize.TabIndex = 1
        Me.cboArtWorkSize.Text = My.MySettings.Default.frmSetting_cboArtWorkSize_Text
        '
        'cboArtWorkPosition
        '
        Me.cboArtWorkPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboArtWorkPosition.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboArtWorkPosition_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboArtWorkPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArtWorkPosition.FormattingEnabled = True
        Me.cboArtWorkPosition.Items.AddRange(New Object() {"左", "右", "上", "下", "歌詞の右下"})
        Me.cboArtWorkPosition.Location = New System.Drawing.Point(62, 17)
        Me.cboArtWorkPosition.Name = "cboArtWorkPosition"
        Me.cboArtWorkPosition.Size = New System.Drawing.Size(106, 20)
        Me.cboArtWorkPosition.TabIndex = 0
        Me.cboArtWorkPosition.Text = My.MySettings.Default.frmSetting_cboArtWorkPosition_Text
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "表示位置："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 12)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "サイズ："
        '
        'chkShowPosition
        '
        Me.chkShowPosition.AutoSize = True
        Me.chkShowPosition.Checked = My.MySettings.Default.frmSetting_chkShowPosition_Checked
        Me.chkShowPosition.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowPosition.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowPosition_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowPosition.Location = New System.Drawing.Point(12, 84)
        Me.chkShowPosition.Name = "chkShowPosition"
        Me.chkShowPosition.Size = New System.Drawing.Size(105, 16)
        Me.chkShowPosition.TabIndex = 1
        Me.chkShowPosition.Text = "再生位置を表示"
        Me.chkShowPosition.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkLyricsBorderStyle)
        Me.GroupBox1.Controls.Add(Me.btnLyricsBackColor)
        Me.GroupBox1.Controls.Add(Me.btnLyricsFont)
        Me.GroupBox1.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowLyrics_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox1.Enabled = My.MySettings.Default.frmSetting_chkShowLyrics_Checked
        Me.GroupBox1.Location = New System.Drawing.Point(6, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 70)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'chkLyricsBorderStyle
        '
        Me.chkLyricsBorderStyle.AutoSize = True
        Me.chkLyricsBorderStyle.Location = New System.Drawing.Point(11, 45)
        Me.chkLyricsBorderStyle.Name = "chkLyricsBorderStyle"
        Me.chkLyricsBorderStyle.Size = New System.Drawing.Size(93, 16)
        Me.chkLyricsBorderStyle.TabIndex = 2
        Me.chkLyricsBorderStyle.Text = "境界線を表示"
        Me.chkLyricsBorderStyle.ThreeState = True
        Me.chkLyricsBorderStyle.UseVisualStyleBackColor = True
        '
        'btnLyricsBackColor
        '
        Me.btnLyricsBackColor.Location = New System.Drawing.Point(61, 18)
        Me.btnLyricsBackColor.Name = "btnLyricsBackColor"
        Me.btnLyricsBackColor.Size = New System.Drawing.Size(55, 20)
        Me.btnLyricsBackColor.TabIndex = 1
        Me.btnLyricsBackColor.Text = "背景色"
        Me.btnLyricsBackColor.UseVisualStyleBackColor = True
        '
        'btnLyricsFont
        '
        Me.btnLyricsFont.Location = New System.Drawing.Point(6, 18)
        Me.btnLyricsFont.Name = "btnLyricsFont"
        Me.btnLyricsFont.Size = New System.Drawing.Size(55, 20)
        Me.btnLyricsFont.TabIndex = 0
        Me.btnLyricsFont.Text = "フォント"
        Me.btnLyricsFont.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnPositionColorBackGround)
        Me.GroupBox4.Controls.Add(Me.cboPositionGradientStyle)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.btnPositionColorBarCenter)
        Me.GroupBox4.Controls.Add(Me.btnPositionColorBarBorder)
        Me.GroupBox4.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowPosition_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox4.Enabled = My.MySettings.Default.frmSetting_chkShowPosition_Checked
        Me.GroupBox4.Location = New System.Drawing.Point(6, 84)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(174, 69)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'btnPositionColorBackGround
        '
        Me.btnPositionColorBackGround.Location = New System.Drawing.Point(115, 18)
        Me.btnPositionColorBackGround.Name = "btnPositionColorBackGround"
        Me.btnPositionColorBackGround.Size = New System.Drawing.Size(54, 20)
        Me.btnPositionColorBackGround.TabIndex = 2
        Me.btnPositionColorBackGround.Text = "背景色"
        Me.btnPositionColorBackGround.UseVisualStyleBackColor = True
        '
        'cboPositionGradientStyle
        '
        Me.cboPositionGradientStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPositionGradientStyle.FormattingEnabled = True
        Me.cboPositionGradientStyle.Items.AddRange(New Object() {"縦方向", "縦方向(中央)", "横方向", "横方向(中央)", "斜め方向"})
        Me.cboPositionGradientStyle.Location = New System.Drawing.Point(77, 41)
        Me.cboPositionGradientStyle.Name = "cboPositionGradientStyle"
        Me.cboPositionGradientStyle.Size = New System.Drawing.Size(92, 20)
        Me.cboPositionGradientStyle.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(73, 12)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "グラデーション："
        '
        'btnPositionColorBarCenter
        '
        Me.btnPositionColorBarCenter.Location = New System.Drawing.Point(60, 18)
        Me.btnPositionColorBarCenter.Name = "btnPositionColorBarCenter"
        Me.btnPositionColorBarCenter.Size = New System.Drawing.Size(55, 20)
        Me.btnPositionColorBarCenter.TabIndex = 1
        Me.btnPositionColorBarCenter.Text = "前景色2"
        Me.btnPositionColorBarCenter.UseVisualStyleBackColor = True
        '
        'btnPositionColorBarBorder
        '
        Me.btnPositionColorBarBorder.Location = New System.Drawing.Point(6, 18)
        Me.btnPositionColorBarBorder.Name = "btnPositionColorBarBorder"
        Me.btnPositionColorBarBorder.Size = New System.Drawing.Size(55, 20)
        Me.btnPositionColorBarBorder.TabIndex = 0
        Me.btnPositionColorBarBorder.Text = "前景色1"
        Me.btnPositionColorBarBorder.UseVisualStyleBackColor = True
        '
        'tabShow2
        '
        Me.tabShow2.BackColor = System.Drawing.SystemColors.Control
        Me.tabShow2.Controls.Add(Me.GroupBox7)
        Me.tabShow2.Controls.Add(Me.GroupBox3)
        Me.tabShow2.Controls.Add(Me.GroupBox6)
        Me.tabShow2.Location = New System.Drawing.Point(4, 22)
        Me.tabShow2.Name = "tabShow2"
        Me.tabShow2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShow2.Size = New System.Drawing.Size(352, 372)
        Me.tabShow2.TabIndex = 5
        Me.tabShow2.Text = "表示2"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.txtTrackInfoFormat_TitleNm)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.txtScrollTitleNmWaitSec)
        Me.GroupBox7.Controls.Add(Me.chkScrollTitleNm)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(340, 70)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "画面名（タイトルバー文字）の設定"
        '
        'txtTrackInfoFormat_TitleNm
        '
        Me.txtTrackInfoFormat_TitleNm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTrackInfoFormat_TitleNm.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtTrackInfoFormat_TitleNm_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTrackInfoFormat_TitleNm.Location = New System.Drawing.Point(99, 18)
        Me.txtTrackInfoFormat_TitleNm.Name = "txtTrackInfoFormat_TitleNm"
        Me.txtTrackInfoFormat_TitleNm.Size = New System.Drawing.Size(235, 19)
        Me.txtTrackInfoFormat_TitleNm.TabIndex = 0
        Me.txtTrackInfoFormat_TitleNm.Text = My.MySettings.Default.frmSetting_txtTrackInfoFormat_TitleNm_Text
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 12)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "曲情報フォーマット："
        '
        'txtScrollTitleNmWaitSec
        '
        Me.txtScrollTitleNmWaitSec.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtScrollTitleNmWaitSec_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtScrollTitleNmWaitSec.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkScrollTitleNm_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtScrollTitleNmWaitSec.Enabled = My.MySettings.Default.frmSetting_chkScrollTitleNm_Checked
        Me.txtScrollTitleNmWaitSec.Location = New System.Drawing.Point(74, 42)
        Me.txtScrollTitleNmWaitSec.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtScrollTitleNmWaitSec.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtScrollTitleNmWaitSec.Name = "txtScrollTitleNmWaitSec"
        Me.txtScrollTitleNmWaitSec.Size = New System.Drawing.Size(39, 19)
        Me.txtScrollTitleNmWaitSec.TabIndex = 2
        Me.txtScrollTitleNmWaitSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtScrollTitleNmWaitSec.Value = My.MySettings.Default.frmSetting_txtScrollTitleNmWaitSec_Value
        '
        'chkScrollTitleNm
        '
        Me.chkScrollTitleNm.AutoSize = True
        Me.chkScrollTitleNm.Checked = My.MySettings.Default.frmSetting_chkScrollTitleNm_Checked
        Me.chkScrollTitleNm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScrollTitleNm.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkScrollTitleNm_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkScrollTitleNm.Location = New System.Drawing.Point(8, 43)
        Me.chkScrollTitleNm.Name = "chkScrollTitleNm"
        Me.chkScrollTitleNm.Size = New System.Drawing.Size(216, 16)
        Me.chkScrollTitleNm.TabIndex = 1
        Me.chkScrollTitleNm.Text = "画面名を　　　　　 秒後にスクロール開始"
        Me.chkScrollTitleNm.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.dgvTrackInfoFormat)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 155)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(340, 211)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "曲情報フォーマットで使用可能な文字列"
        '
        'dgvTrackInfoFormat
        '
        Me.dgvTrackInfoFormat.AllowUserToAddRows = False
        Me.dgvTrackInfoFormat.AllowUserToDeleteRows = False
        Me.dgvTrackInfoFormat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTrackInfoFormat.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvTrackInfoFormat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDesc, Me.colString, Me.colCopy})
        Me.dgvTrackInfoFormat.Location = New System.Drawing.Point(6, 16)
        Me.dgvTrackInfoFormat.MultiSelect = False
        Me.dgvTrackInfoFormat.Name = "dgvTrackInfoFormat"
        Me.dgvTrackInfoFormat.ReadOnly = True
        Me.dgvTrackInfoFormat.RowHeadersWidth = 10
        Me.dgvTrackInfoFormat.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        Me.dgvTrackInfoFormat.RowTemplate.Height = 18
        Me.dgvTrackInfoFormat.RowTemplate.ReadOnly = True
        Me.dgvTrackInfoFormat.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTrackInfoFormat.Size = New System.Drawing.Size(328, 189)
        Me.dgvTrackInfoFormat.StandardTab = True
        Me.dgvTrackInfoFormat.TabIndex = 0
        '
        'colDesc
        '
        Me.colDesc.HeaderText = "表示内容"
        Me.colDesc.Name = "colDesc"
        Me.colDesc.ReadOnly = True
        Me.colDesc.Width = 120
        '
        'colString
        '
        Me.colString.HeaderText = "文字列"
        Me.colString.Name = "colString"
        Me.colString.ReadOnly = True
        Me.colString.Width = 70
        '
        'colCopy
        '
        dgvTrackInfoFormat_colCopy_DefaultCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dgvTrackInfoFormat_colCopy_DefaultCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colCopy.DefaultCellStyle = dgvTrackInfoFormat_colCopy_DefaultCellStyle1
        Me.colCopy.HeaderText = ""
        Me.colCopy.Name = "colCopy"
        Me.colCopy.ReadOnly = True
        Me.colCopy.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCopy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colCopy.Text = "Copy"
        Me.colCopy.UseColumnTextForButtonValue = True
        Me.colCopy.Width = 40
        '
        'tabKeys
        '
        Me.tabKeys.AutoScroll = True
        Me.tabKeys.BackColor = System.Drawing.SystemColors.Control
        Me.tabKeys.Controls.Add(Me.GroupBox12)
        Me.tabKeys.Controls.Add(Me.grpKeys)
        Me.tabKeys.Location = New System.Drawing.Point(4, 22)
        Me.tabKeys.Name = "tabKeys"
        Me.tabKeys.Padding = New System.Windows.Forms.Padding(3)
        Me.tabKeys.Size = New System.Drawing.Size(352, 372)
        Me.tabKeys.TabIndex = 3
        Me.tabKeys.Text = "ショートカットキー"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkGlobalHotKeyWithNoError)
        Me.GroupBox12.Controls.Add(Me.chkGlobalHotKeyWithWinKey)
        Me.GroupBox12.Controls.Add(Me.optGlobalHotKey)
        Me.GroupBox12.Controls.Add(Me.RadioButton1)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(323, 107)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "ショートカットキーの有効範囲"
        '
        'chkGlobalHotKeyWithNoError
        '
        Me.chkGlobalHotKeyWithNoError.AutoSize = True
        Me.chkGlobalHotKeyWithNoError.Checked = My.MySettings.Default.frmSetting_chkGlobalHotKeyWithNoError_Checked
        Me.chkGlobalHotKeyWithNoError.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_optGlobalHotKey_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkGlobalHotKeyWithNoError.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkGlobalHotKeyWithNoError_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkGlobalHotKeyWithNoError.Enabled = My.MySettings.Default.frmSetting_optGlobalHotKey_Checked
        Me.chkGlobalHotKeyWithNoError.Location = New System.Drawing.Point(30, 80)
        Me.chkGlobalHotKeyWithNoError.Name = "chkGlobalHotKeyWithNoError"
        Me.chkGlobalHotKeyWithNoError.Size = New System.Drawing.Size(242, 16)
        Me.chkGlobalHotKeyWithNoError.TabIndex = 3
        Me.chkGlobalHotKeyWithNoError.Text = "グローバルホットキー登録時のエラーを無視する"
        Me.chkGlobalHotKeyWithNoError.UseVisualStyleBackColor = True
        '
        'chkGlobalHotKeyWithWinKey
        '
        Me.chkGlobalHotKeyWithWinKey.AutoSize = True
        Me.chkGlobalHotKeyWithWinKey.Checked = My.MySettings.Default.frmSetting_chkGlobalHotKeyWithWinKey_Checked
        Me.chkGlobalHotKeyWithWinKey.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGlobalHotKeyWithWinKey.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkGlobalHotKeyWithWinKey_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkGlobalHotKeyWithWinKey.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_optGlobalHotKey_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkGlobalHotKeyWithWinKey.Enabled = My.MySettings.Default.frmSetting_optGlobalHotKey_Checked
        Me.chkGlobalHotKeyWithWinKey.Location = New System.Drawing.Point(30, 58)
        Me.chkGlobalHotKeyWithWinKey.Name = "chkGlobalHotKeyWithWinKey"
        Me.chkGlobalHotKeyWithWinKey.Size = New System.Drawing.Size(244, 16)
        Me.chkGlobalHotKeyWithWinKey.TabIndex = 2
        Me.chkGlobalHotKeyWithWinKey.Text = "画面にフォーカスが無い時はWinキーと併用する"
        Me.chkGlobalHotKeyWithWinKey.UseVisualStyleBackColor = True
        '
        'optGlobalHotKey
        '
        Me.optGlobalHotKey.AutoSize = True
        Me.optGlobalHotKey.Checked = My.MySettings.Default.frmSetting_optGlobalHotKey_Checked
        Me.optGlobalHotKey.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_optGlobalHotKey_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.optGlobalHotKey.Location = New System.Drawing.Point(9, 38)
        Me.optGlobalHotKey.Name = "optGlobalHotKey"
        Me.optGlobalHotKey.Size = New System.Drawing.Size(173, 16)
        Me.optGlobalHotKey.TabIndex = 1
        Me.optGlobalHotKey.Text = "常に有効（グローバルホットキー）"
        Me.optGlobalHotKey.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(9, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(186, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "画面にフォーカスがある時のみ有効"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'grpKeys
        '
        Me.grpKeys.Controls.Add(Me.txtKey_ShowITunes)
        Me.grpKeys.Controls.Add(Me.Label39)
        Me.grpKeys.Controls.Add(Me.txtKey_Reload)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating5)
        Me.grpKeys.Controls.Add(Me.Label2)
        Me.grpKeys.Controls.Add(Me.txtKey_CallExternalProgram1)
        Me.grpKeys.Controls.Add(Me.txtKey_CallExternalProgram2)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating4)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Repeat)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Shuffle)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating3)
        Me.grpKeys.Controls.Add(Me.txtKey_PlayPause)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating2)
        Me.grpKeys.Controls.Add(Me.txtKey_Close)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating1)
        Me.grpKeys.Controls.Add(Me.txtKey_State_Rating0)
        Me.grpKeys.Controls.Add(Me.txtKey_ShowFrmSleepTimer)
        Me.grpKeys.Controls.Add(Me.txtKey_ShowFrmSetting)
        Me.grpKeys.Controls.Add(Me.txtKey_VolumeUp)
        Me.grpKeys.Controls.Add(Me.txtKey_RepeatA)
        Me.grpKeys.Controls.Add(Me.txtKey_MoveTrackPrev)
        Me.grpKeys.Controls.Add(Me.txtKey_MovePositionPrev1)
        Me.grpKeys.Controls.Add(Me.txtKey_MovePositionPrev2)
        Me.grpKeys.Controls.Add(Me.txtKey_RepeatB)
        Me.grpKeys.Controls.Add(Me.txtKey_VolumeDown)
        Me.grpKeys.Controls.Add(Me.txtKey_End)
        Me.grpKeys.Controls.Add(Me.txtKey_MovePositionNext2)
        Me.grpKeys.Controls.Add(Me.txtKey_MoveTrackNext)
        Me.grpKeys.Controls.Add(Me.txtKey_MovePositionNext1)
        Me.grpKeys.Controls.Add(Me.Label37)
        Me.grpKeys.Controls.Add(Me.Label36)
        Me.grpKeys.Controls.Add(Me.Label25)
        Me.grpKeys.Controls.Add(Me.Label13)
        Me.grpKeys.Controls.Add(Me.Label10)
        Me.grpKeys.Controls.Add(Me.Label28)
        Me.grpKeys.Controls.Add(Me.Label26)
        Me.grpKeys.Controls.Add(Me.Label11)
        Me.grpKeys.Controls.Add(Me.Label17)
        Me.grpKeys.Controls.Add(Me.Label7)
        Me.grpKeys.Controls.Add(Me.Label9)
        Me.grpKeys.Controls.Add(Me.Label3)
        Me.grpKeys.Controls.Add(Me.Label8)
        Me.grpKeys.Controls.Add(Me.txtMovePositionSecond1)
        Me.grpKeys.Controls.Add(Me.Label6)
        Me.grpKeys.Controls.Add(Me.txtMovePositionSecond2)
        Me.grpKeys.Controls.Add(Me.txtVolumeChangeValue)
        Me.grpKeys.Location = New System.Drawing.Point(6, 119)
        Me.grpKeys.Name = "grpKeys"
        Me.grpKeys.Size = New System.Drawing.Size(323, 400)
        Me.grpKeys.TabIndex = 1
        Me.grpKeys.TabStop = False
        Me.grpKeys.Text = "ショートカットキー一覧"
        '
        'txtKey_ShowITunes
        '
        Me.txtKey_ShowITunes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_ShowITunes.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_ShowITunes.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_ShowITunes_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_ShowITunes.Location = New System.Drawing.Point(106, 289)
        Me.txtKey_ShowITunes.Name = "txtKey_ShowITunes"
        Me.txtKey_ShowITunes.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_ShowITunes.TabIndex = 25
        Me.txtKey_ShowITunes.Text = My.MySettings.Default.frmSetting_txtKey_ShowITunes_Text
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(26, 292)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(79, 12)
        Me.Label39.TabIndex = 29
        Me.Label39.Text = "iTunesの表示："
        '
        'txtKey_Reload
        '
        Me.txtKey_Reload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_Reload.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_Reload.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_Reload_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_Reload.Location = New System.Drawing.Point(105, 246)
        Me.txtKey_Reload.Name = "txtKey_Reload"
        Me.txtKey_Reload.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_Reload.TabIndex = 22
        Me.txtKey_Reload.Text = My.MySettings.Default.frmSetting_txtKey_Reload_Text
        '
        'txtKey_State_Rating5
        '
        Me.txtKey_State_Rating5.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating5.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating5_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating5.Location = New System.Drawing.Point(283, 224)
        Me.txtKey_State_Rating5.Name = "txtKey_State_Rating5"
        Me.txtKey_State_Rating5.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating5.TabIndex = 21
        Me.txtKey_State_Rating5.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating5_Text
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 55)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "※変更箇所にカーソルを合わせ、キーを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　 また、ダブルクリックすると設定を消去できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※Shiftキー＋マウスホイール" & _
            "で再生位置を移動できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　 Ctrlキー＋マウスホイールで音量を調整できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※歌詞の編集中はショートカットキーは無効となります。"
        '
        'txtKey_CallExternalProgram1
        '
        Me.txtKey_CallExternalProgram1.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_CallExternalProgram1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_CallExternalProgram1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_CallExternalProgram1.Location = New System.Drawing.Point(106, 267)
        Me.txtKey_CallExternalProgram1.Name = "txtKey_CallExternalProgram1"
        Me.txtKey_CallExternalProgram1.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_CallExternalProgram1.TabIndex = 23
        Me.txtKey_CallExternalProgram1.Text = My.MySettings.Default.frmSetting_txtKey_CallExternalProgram1_Text
        '
        'txtKey_CallExternalProgram2
        '
        Me.txtKey_CallExternalProgram2.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_CallExternalProgram2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_CallExternalProgram2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_CallExternalProgram2.Location = New System.Drawing.Point(215, 267)
        Me.txtKey_CallExternalProgram2.Name = "txtKey_CallExternalProgram2"
        Me.txtKey_CallExternalProgram2.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_CallExternalProgram2.TabIndex = 24
        Me.txtKey_CallExternalProgram2.Text = My.MySettings.Default.frmSetting_txtKey_CallExternalProgram2_Text
        '
        'txtKey_State_Rating4
        '
        Me.txtKey_State_Rating4.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating4_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating4.Location = New System.Drawing.Point(247, 224)
        Me.txtKey_State_Rating4.Name = "txtKey_State_Rating4"
        Me.txtKey_State_Rating4.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating4.TabIndex = 20
        Me.txtKey_State_Rating4.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating4_Text
        '
        'txtKey_State_Repeat
        '
        Me.txtKey_State_Repeat.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Repeat.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Repeat_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Repeat.Location = New System.Drawing.Point(214, 182)
        Me.txtKey_State_Repeat.Name = "txtKey_State_Repeat"
        Me.txtKey_State_Repeat.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_State_Repeat.TabIndex = 13
        Me.txtKey_State_Repeat.Text = My.MySettings.Default.frmSetting_txtKey_State_Repeat_Text
        '
        'txtKey_State_Shuffle
        '
        Me.txtKey_State_Shuffle.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Shuffle.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Shuffle_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Shuffle.Location = New System.Drawing.Point(105, 182)
        Me.txtKey_State_Shuffle.Name = "txtKey_State_Shuffle"
        Me.txtKey_State_Shuffle.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_State_Shuffle.TabIndex = 12
        Me.txtKey_State_Shuffle.Text = My.MySettings.Default.frmSetting_txtKey_State_Shuffle_Text
        '
        'txtKey_State_Rating3
        '
        Me.txtKey_State_Rating3.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating3_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating3.Location = New System.Drawing.Point(212, 224)
        Me.txtKey_State_Rating3.Name = "txtKey_State_Rating3"
        Me.txtKey_State_Rating3.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating3.TabIndex = 19
        Me.txtKey_State_Rating3.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating3_Text
        '
        'txtKey_PlayPause
        '
        Me.txtKey_PlayPause.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_PlayPause.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_PlayPause.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_PlayPause_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_PlayPause.Location = New System.Drawing.Point(105, 77)
        Me.txtKey_PlayPause.Name = "txtKey_PlayPause"
        Me.txtKey_PlayPause.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_PlayPause.TabIndex = 0
        Me.txtKey_PlayPause.Text = My.MySettings.Default.frmSetting_txtKey_PlayPause_Text
        '
        'txtKey_State_Rating2
        '
        Me.txtKey_State_Rating2.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating2.Location = New System.Drawing.Point(175, 224)
        Me.txtKey_State_Rating2.Name = "txtKey_State_Rating2"
        Me.txtKey_State_Rating2.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating2.TabIndex = 18
        Me.txtKey_State_Rating2.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating2_Text
        '
        'txtKey_Close
        '
        Me.txtKey_Close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_Close.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_Close.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_Close_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_Close.Location = New System.Drawing.Point(106, 353)
        Me.txtKey_Close.Name = "txtKey_Close"
        Me.txtKey_Close.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_Close.TabIndex = 28
        Me.txtKey_Close.Text = My.MySettings.Default.frmSetting_txtKey_Close_Text
        '
        'txtKey_State_Rating1
        '
        Me.txtKey_State_Rating1.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating1.Location = New System.Drawing.Point(140, 224)
        Me.txtKey_State_Rating1.Name = "txtKey_State_Rating1"
        Me.txtKey_State_Rating1.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating1.TabIndex = 17
        Me.txtKey_State_Rating1.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating1_Text
        '
        'txtKey_State_Rating0
        '
        Me.txtKey_State_Rating0.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_State_Rating0.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_State_Rating0_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_State_Rating0.Location = New System.Drawing.Point(105, 224)
        Me.txtKey_State_Rating0.Name = "txtKey_State_Rating0"
        Me.txtKey_State_Rating0.Size = New System.Drawing.Size(32, 19)
        Me.txtKey_State_Rating0.TabIndex = 16
        Me.txtKey_State_Rating0.Text = My.MySettings.Default.frmSetting_txtKey_State_Rating0_Text
        '
        'txtKey_ShowFrmSleepTimer
        '
        Me.txtKey_ShowFrmSleepTimer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_ShowFrmSleepTimer.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_ShowFrmSleepTimer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_ShowFrmSleepTimer_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_ShowFrmSleepTimer.Location = New System.Drawing.Point(106, 311)
        Me.txtKey_ShowFrmSleepTimer.Name = "txtKey_ShowFrmSleepTimer"
        Me.txtKey_ShowFrmSleepTimer.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_ShowFrmSleepTimer.TabIndex = 26
        Me.txtKey_ShowFrmSleepTimer.Text = My.MySettings.Default.frmSetting_txtKey_ShowFrmSleepTimer_Text
        '
        'txtKey_ShowFrmSetting
        '
        Me.txtKey_ShowFrmSetting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_ShowFrmSetting.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_ShowFrmSetting.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_ShowFrmSetting_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_ShowFrmSetting.Location = New System.Drawing.Point(106, 332)
        Me.txtKey_ShowFrmSetting.Name = "txtKey_ShowFrmSetting"
        Me.txtKey_ShowFrmSetting.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_ShowFrmSetting.TabIndex = 27
        Me.txtKey_ShowFrmSetting.Text = My.MySettings.Default.frmSetting_txtKey_ShowFrmSetting_Text
        '
        'txtKey_VolumeUp
        '
        Me.txtKey_VolumeUp.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_VolumeUp.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_VolumeUp_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_VolumeUp.Location = New System.Drawing.Point(214, 161)
        Me.txtKey_VolumeUp.Name = "txtKey_VolumeUp"
        Me.txtKey_VolumeUp.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_VolumeUp.TabIndex = 11
        Me.txtKey_VolumeUp.Text = My.MySettings.Default.frmSetting_txtKey_VolumeUp_Text
        '
        'txtKey_RepeatA
        '
        Me.txtKey_RepeatA.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_RepeatA.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_RepeatA_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_RepeatA.Location = New System.Drawing.Point(105, 203)
        Me.txtKey_RepeatA.Name = "txtKey_RepeatA"
        Me.txtKey_RepeatA.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_RepeatA.TabIndex = 14
        Me.txtKey_RepeatA.Text = My.MySettings.Default.frmSetting_txtKey_RepeatA_Text
        '
        'txtKey_MoveTrackPrev
        '
        Me.txtKey_MoveTrackPrev.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MoveTrackPrev.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MoveTrackPrev_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MoveTrackPrev.Location = New System.Drawing.Point(105, 98)
        Me.txtKey_MoveTrackPrev.Name = "txtKey_MoveTrackPrev"
        Me.txtKey_MoveTrackPrev.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MoveTrackPrev.TabIndex = 2
        Me.txtKey_MoveTrackPrev.Text = My.MySettings.Default.frmSetting_txtKey_MoveTrackPrev_Text
        '
        'txtKey_MovePositionPrev1
        '
        Me.txtKey_MovePositionPrev1.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MovePositionPrev1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MovePositionPrev1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MovePositionPrev1.Location = New System.Drawing.Point(105, 119)
        Me.txtKey_MovePositionPrev1.Name = "txtKey_MovePositionPrev1"
        Me.txtKey_MovePositionPrev1.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MovePositionPrev1.TabIndex = 5
        Me.txtKey_MovePositionPrev1.Text = My.MySettings.Default.frmSetting_txtKey_MovePositionPrev1_Text
        '
        'txtKey_MovePositionPrev2
        '
        Me.txtKey_MovePositionPrev2.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MovePositionPrev2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MovePositionPrev2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MovePositionPrev2.Location = New System.Drawing.Point(105, 140)
        Me.txtKey_MovePositionPrev2.Name = "txtKey_MovePositionPrev2"
        Me.txtKey_MovePositionPrev2.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MovePositionPrev2.TabIndex = 8
        Me.txtKey_MovePositionPrev2.Text = My.MySettings.Default.frmSetting_txtKey_MovePositionPrev2_Text
        '
        'txtKey_RepeatB
        '
        Me.txtKey_RepeatB.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_RepeatB.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_RepeatB_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_RepeatB.Location = New System.Drawing.Point(214, 203)
        Me.txtKey_RepeatB.Name = "txtKey_RepeatB"
        Me.txtKey_RepeatB.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_RepeatB.TabIndex = 15
        Me.txtKey_RepeatB.Text = My.MySettings.Default.frmSetting_txtKey_RepeatB_Text
        '
        'txtKey_VolumeDown
        '
        Me.txtKey_VolumeDown.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_VolumeDown.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_VolumeDown_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_VolumeDown.Location = New System.Drawing.Point(105, 161)
        Me.txtKey_VolumeDown.Name = "txtKey_VolumeDown"
        Me.txtKey_VolumeDown.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_VolumeDown.TabIndex = 10
        Me.txtKey_VolumeDown.Text = My.MySettings.Default.frmSetting_txtKey_VolumeDown_Text
        '
        'txtKey_End
        '
        Me.txtKey_End.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKey_End.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_End.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_End_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_End.Location = New System.Drawing.Point(106, 373)
        Me.txtKey_End.Name = "txtKey_End"
        Me.txtKey_End.Size = New System.Drawing.Size(211, 19)
        Me.txtKey_End.TabIndex = 29
        Me.txtKey_End.Text = My.MySettings.Default.frmSetting_txtKey_End_Text
        '
        'txtKey_MovePositionNext2
        '
        Me.txtKey_MovePositionNext2.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MovePositionNext2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MovePositionNext2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MovePositionNext2.Location = New System.Drawing.Point(214, 140)
        Me.txtKey_MovePositionNext2.Name = "txtKey_MovePositionNext2"
        Me.txtKey_MovePositionNext2.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MovePositionNext2.TabIndex = 9
        Me.txtKey_MovePositionNext2.Text = My.MySettings.Default.frmSetting_txtKey_MovePositionNext2_Text
        '
        'txtKey_MoveTrackNext
        '
        Me.txtKey_MoveTrackNext.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MoveTrackNext.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MoveTrackNext_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MoveTrackNext.Location = New System.Drawing.Point(214, 98)
        Me.txtKey_MoveTrackNext.Name = "txtKey_MoveTrackNext"
        Me.txtKey_MoveTrackNext.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MoveTrackNext.TabIndex = 3
        Me.txtKey_MoveTrackNext.Text = My.MySettings.Default.frmSetting_txtKey_MoveTrackNext_Text
        '
        'txtKey_MovePositionNext1
        '
        Me.txtKey_MovePositionNext1.BackColor = System.Drawing.SystemColors.Control
        Me.txtKey_MovePositionNext1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtKey_MovePositionNext1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKey_MovePositionNext1.Location = New System.Drawing.Point(214, 119)
        Me.txtKey_MovePositionNext1.Name = "txtKey_MovePositionNext1"
        Me.txtKey_MovePositionNext1.Size = New System.Drawing.Size(102, 19)
        Me.txtKey_MovePositionNext1.TabIndex = 6
        Me.txtKey_MovePositionNext1.Text = My.MySettings.Default.frmSetting_txtKey_MovePositionNext1_Text
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 249)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(102, 12)
        Me.Label37.TabIndex = 28
        Me.Label37.Text = "最新の情報に更新："
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 270)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 12)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "外部プログラム起動："
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 185)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 12)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "シャッフル／リピート："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 12)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "コントローラを終了："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(47, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "秒間移動："
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(44, 227)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 12)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "レート設定："
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(2, 314)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 12)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "スリープタイマー表示："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "秒間移動："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(33, 206)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 12)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "AB間リピート："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "曲移動："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "音量調整："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 335)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "設定画面表示："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 356)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "コントローラを閉じる："
        '
        'txtMovePositionSecond1
        '
        Me.txtMovePositionSecond1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtMovePositionSecond1_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMovePositionSecond1.Location = New System.Drawing.Point(7, 96)
        Me.txtMovePositionSecond1.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtMovePositionSecond1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMovePositionSecond1.Name = "txtMovePositionSecond1"
        Me.txtMovePositionSecond1.Size = New System.Drawing.Size(39, 19)
        Me.txtMovePositionSecond1.TabIndex = 1
        Me.txtMovePositionSecond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovePositionSecond1.Value = My.MySettings.Default.frmSetting_txtMovePositionSecond1_Value
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "再生/一時停止："
        '
        'txtMovePositionSecond2
        '
        Me.txtMovePositionSecond2.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtMovePositionSecond2_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMovePositionSecond2.Location = New System.Drawing.Point(7, 117)
        Me.txtMovePositionSecond2.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtMovePositionSecond2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMovePositionSecond2.Name = "txtMovePositionSecond2"
        Me.txtMovePositionSecond2.Size = New System.Drawing.Size(39, 19)
        Me.txtMovePositionSecond2.TabIndex = 4
        Me.txtMovePositionSecond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovePositionSecond2.Value = My.MySettings.Default.frmSetting_txtMovePositionSecond2_Value
        '
        'txtVolumeChangeValue
        '
        Me.txtVolumeChangeValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtVolumeChangeValue_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtVolumeChangeValue.Location = New System.Drawing.Point(7, 138)
        Me.txtVolumeChangeValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtVolumeChangeValue.Name = "txtVolumeChangeValue"
        Me.txtVolumeChangeValue.Size = New System.Drawing.Size(39, 19)
        Me.txtVolumeChangeValue.TabIndex = 7
        Me.txtVolumeChangeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVolumeChangeValue.Value = My.MySettings.Default.frmSetting_txtVolumeChangeValue_Value
        '
        'tabETC
        '
        Me.tabETC.BackColor = System.Drawing.SystemColors.Control
        Me.tabETC.Controls.Add(Me.GroupBox14)
        Me.tabETC.Controls.Add(Me.grpForWin7)
        Me.tabETC.Controls.Add(Me.GroupBox10)
        Me.tabETC.Controls.Add(Me.GroupBox8)
        Me.tabETC.Controls.Add(Me.GroupBox5)
        Me.tabETC.Location = New System.Drawing.Point(4, 22)
        Me.tabETC.Name = "tabETC"
        Me.tabETC.Padding = New System.Windows.Forms.Padding(3)
        Me.tabETC.Size = New System.Drawing.Size(352, 372)
        Me.tabETC.TabIndex = 4
        Me.tabETC.Text = "その他"
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.lnkURL_LyricsMaster)
        Me.GroupBox14.Controls.Add(Me.Label38)
        Me.GroupBox14.Controls.Add(Me.txtExternalProgramPath2)
        Me.GroupBox14.Controls.Add(Me.btnExternalProgramPath2)
        Me.GroupBox14.Controls.Add(Me.Label35)
        Me.GroupBox14.Controls.Add(Me.txtExternalProgramPath1)
        Me.GroupBox14.Controls.Add(Me.Label34)
        Me.GroupBox14.Controls.Add(Me.btnExternalProgramPath1)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(340, 85)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "外部プログラムの起動"
        '
        'lnkURL_LyricsMaster
        '
        Me.lnkURL_LyricsMaster.AutoSize = True
        Me.lnkURL_LyricsMaster.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lnkURL_LyricsMaster.Location = New System.Drawing.Point(245, 67)
        Me.lnkURL_LyricsMaster.Name = "lnkURL_LyricsMaster"
        Me.lnkURL_LyricsMaster.Size = New System.Drawing.Size(60, 11)
        Me.lnkURL_LyricsMaster.TabIndex = 4
        Me.lnkURL_LyricsMaster.TabStop = True
        Me.lnkURL_LyricsMaster.Text = "詳細はこちら"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(15, 67)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(228, 11)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "※歌詞検索ソフト「Lyrics Master」と連携できます。"
        '
        'txtExternalProgramPath2
        '
        Me.txtExternalProgramPath2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtExternalProgramPath2_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExternalProgramPath2.Location = New System.Drawing.Point(90, 41)
        Me.txtExternalProgramPath2.Name = "txtExternalProgramPath2"
        Me.txtExternalProgramPath2.Size = New System.Drawing.Size(202, 19)
        Me.txtExternalProgramPath2.TabIndex = 2
        Me.txtExternalProgramPath2.Text = My.MySettings.Default.frmSetting_txtExternalProgramPath2_Text
        '
        'btnExternalProgramPath2
        '
        Me.btnExternalProgramPath2.Location = New System.Drawing.Point(292, 41)
        Me.btnExternalProgramPath2.Name = "btnExternalProgramPath2"
        Me.btnExternalProgramPath2.Size = New System.Drawing.Size(39, 19)
        Me.btnExternalProgramPath2.TabIndex = 3
        Me.btnExternalProgramPath2.Text = "参照"
        Me.btnExternalProgramPath2.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 44)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(86, 12)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "外部プログラム2："
        '
        'txtExternalProgramPath1
        '
        Me.txtExternalProgramPath1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_txtExternalProgramPath1_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExternalProgramPath1.Location = New System.Drawing.Point(90, 16)
        Me.txtExternalProgramPath1.Name = "txtExternalProgramPath1"
        Me.txtExternalProgramPath1.Size = New System.Drawing.Size(202, 19)
        Me.txtExternalProgramPath1.TabIndex = 0
        Me.txtExternalProgramPath1.Text = My.MySettings.Default.frmSetting_txtExternalProgramPath1_Text
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 12)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "外部プログラム1："
        '
        'btnExternalProgramPath1
        '
        Me.btnExternalProgramPath1.Location = New System.Drawing.Point(292, 16)
        Me.btnExternalProgramPath1.Name = "btnExternalProgramPath1"
        Me.btnExternalProgramPath1.Size = New System.Drawing.Size(39, 19)
        Me.btnExternalProgramPath1.TabIndex = 1
        Me.btnExternalProgramPath1.Text = "参照"
        Me.btnExternalProgramPath1.UseVisualStyleBackColor = True
        '
        'grpForWin7
        '
        Me.grpForWin7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpForWin7.Controls.Add(Me.chkShowTaskbarProgressState)
        Me.grpForWin7.Controls.Add(Me.GroupBox13)
        Me.grpForWin7.Location = New System.Drawing.Point(6, 150)
        Me.grpForWin7.Name = "grpForWin7"
        Me.grpForWin7.Size = New System.Drawing.Size(340, 73)
        Me.grpForWin7.TabIndex = 2
        Me.grpForWin7.TabStop = False
        Me.grpForWin7.Text = "Windows7独自の機能"
        '
        'chkShowTaskbarProgressState
        '
        Me.chkShowTaskbarProgressState.AutoSize = True
        Me.chkShowTaskbarProgressState.Checked = My.MySettings.Default.frmSetting_chkShowTaskbarProgressState_Checked
        Me.chkShowTaskbarProgressState.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowTaskbarProgressState.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "frmSetting_chkShowTaskbarProgressState_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowTaskbarProgressState.Location = New System.Drawing.Point(12, 18)
        Me.chkShowTaskbarProgressState.Name = "chkShowTaskbarProgressState"
        Me.chkShowTaskbarProgressState.Size = New System.Drawing.Size(202, 16)
        Me.chkShowTaskbarProgressState.TabIndex = 0
        Me.chkShowTaskbarProgressState.Text = "タスクバーウィンドウに再生位置を表示"
        Me.chkShowTaskbarProgressState.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label32)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Controls.Add(Me.cboTaskbarProgressStateColor1)
        Me.GroupBox13.Controls.Add(Me.cboTaskbarProgressStateColor2)
        Me.GroupBox13.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "frmSetting_chkShowTaskbarProgressState_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GroupBox13.Enabled = My.MySettings.Default.frmSetting_chkShowTaskbarProgressState_Checked
        Me.GroupBox13.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(325, 43)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 12)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "再生中の色："
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(172, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(69, 12)
        Me.Label33.TabIndex = 27
        Me.Label33.Text = "停止中の色："
        '
        'cboTaskbarProgressStateColor1
        '
        Me.cboTaskbarProgressStateColor1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskbarProgressStateColor1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskbarProgressStateColor1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskbarProgressStateColor1.FormattingEnabled = True
        Me.cboTaskbarProgressStateColor1.Items.AddRange(New Object() {"緑色", "黄色", "赤色"})
        Me.cboTaskbarProgressStateColor1.Location = New System.Drawing.Point(88, 15)
        Me.cboTaskbarProgressStateColor1.Name = "cboTaskbarProgressStateColor1"
        Me.cboTaskbarProgressStateColor1.Size = New System.Drawing.Size(62, 20)
        Me.cboTaskbarProgressStateColor1.TabIndex = 0
        Me.cboTaskbarProgressStateColor1.Text = My.MySettings.Default.frmSetting_cboTaskbarProgressStateColor1
        '
        'cboTaskbarProgressStateColor2
        '
        Me.cboTaskbarProgressStateColor2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "frmSetting_cboTaskbarProgressStateColor2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboTaskbarProgressStateColor2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskbarProgressStateColor2.FormattingEnabled = True
        Me.cboTaskbarProgressStateColor2.Items.AddRange(New Object() {"緑色", "黄色", "赤色"})
        Me.cboTaskbarProgressStateColor2.Location = New System.Drawing.Point(241, 15)
        Me.cboTaskbarProgressStateColor2.Name = "cboTaskbarProgressStateColor2"
        Me.cboTaskbarProgressStateColor2.Size = New System.Drawing.Size(62, 20)
        Me.cboTaskbarProgressStateColor2.TabIndex = 1
        Me.cboTaskbarProgressStateColor2.Text = My.MySettings.Default.frmSetting_cboTaskbarProgressStateColor2
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.txtTimerForWatchITunesInterval)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 97)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(340, 47)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "表示の更新間隔"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(124, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(127, 22)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "※マシンパワーが低い場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　長めに設定してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(68, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 12)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "ミリ秒ごと"
        '
        'txtTimerForWatchITunesInterval
        '
        Me.txtTimerForWatchITunesInterval.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "frmSetting_txtTimerForWatchITunesInterval_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTimerForWatchITunesInterval.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtTimerForWatchITunesInterval.Location = New System.Drawing.Point(16, 18)
        Me.txtTimerForWatchITunesInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtTimerForWatchITunesInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtTimerForWatchITunesInterval.Name = "txtTimerForWatchITunesInterval"
        Me.txtTimerForWatchITunesInterval.Size = New System.Drawing.Size(51, 19)
        Me.txtTimerForWatchITunesInterval.TabIndex = 0
        Me.txtTimerForWatchITunesInterval.Value = My.MySettings.Default.frmSetting_txtTimerForWatchITunesInterval_Value
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.btnUpgrade)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 229)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(340, 47)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "前バージョンの設定読み込み"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(124, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 22)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "※バージョンが変わった場合に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　使用して下さい。"
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Location = New System.Drawing.Point(12, 16)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(106, 25)
        Me.btnUpgrade.TabIndex = 0
        Me.btnUpgrade.Text = "読み込み"
        Me.btnUpgrade.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.btnDeleteUserConfig)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 282)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(340, 62)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "設定フォルダの削除"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(124, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 22)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "※手動でアンインストールしたり、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　 設定を初期化したい時に使用して下さい。"
        '
        'btnDeleteUserConfig
        '
        Me.btnDeleteUserConfig.Location = New System.Drawing.Point(12, 16)
        Me.btnDeleteUserConfig.Name = "btnDeleteUserConfig"
        Me.btnDeleteUserConfig.Size = New System.Drawing.Size(106, 37)
        Me.btnDeleteUserConfig.TabIndex = 0
        Me.btnDeleteUserConfig.Text = "設定フォルダを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除し終了"
        Me.btnDeleteUserConfig.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 402)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(363, 35)
        Me.FlowLayoutPanel1.TabIndex = 18
        '
        'btnCancel
        '
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(278, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 26)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = " キャンセル"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(190, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(82, 26)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = " OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 443)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.TopMost = True
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtTrackListNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrackListPrev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabAction.ResumeLayout(False)
        Me.tabAction.PerformLayout()
        Me.grpShowInTaskTray.ResumeLayout(False)
        Me.grpShowInTaskTray.PerformLayout()
        Me.tabShow1.ResumeLayout(False)
        Me.tabShow1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.barOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabShow2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.txtScrollTitleNmWaitSec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.dgvTrackInfoFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKeys.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpKeys.ResumeLayout(False)
        Me.grpKeys.PerformLayout()
        CType(Me.txtMovePositionSecond1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMovePositionSecond2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeChangeValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabETC.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.grpForWin7.ResumeLayout(False)
        Me.grpForWin7.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.txtTimerForWatchITunesInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
