' Event handlers for a settings dialog that edits My.Settings and the main form's toolbar. Load
' fills the controls from My.Settings and builds lstShowButtons from frmMain.ToolStrip1, keeping
' each real ToolStripItem in the list item's Tag. Most editing handlers write to My.Settings as
' soon as a control changes. btnOK_Click later rebuilds the toolbar from that list's order, check
' marks and right-alignment marker, then saves it. FormClosing reloads settings for every result
' except OK, so Load must run first: both the Tag links and the Save at the end of Load are needed
' before edits can be kept or thrown away.
Imports System.Text.RegularExpressions
Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    '=========================================================================
    ' フォームイベント 
    '=========================================================================
    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combo indices 0 to 4 map to fixed GradientMode values, and
        ' cboPositionGradientStyle_SelectedIndexChanged uses the same mapping in reverse, so the
        ' two tables must change together; any other stored value leaves SelectedIndex unchanged.
        With cboPositionGradientStyle
            Select Case My.Settings.frmMain_barPosition_GradientStyle
                Case Framework.Controls.GradientMode.接触点を中心とした放射
                    .SelectedIndex = 0
                Case Framework.Controls.GradientMode.逆対角線
                    .SelectedIndex = 1
                Case Framework.Controls.GradientMode.垂直
                    .SelectedIndex = 2
                Case Framework.Controls.GradientMode.水平
                    .SelectedIndex = 3
                Case Framework.Controls.GradientMode.対角線
                    .SelectedIndex = 4
            End Select
        End With
        ' The three-state box encodes three border styles: Checked is Fixed3D, Indeterminate is
        ' FixedSingle, and anything else (None) is Unchecked.
        ' chkLyricsBorderStyle_CheckStateChanged maps them back.
        With chkLyricsBorderStyle
            Select Case My.Settings.frmMain_txtLyrics_BorderStyle
                Case System.Windows.Forms.BorderStyle.Fixed3D
                    .CheckState = CheckState.Checked
                Case System.Windows.Forms.BorderStyle.FixedSingle
                    .CheckState = CheckState.Indeterminate
                Case Else
                    .CheckState = CheckState.Unchecked
            End Select
        End With
        '-----------------------------------------------------------------------------
        'ボタン設定用 ImageList
        '-----------------------------------------------------------------------------
        Dim imgList As New ImageList()
        With imgList
            ' The right-alignment marker row gets a blank bitmap of the list's image size, so it
            ' has an image of the same size as the button rows.
            .Images.Add(SHOW_BUTTONS_RIGHT, New Bitmap(.ImageSize.Width, .ImageSize.Height))
            .Images.Add(SHOW_BUTTONS_SEPARATOR, My.Resources.bullet_toggle_minus)
        End With
        '-----------------------------------------------------------------------------
        'ボタン設定
        '-----------------------------------------------------------------------------
        With lstShowButtons
            ' Reordering by drag is done by the ItemDrag, DragEnter, DragOver, DragLeave and
            ' DragDrop handlers below.
            .AllowDrop = True

            ' Keeps the selection visible while focus is on the move-up and move-down buttons.
            .HideSelection = False
            .Items.Clear()
            .SmallImageList = imgList
            'Mono は Insert の度に並べ替え、その間の Index は前の配置の位置を返すので、並べ替えを使わない（Insert した順に並ぶ）
            If Type.GetType("Mono.Runtime") Is Nothing Then .ListViewItemSorter = New ListViewIndexComparer
        End With
        ' The marker row splits the list in two: rows above it become left-aligned buttons and
        ' rows below it become right-aligned buttons when btnOK_Click rebuilds the toolbar.
        Dim cRightSeparator = lstShowButtons.Items.Add(SHOW_BUTTONS_RIGHT, SHOW_BUTTONS_RIGHT)
        For Each tsi As ToolStripItem In frmMain.ToolStrip1.Items
            Select Case tsi.Name
                ' This item never gets a row, so btnOK_Click, which clears the toolbar and
                ' re-inserts only listed items, never puts it back.
                Case "mnuArtistList"
                    '除外
                    Continue For
                Case Else
                    Dim strText As String = tsi.Text
                    Dim strKey As String = tsi.Name
                    ' All separators share the separator text and image key, and only lvi.Name
                    ' tells them apart.
                    If TypeOf (tsi) Is ToolStripSeparator Then
                        strText = SHOW_BUTTONS_SEPARATOR
                        strKey = SHOW_BUTTONS_SEPARATOR
                    Else
                        ' Registers the button image under the item's name, which is the key that
                        ' the Insert call below uses.
                        imgList.Images.Add(tsi.Name, tsi.Image)
                    End If
                    ' The marker index is read again on each pass because left items are inserted
                    ' just before the marker and push it down. Right items go in just after the
                    ' marker, which reverses their order: toolbar R1, R2 becomes list M, R2, R1.
                    ' btnOK_Click reverses them again, so the round trip keeps the collection
                    ' order.
                    Dim intInsertIdx As Integer = cRightSeparator.Index
                    If tsi.Alignment = ToolStripItemAlignment.Right Then
                        intInsertIdx += 1
                    End If
                    Dim lvi = lstShowButtons.Items.Insert(intInsertIdx, strText, strKey)
                    lvi.Name = tsi.Name
                    lvi.Tag = tsi
                    ' A checked row means the button is shown on the bar. An unchecked row matches
                    ' Overflow = Always, which btnOK_Click writes back.
                    lvi.Checked = (tsi.Overflow <> System.Windows.Forms.ToolStripItemOverflow.Always)
            End Select
        Next
        '-----------------------------------------------------------------------------
        'トラック情報書式
        '-----------------------------------------------------------------------------
        With dgvTrackInfoFormat.Rows
            ' Each row holds a description and a token; dgvTrackInfoFormat_CellClick copies the
            ' token cell (colString) to the clipboard.
            .Clear()
            .Add({"アーティスト名", "[Artist]"})
            .Add({"アルバム名", "[Album]"})
            .Add({"曲名", "[Name]"})
            .Add({"プレイリスト名", "[PlayList]"})
            .Add({"プレイリスト内の曲順番号", "[No]"})
            .Add({"プレイリスト内の曲数", "[Count]"})
            .Add({"アルバム内の曲順番号", "[TrackNo]"})
            .Add({"アルバム内の曲数", "[TrackCount]"})
            .Add({"ディスク番号", "[DiscNo]"})
            .Add({"ディスク数", "[DiscCount]"})
            .Add({"ジャンル名", "[Genre]"})
            .Add({"時間", "[Time]"})
            .Add({"レート(数値形式)", "[Rating]"})
            .Add({"レート(★★★形式)", "[Rating1]"})
            .Add({"レート(★★★☆☆形式)", "[Rating2]"})
        End With

        '-----------------------------------------------------------------------------
        'キー設定イベント
        '-----------------------------------------------------------------------------
        For Each ctrl As Control In grpKeys.Controls
            ' Only controls whose names start with "txtKey_" are treated as key boxes, and
            ' DirectCast requires each of them to be a TextBox.
            If ctrl.Name.StartsWith("txtKey_") Then
                With DirectCast(ctrl, TextBox)
                    ' These handlers are attached here at run time, not with Handles, so they
                    ' apply to every key box in grpKeys without listing each one.
                    AddHandler .KeyPress, AddressOf txtKey_KeyPress
                    AddHandler .KeyDown, AddressOf txtKey_KeyDown
                    AddHandler .KeyUp, AddressOf txtKey_KeyUp
                    AddHandler .Leave, AddressOf txtKey_Leave
                    AddHandler .MouseDoubleClick, AddressOf txtKey_MouseDoubleClick
                    AddHandler .TextChanged, AddressOf txtKey_TextChanged
                End With
                ' Seeds each box's tooltip with its loaded text; passing Nothing for e works
                ' because txtKey_TextChanged does not read it.
                txtKey_TextChanged(ctrl, Nothing)
            End If
        Next

        ' The tooltip example is built from the saved next-track shortcut with the Win flag forced
        ' on, and it is skipped when no shortcut is set.
        Dim strNextKey As String = My.Settings.frmSetting_txtKey_MoveTrackNext_Text
        If strNextKey <> "" Then
            Dim ks As MyKey.KeyState = MyKey.GetState(strNextKey) : ks.Win = True
            ToolTip1.SetToolTip(chkGlobalHotKeyWithWinKey, "例えば、画面にフォーカスが無い時に次の曲に移動するには、" & vbNewLine & MyKey.GetString(ks) & "を押下します。")
        End If

        '-----------------------------------------------------------------------------
        'Windows7系OS以外ではタスクナーの設定は無効
        '-----------------------------------------------------------------------------
        grpForWin7.Enabled = Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.IsPlatformSupported

        '-----------------------------------------------------------------------------
        'システム設定の保存(ウィンドウ位置など)
        '-----------------------------------------------------------------------------
        My.Settings.Save()
    End Sub

    'フォームクロース時のイベント
    Private Sub frmSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When Application.Exit causes the close, as btnDeleteUserConfig_Click does, settings are
        ' neither reloaded nor otherwise touched.
        If e.CloseReason = CloseReason.ApplicationExitCall Then
            Exit Sub
        End If
        ' Handlers on this form change My.Settings at once, so any result other than OK (Cancel,
        ' Retry, or closing from the title bar) reloads the values saved at the end of Load and
        ' throws the edits away.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            My.Settings.Reload()
        End If
        Exit Sub
    End Sub


    '=========================================================================
    ' ボタンイベント
    '=========================================================================
    ' OK
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '-----------------------------------------------------------------------------
        'ボタン設定
        '-----------------------------------------------------------------------------

        frmMain.ToolStrip1_Init(False)

        With frmMain.ToolStrip1
            ' These three name lists are joined with commas into settings after the toolbar
            ' rebuild.
            Dim lstOverflow_Always As New List(Of String) 'オーバーフローメニューへ移動するコマンド名の一覧
            Dim lstOverflow_Never As New List(Of String) 'オーバーフローさせないコマンド名の一覧
            Dim lstRight As New List(Of String) '右寄せにするコマンド名の一覧

            ' The toolbar is rebuilt only from the list's order. The items inserted are the same
            ' ToolStripItem objects that Load stored in each row's Tag.
            .Items.Clear()
            ' Alignment switches to Right once the marker row is passed, and every later row is
            ' then treated as right-aligned.
            Dim tia As ToolStripItemAlignment = ToolStripItemAlignment.Left
            ' Holds -1 until the marker is reached, then the number of left items, which is where
            ' checked right items are inserted.
            Dim intToolStrip_Right_Start = -1 '右寄せのボタン開始位置 (-1の場合は追加が無いので処理無し)
            For Each lvi As ListViewItem In lstShowButtons.Items
                If lvi.Text = SHOW_BUTTONS_RIGHT Then
                    tia = ToolStripItemAlignment.Right
                    intToolStrip_Right_Start = .Items.Count
                Else
                    Dim intInsertIdx As Integer = .Items.Count 'レコードの挿入位置(左寄せの場合は最後に追加)
                    Dim tio As ToolStripItemOverflow = ToolStripItemOverflow.AsNeeded
                    ' Unchecked rows overflow always on either side and are appended at the
                    ' current end of the toolbar.
                    If Not lvi.Checked Then
                        tio = ToolStripItemOverflow.Always
                        lstOverflow_Always.Add(lvi.Name)
                    ElseIf tia = ToolStripItemAlignment.Right Then
                        tio = ToolStripItemOverflow.Never
                        lstOverflow_Never.Add(lvi.Name)
                        lstRight.Add(lvi.Name)
                        '右寄せはボタンの並び順は確定している為、開始位置に追加してして行く
                        intInsertIdx = intToolStrip_Right_Start
                    End If
                    Dim tsi As ToolStripItem = DirectCast(lvi.Tag, ToolStripItem)
                    tsi.Alignment = tia
                    tsi.Overflow = tio
                    ' Every rebuilt button is forced to show its image only.
                    tsi.DisplayStyle = ToolStripItemDisplayStyle.Image
                    .Items.Insert(intInsertIdx, tsi)
                End If
            Next
            ' ToolStripManager.SaveSettings runs while frmMain is visible. A hidden main form is
            ' shown only for that call and hidden again afterwards.
            Dim isTempShowFrmMain As Boolean = False
            If Not frmMain.Visible Then
                isTempShowFrmMain = True
                frmMain.Show()
            End If
            ToolStripManager.SaveSettings(frmMain)
            If isTempShowFrmMain Then
                frmMain.Hide()
            End If
            ' Joining an empty list stores an empty string for that setting.
            My.Settings.frmMain_ToolStrip1_Overflow_Always_Items = Join(lstOverflow_Always.ToArray, ",")
            My.Settings.frmMain_ToolStrip1_Overflow_Never_Items = Join(lstOverflow_Never.ToArray, ",")
            My.Settings.frmMain_ToolStrip1_Alignment_Right_Items = Join(lstRight.ToArray, ",")
        End With

        frmMain.ToolStrip1_Init(True)

        ' The OK result makes FormClosing keep the edited settings instead of reloading them.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ' キャンセル
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A non-OK result makes FormClosing call My.Settings.Reload, which discards the edits made
        ' in this dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '外部プログラム設定1
    Private Sub btnExternalProgramPath1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExternalProgramPath1.Click
        ' Both external-program buttons use the same helper and differ only in the target text
        ' box.
        MyForm.Dialog_SetFilePath(txtExternalProgramPath1.Text, "exe", Me)
    End Sub
    '外部プログラム設定2
    Private Sub btnExternalProgramPath2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExternalProgramPath2.Click
        MyForm.Dialog_SetFilePath(txtExternalProgramPath2.Text, "exe", Me)
    End Sub
    '歌詞表示欄フォント設定ボタン
    Private Sub btnLyricsFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLyricsFont.Click
        ' These dialog helpers receive My.Settings properties directly. Any change made through
        ' them is undone by FormClosing's Reload unless the dialog ends with OK.
        MyForm.Dialog_SetFont(My.Settings.frmMain_txtLyrics_Font, My.Settings.frmMain_txtLyrics_ForeColor, Me)
    End Sub
    'フォント設定ボタン
    Private Sub btnFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFont.Click
        MyForm.Dialog_SetFont(My.Settings.frmMain_Font, My.Settings.frmMain_ForeColor, Me)
    End Sub
    'フォント背景色設定ボタン
    Private Sub btnLyricsBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLyricsBackColor.Click
        MyForm.Dialog_SetColor(My.Settings.frmMain_txtLyrics_BackColor, Me)
    End Sub
    '背景色設定ボタン
    Private Sub btnBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackColor.Click
        MyForm.Dialog_SetColor(My.Settings.frmMain_BackColor, Me)
    End Sub
    '再生時間色 - 背景色
    Private Sub btnPositionColorBackGround_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPositionColorBackGround.Click
        MyForm.Dialog_SetColor(My.Settings.frmMain_barPosition_ColorBackGround, Me)
    End Sub
    '再生時間色 - 枠線色
    Private Sub btnPositionColorBarBorder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPositionColorBarBorder.Click
        MyForm.Dialog_SetColor(My.Settings.frmMain_barPosition_ColorBarBorder, Me)
    End Sub
    '再生時間色 - バー色
    Private Sub btnPositionColorBarCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPositionColorBarCenter.Click
        MyForm.Dialog_SetColor(My.Settings.frmMain_barPosition_ColorBarCenter, Me)
    End Sub
    'アップデートボタン
    Private Sub btnUpgrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        Try
            ' Any answer other than Ok leaves settings untouched.
            If MyCommon.ShowMsg(Me, "前バージョンの設定を読み込んでもよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "確認") <> MsgBoxResult.Ok Then
                Exit Sub
            End If
            '最初の更新時はリビジョン番号が抜けてしまっているので、直近の最大バージョンの設定をコピーする
            If My.Settings.GetPreviousVersion("frmMain_Location") Is Nothing Then '一度も保存されてなければnull
                ' If there is no previous-version value, the code looks through sibling settings
                ' folders for an earlier user.config before calling Upgrade.
                Dim intPos As Integer
                With My.Computer.FileSystem
                    Dim strConfigPath As String = GetUserConfigPath()
                    Dim strCurPath As String = .GetParentPath(strConfigPath)
                    Dim strCurVersion As String = .GetName(strCurPath)
                    strCurPath = .GetParentPath(strCurPath)
                    Dim strCurFolder As String = .GetName(strCurPath)

                    Dim strMaxRevisionPath As String = ""
                    Dim strMaxRevision As String = "0.0.0.0" 'アップデートされるので、最低でも今回のバージョンより低い必要あり
                    ' Sibling folders are matched by the current folder name up to and including
                    ' its first underscore. With no underscore, intPos is 0, the search is
                    ' skipped, and the "not found" message follows.
                    intPos = InStr(strCurFolder, "_")
                    If intPos > 0 Then
                        For Each folCur As String In .GetDirectories(.GetParentPath(strCurPath), FileIO.SearchOption.SearchTopLevelOnly, strCurFolder.Substring(0, intPos) & "*")
                            ' The current application folder is skipped; only sibling folders are
                            ' searched.
                            If .GetName(folCur) <> strCurFolder Then
                                For Each strRevPath As String In .GetDirectories(folCur, FileIO.SearchOption.SearchTopLevelOnly, "*")
                                    Dim strRevFolder As String = .GetName(strRevPath)
                                    If (Regex.IsMatch(strRevFolder, "^\d+[.]\d+[.]\d+[.]\d+$")) _
                                    AndAlso New Version(strRevFolder) <= New Version(strCurVersion) _
                                    AndAlso New Version(strMaxRevision) < New Version(strRevFolder) _
                                    AndAlso .FileExists(.CombinePath(strRevPath, "user.config")) _
                                    Then
                                        strMaxRevision = strRevFolder
                                        strMaxRevisionPath = strRevPath
                                    End If
                                Next
                            End If
                        Next
                    End If
                    If strMaxRevisionPath = "" Then
                        MyCommon.ShowMsg(Me, "前バージョンの設定ファイルがありません。", MsgBoxStyle.Exclamation, Nothing)
                        Exit Sub
                    End If
                    ' Copies the chosen version folder into the current application folder,
                    ' overwriting any files already there, so that folder is used in the steps
                    ' that follow.
                    .CopyDirectory(strMaxRevisionPath, .CombinePath(strCurPath, .GetName(strMaxRevisionPath)), True)
                    ' If the found version equals the current one, the copied user.config is the
                    ' current file itself, so Reload picks it up. Exit Try skips Upgrade but still
                    ' ends with Retry.
                    If strMaxRevision = strCurVersion Then
                        '同じバージョンは設定アップグレード不要
                        My.Settings.Reload()
                        Exit Try
                    End If
                End With
            End If
            My.Settings.Upgrade()
        Catch ex As Exception
            ' On any error the dialog stays open and the result is not set to Retry.
            MyCommon.ShowMsg(Me, "前バージョンの設定読み込みに失敗しました。" & vbNewLine & vbNewLine & "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "実行時エラー")
            Exit Sub
        End Try
        ' Retry tells the caller that settings were loaded from an earlier version; FormClosing
        ' still reloads because the result is not OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub


    '=========================================================================
    ' 表示タブ
    '=========================================================================
    '透過度
    Private Sub barOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles barOpacity.Scroll
        ' Previews opacity on the main form at once, scaled from the bar value (80 gives 0.8).
        ' FormClosing's Reload does not change frmMain.Opacity itself.
        frmMain.Opacity = barOpacity.Value / 100
    End Sub

    '再生時間色 - グラデーションスタイル
    Private Sub cboPositionGradientStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPositionGradientStyle.SelectedIndexChanged
        ' These indices mirror the mapping in frmSetting_Load.
        Select Case cboPositionGradientStyle.SelectedIndex
            Case 0
                My.Settings.frmMain_barPosition_GradientStyle = Framework.Controls.GradientMode.接触点を中心とした放射
            Case 1
                My.Settings.frmMain_barPosition_GradientStyle = Framework.Controls.GradientMode.逆対角線
            Case 2
                My.Settings.frmMain_barPosition_GradientStyle = Framework.Controls.GradientMode.垂直
            Case 3
                My.Settings.frmMain_barPosition_GradientStyle = Framework.Controls.GradientMode.水平
            Case 4
                My.Settings.frmMain_barPosition_GradientStyle = Framework.Controls.GradientMode.対角線
        End Select
    End Sub

    '歌詞表示欄枠線
    Private Sub chkLyricsBorderStyle_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLyricsBorderStyle.CheckStateChanged
        ' None is the default, which covers the Unchecked state.
        Dim bsTmp As BorderStyle = BorderStyle.None
        Select Case chkLyricsBorderStyle.CheckState
            Case CheckState.Checked
                bsTmp = BorderStyle.Fixed3D
            Case CheckState.Indeterminate
                bsTmp = BorderStyle.FixedSingle
        End Select
        My.Settings.frmMain_txtLyrics_BorderStyle = bsTmp
    End Sub

    'ドロップダウンリストの選択（Mono は選択が変わっても TextChanged を出さないので、Text のバインドをここで書き戻す）
    Private Sub cboDropDownList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cboArtWorkPosition.SelectedIndexChanged, cboArtWorkSize.SelectedIndexChanged, _
    cboTaskTrayOnClickLeft1.SelectedIndexChanged, cboTaskTrayOnDoubleClick.SelectedIndexChanged, _
    cboTaskTrayOnClickMiddle1.SelectedIndexChanged, cboTaskTrayOnClickMiddle2.SelectedIndexChanged, _
    cboTaskbarProgressStateColor1.SelectedIndexChanged, cboTaskbarProgressStateColor2.SelectedIndexChanged
        ' Every combo listed in Handles must have a "Text" binding, or DataBindings("Text")
        ' returns Nothing and the call throws.
        DirectCast(sender, ComboBox).DataBindings("Text").WriteValue()
    End Sub
    '=========================================================================
    ' キー設定タブ
    '=========================================================================
    Private Sub txtKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Typed characters are swallowed, so the box only ever shows the text that KeyDown sets.
        e.Handled = True
    End Sub
    Private Sub txtKey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The whole text is replaced with the pressed key plus its Ctrl, Shift and Alt modifiers;
        ' Win is always passed as False here.
        DirectCast(sender, TextBox).Text = MyKey.GetString(MyKey.GetState(e.KeyCode, e.Control, e.Shift, e.Alt, False))
        e.Handled = True
    End Sub
    Private Sub txtKey_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        With DirectCast(sender, TextBox)
            ' On key release, text ending in "+" is treated as an incomplete combination and
            ' cleared.
            If Strings.Right(.Text, 1) = "+" Then
                .Text = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets the text colour, then clears the first other key box holding the same text, so one
    ''' shortcut is not left on two boxes. Only one duplicate is cleared because of Exit Sub.
    ''' </summary>
    Private Sub txtKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strKey As String = ""
        With DirectCast(sender, TextBox)
            .ForeColor = Nothing
            strKey = .Text
        End With
        For Each ctrl As Control In grpKeys.Controls
            If ctrl.Name.StartsWith("txtKey_") AndAlso ctrl.Text = strKey AndAlso ctrl IsNot sender Then
                ctrl.Text = ""
                Exit Sub
            End If
        Next
    End Sub
    Private Sub txtKey_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Double-clicking a key box clears its shortcut.
        DirectCast(sender, TextBox).Text = ""
    End Sub
    Private Sub txtKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows the box's full text as its tooltip.
        ToolTip1.SetToolTip(DirectCast(sender, TextBox), DirectCast(sender, TextBox).Text)
    End Sub
    'ユーザー設定フォルダ削除ボタン
    Private Sub btnDeleteUserConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteUserConfig.Click
        With My.Computer.FileSystem
            Dim strPath As String = GetUserConfigPath()
            'バージョン番号の上位フォルダまで求める
            Dim strFolderPath As String = .GetParentPath(.GetParentPath(strPath))

            If .DirectoryExists(strFolderPath) Then
                If MyCommon.ShowMsg(Me, "削除前に設定フォルダを開いて確認しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "設定フォルダの確認") = MsgBoxResult.Yes Then
                    ' Opens Explorer with the folder selected, so the user can inspect it before
                    ' confirming.
                    Process.Start("EXPLORER.EXE", "/select,""" & strFolderPath & """")
                End If
            End If

            If MyCommon.ShowMsg(Me, "設定フォルダを削除し、終了してもよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "設定フォルダ削除") <> MsgBoxResult.Ok Then
                Exit Sub
            End If
            ' Stops settings being saved on exit, which would write a config file back into the
            ' folder just deleted.
            My.Application.SaveMySettingsOnExit = False

            If .DirectoryExists(strFolderPath) Then
                Try
                    ' Sends the folder to the Recycle Bin and shows only error dialogs; a failure
                    ' aborts before the application exits.
                    .DeleteDirectory(strFolderPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Catch ex As Exception
                    MyCommon.ShowMsg(Me, "設定フォルダの削除に失敗しました。" & vbNewLine & vbNewLine & "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "設定フォルダ削除エラー")
                    Exit Sub
                End Try
            End If
        End With
        ' Exiting triggers FormClosing with ApplicationExitCall, which skips the Reload.
        Application.Exit()
    End Sub

    '=========================================================================
    ' ボタン設定タブ
    '=========================================================================
    '上に移動、下に移動ボタン
    Private Sub btnMoveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveButtonUp.Click, btnMoveButtonDown.Click
        ' The down flag is true only for the down button. Int32.MinValue fills the position
        ' argument where the drop handler passes the insertion-mark index.
        MyForm.ListView_MoveSelectedItems(lstShowButtons, sender Is btnMoveButtonDown, Int32.MinValue)
    End Sub

    '=========================================================================
    ' トラック情報書式タブ
    '=========================================================================
    'コピーボタン
    Private Sub dgvTrackInfoFormat_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTrackInfoFormat.CellClick
        With dgvTrackInfoFormat
            ' Header clicks (row index -1) and clicks outside the copy column are ignored;
            ' otherwise the clicked row's token text is copied.
            If e.ColumnIndex = .Columns.Item("colCopy").Index AndAlso e.RowIndex >= 0 Then
                Try
                    My.Computer.Clipboard.SetText(MyCnv.ToStr(.Item(colString.Index, e.RowIndex).Value))
                Catch ex As Exception
                    MyCommon.ShowMsg(Me, "文字列のコピーに失敗しました。" & vbNewLine & vbNewLine & "エラーメッセージ：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "コピーエラー")
                    Exit Sub
                End Try
            End If
        End With
    End Sub

    '=========================================================================
    ' ドラッグイベント
    '=========================================================================
    '貼り付けイベント ボタン設定
    Private Sub lstShowButtons_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstShowButtons.DragDrop
        With lstShowButtons.InsertionMark
            ' An index of -1 is set by DragLeave, or when DragOver found no nearest item; in
            ' either case the drop does nothing.
            If .Index < 0 Then
                Exit Sub
            End If
            MyForm.ListView_MoveSelectedItems(lstShowButtons, .AppearsAfterItem, .Index)
        End With
    End Sub
    'ドラッグの許可
    Private Sub lstShowButtons_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstShowButtons.DragEnter
        ' Accepts whatever effect the source allows; ItemDrag offers only Move.
        e.Effect = e.AllowedEffect
    End Sub

    'マウスカーソル移動時
    Private Sub lstShowButtons_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstShowButtons.DragLeave
        lstShowButtons.InsertionMark.Index = -1
    End Sub
    'マウスカーソル移動時
    Private Sub lstShowButtons_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstShowButtons.DragOver
        With lstShowButtons
            Dim ptClient As Point = .PointToClient(New Point(e.X, e.Y))
            ' NearestIndex is -1 when no item is near. Otherwise the mark goes after the item when
            ' the pointer is on its right half: for Left 100 and Width 40, any X above 120 places
            ' it after.
            Dim nearestIndex As Integer = .InsertionMark.NearestIndex(ptClient)
            If nearestIndex > -1 Then
                Dim rc As Rectangle = .GetItemRect(nearestIndex)
                If ptClient.X > rc.Left + rc.Width / 2 Then
                    .InsertionMark.AppearsAfterItem = True
                Else
                    .InsertionMark.AppearsAfterItem = False
                End If
            End If
            .InsertionMark.Index = nearestIndex
        End With
    End Sub

    Private Sub lstShowButtons_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstShowButtons.ItemCheck
        ' The marker row's check state cannot change, because e.NewValue is forced back to its
        ' current value.
        If lstShowButtons.Items(e.Index).Text = SHOW_BUTTONS_RIGHT Then
            'チェックを外せません
            e.NewValue = e.CurrentValue
        End If
    End Sub

    'ドラッグ開始時
    Private Sub lstShowButtons_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstShowButtons.ItemDrag
        ' Starts a move drag carrying the dragged item; the drop handler moves the selected items.
        lstShowButtons.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    '=========================================================================
    ' リンク設定タブ
    '=========================================================================
    Private Sub lnkURL_LyricsMaster_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkURL_LyricsMaster.LinkClicked
        ' Opens the fixed download page for the lyrics tool through the shared helper, passing
        ' this form and the link label.
        MyForm.OpenURL("http://www.qualetix.example/downloads/iTunesController/LyricsMaster.html", Me, lnkURL_LyricsMaster)
    End Sub

End Class
