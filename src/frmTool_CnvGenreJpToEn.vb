''' <summary>
''' Shows an editable table of Japanese genre names and their English replacements, and rewrites the
''' genre of each matching track in the iTunes library. Load fills the text box with tab-separated
''' "name -&gt; replacement" lines, and the user may edit them before converting. The convert
''' handler parses that text into a dictionary, asks for confirmation, then walks every library
''' track. A matching genre is replaced, and each change or failure is written to a timestamped log
''' file. The same handler serves both buttons, but the text box is parsed only when the sender is
''' btnCnv.
''' </summary>
Public Class frmTool_CnvGenreJpToEn

    Private Sub frmTool_CnvGenreJpToEn_Keydown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape reuses the close button's handler, so the dialog result and closing behave
        ' exactly as a click on Close.
        Select Case e.KeyCode
            Case Keys.Escape
                btnClose.PerformClick()
        End Select
    End Sub

    Private Sub frmTool_CnvGenreJpToEn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is centred on its owner before the list is filled.
        Call MyForm.SetLocationCenterParent(Me, Me.Owner)
        ' Each entry has the form "Japanese<TAB>-> English<CRLF>", which is the layout
        ' btnCnv_Click parses. The trailing CRLF on the last line gives one empty element after
        ' splitting, and the parser skips it. Japanese keys must stay unique, but English values
        ' may repeat: "ポップ (一般)" and "ポップ" both map to "Pop".
        txtCnvList.Text = ""
        txtCnvList.Text &= "その他" & vbTab & "-> Other" & vbCrLf
        txtCnvList.Text &= "アカペラ" & vbTab & "-> A Capella" & vbCrLf
        txtCnvList.Text &= "アコースティック" & vbTab & "-> Acoustic" & vbCrLf
        txtCnvList.Text &= "アシッド" & vbTab & "-> Acid" & vbCrLf
        txtCnvList.Text &= "アシッドジャズ" & vbTab & "-> Acid Jazz" & vbCrLf
        txtCnvList.Text &= "アシッドパンク" & vbTab & "-> Acid Punk" & vbCrLf
        txtCnvList.Text &= "アダルトコンテンポラリー" & vbTab & "-> Adult Contemporary" & vbCrLf
        txtCnvList.Text &= "アバンギャルド" & vbTab & "-> Avantgarde" & vbCrLf
        txtCnvList.Text &= "アンビエント" & vbTab & "-> Ambient" & vbCrLf
        txtCnvList.Text &= "イージーリスニング" & vbTab & "-> Easy Listening" & vbCrLf
        txtCnvList.Text &= "インストゥルメンタル" & vbTab & "-> Instrumental" & vbCrLf
        txtCnvList.Text &= "インストゥルメンタルポップ" & vbTab & "-> Instrumental Pop" & vbCrLf
        txtCnvList.Text &= "インストゥルメンタルロック" & vbTab & "-> Instrumental Rock" & vbCrLf
        txtCnvList.Text &= "インダストリアル" & vbTab & "-> Industrial" & vbCrLf
        txtCnvList.Text &= "エスニック" & vbTab & "-> Ethnic" & vbCrLf
        txtCnvList.Text &= "エレクトロニック" & vbTab & "-> Electronic" & vbCrLf
        txtCnvList.Text &= "エロティック" & vbTab & "-> Erotic" & vbCrLf
        txtCnvList.Text &= "オールディーズ" & vbTab & "-> Oldies" & vbCrLf
        txtCnvList.Text &= "オペラ" & vbTab & "-> Opera" & vbCrLf
        txtCnvList.Text &= "オペレッタ" & vbTab & "-> Operetta" & vbCrLf
        txtCnvList.Text &= "オルターナティブロック" & vbTab & "-> AlternRock" & vbCrLf
        txtCnvList.Text &= "オルタナティプ" & vbTab & "-> Alternative" & vbCrLf
        txtCnvList.Text &= "オルタナティプロック" & vbTab & "-> Alternative Rock" & vbCrLf
        txtCnvList.Text &= "カルト" & vbTab & "-> Cult" & vbCrLf
        txtCnvList.Text &= "カントリー" & vbTab & "-> Country" & vbCrLf
        txtCnvList.Text &= "キャバレー" & vbTab & "-> Cabaret" & vbCrLf
        txtCnvList.Text &= "ギャングスター" & vbTab & "-> Gangsta" & vbCrLf
        txtCnvList.Text &= "クラシック" & vbTab & "-> Classical" & vbCrLf
        txtCnvList.Text &= "クラシックロック" & vbTab & "-> Classic Rock" & vbCrLf
        txtCnvList.Text &= "クラブ" & vbTab & "-> Club" & vbCrLf
        txtCnvList.Text &= "クリスチャンラップ" & vbTab & "-> Christian Rap" & vbCrLf
        txtCnvList.Text &= "グランジ" & vbTab & "-> Grunge" & vbCrLf
        txtCnvList.Text &= "ケルティック" & vbTab & "-> Celtic" & vbCrLf
        txtCnvList.Text &= "ゲーム" & vbTab & "-> Game" & vbCrLf
        txtCnvList.Text &= "コーラス" & vbTab & "-> Chorus" & vbCrLf
        txtCnvList.Text &= "コメディ" & vbTab & "-> Comedy" & vbCrLf
        txtCnvList.Text &= "コンテポラリー・クリスチャン" & vbTab & "-> Contemporary Christian" & vbCrLf
        txtCnvList.Text &= "ゴシック" & vbTab & "-> Gothic" & vbCrLf
        txtCnvList.Text &= "ゴシックロック" & vbTab & "-> Gothic Rock" & vbCrLf
        txtCnvList.Text &= "ゴスペル" & vbTab & "-> Gospel" & vbCrLf
        txtCnvList.Text &= "サイケデリック" & vbTab & "-> Psychedelic" & vbCrLf
        txtCnvList.Text &= "サイケデリックロック" & vbTab & "-> Psychedelic Rock" & vbCrLf
        txtCnvList.Text &= "サウンドエフェクト" & vbTab & "-> Sound Effects" & vbCrLf
        txtCnvList.Text &= "サウンドクリップ" & vbTab & "-> Sound Clip" & vbCrLf
        txtCnvList.Text &= "サウンドトラック" & vbTab & "-> Soundtrack" & vbCrLf
        txtCnvList.Text &= "サザンロック" & vbTab & "-> Southern Rock" & vbCrLf
        txtCnvList.Text &= "サタイア" & vbTab & "-> Satire" & vbCrLf
        txtCnvList.Text &= "サンバ" & vbTab & "-> Samba" & vbCrLf
        txtCnvList.Text &= "シャンソン" & vbTab & "-> Chanson" & vbCrLf
        txtCnvList.Text &= "ショートーン" & vbTab & "-> Showtunes" & vbCrLf
        txtCnvList.Text &= "シンフォニックロック" & vbTab & "-> Symphonic Rock" & vbCrLf
        txtCnvList.Text &= "ジャズ" & vbTab & "-> Jazz" & vbCrLf
        txtCnvList.Text &= "ジャズ＋ファンク" & vbTab & "-> Jazz+Funk" & vbCrLf
        txtCnvList.Text &= "ジャングル" & vbTab & "-> Jungle" & vbCrLf
        txtCnvList.Text &= "スウィング" & vbTab & "-> Swing" & vbCrLf
        txtCnvList.Text &= "スカ" & vbTab & "-> Ska" & vbCrLf
        txtCnvList.Text &= "スピーチ" & vbTab & "-> Speech" & vbCrLf
        txtCnvList.Text &= "スペース" & vbTab & "-> Space" & vbCrLf
        txtCnvList.Text &= "スポークンワード" & vbTab & "-> Spoken Word" & vbCrLf
        txtCnvList.Text &= "スロージャム" & vbTab & "-> Slow Jam" & vbCrLf
        txtCnvList.Text &= "スローロック" & vbTab & "-> Slow Rock" & vbCrLf
        txtCnvList.Text &= "ソウル" & vbTab & "-> Soul" & vbCrLf
        txtCnvList.Text &= "ソナタ" & vbTab & "-> Sonata" & vbCrLf
        txtCnvList.Text &= "タンゴ" & vbTab & "-> Tango" & vbCrLf
        txtCnvList.Text &= "ダークウェーブ" & vbTab & "-> Darkwave" & vbCrLf
        txtCnvList.Text &= "ダンス" & vbTab & "-> Dance" & vbCrLf
        txtCnvList.Text &= "ダンスホール" & vbTab & "-> Dance Hall" & vbCrLf
        txtCnvList.Text &= "チルドレン・ミュージック" & vbTab & "-> Children’s Music" & vbCrLf
        ' The " - " inside this key is an ordinary hyphen, not the "->" separator, so the whole
        ' left side stays one key.
        txtCnvList.Text &= "テクノ - インダストリアル" & vbTab & "-> Techno-Industrial" & vbCrLf
        txtCnvList.Text &= "テクノ" & vbTab & "-> Techno" & vbCrLf
        txtCnvList.Text &= "ディスコ" & vbTab & "-> Disco" & vbCrLf
        txtCnvList.Text &= "デスメタル" & vbTab & "-> Death Metal" & vbCrLf
        txtCnvList.Text &= "デュエット" & vbTab & "-> Duet" & vbCrLf
        txtCnvList.Text &= "トップ 40" & vbTab & "-> Top 40" & vbCrLf
        txtCnvList.Text &= "トライバル" & vbTab & "-> Tribal" & vbCrLf
        txtCnvList.Text &= "トランス" & vbTab & "-> Trance" & vbCrLf
        txtCnvList.Text &= "トリップホップ" & vbTab & "-> Trip-Hop" & vbCrLf
        txtCnvList.Text &= "トレーラー" & vbTab & "-> Trailer" & vbCrLf
        txtCnvList.Text &= "ドラムソロ" & vbTab & "-> Drum Solo" & vbCrLf
        txtCnvList.Text &= "ドリーム" & vbTab & "-> Dream" & vbCrLf
        txtCnvList.Text &= "ナショナルフォーク" & vbTab & "-> National Folk" & vbCrLf
        txtCnvList.Text &= "ニューウェーブ" & vbTab & "-> New Wave" & vbCrLf
        txtCnvList.Text &= "ニューエイジ" & vbTab & "-> New Age" & vbCrLf
        txtCnvList.Text &= "ネイティブアメリカン" & vbTab & "-> Native American" & vbCrLf
        txtCnvList.Text &= "ノイズ" & vbTab & "-> Noise" & vbCrLf
        txtCnvList.Text &= "ハードロック" & vbTab & "-> Hard Rock" & vbCrLf
        txtCnvList.Text &= "ハウス" & vbTab & "-> House" & vbCrLf
        txtCnvList.Text &= "バラード" & vbTab & "-> Ballad" & vbCrLf
        txtCnvList.Text &= "パワーバラード" & vbTab & "-> Power Ballad" & vbCrLf
        txtCnvList.Text &= "パンク" & vbTab & "-> Punk" & vbCrLf
        txtCnvList.Text &= "パンクロック" & vbTab & "-> Punk Rock" & vbCrLf
        txtCnvList.Text &= "ヒップホップ" & vbTab & "-> Hip-Hop" & vbCrLf
        txtCnvList.Text &= "ヒップホップ／ラップ" & vbTab & "-> Hip Hop/Rap" & vbCrLf
        txtCnvList.Text &= "ビーボップ" & vbTab & "-> Bebop" & vbCrLf
        txtCnvList.Text &= "ビッグバンド" & vbTab & "-> Big Band" & vbCrLf
        txtCnvList.Text &= "ファストフュージョン" & vbTab & "-> Fast Fusion" & vbCrLf
        txtCnvList.Text &= "ファンク" & vbTab & "-> Funk" & vbCrLf
        txtCnvList.Text &= "フォーク" & vbTab & "-> Folk" & vbCrLf
        txtCnvList.Text &= "フォークロア" & vbTab & "-> Folklore" & vbCrLf
        txtCnvList.Text &= "フォークロック" & vbTab & "-> Folk-Rock" & vbCrLf
        txtCnvList.Text &= "フュージョン" & vbTab & "-> Fusion" & vbCrLf
        txtCnvList.Text &= "フリースタイル" & vbTab & "-> Freestyle" & vbCrLf
        txtCnvList.Text &= "ブーティーベース" & vbTab & "-> Booty Bass" & vbCrLf
        txtCnvList.Text &= "ブック＆スポークン" & vbTab & "-> Books & Spoken" & vbCrLf
        txtCnvList.Text &= "ブルーグラス" & vbTab & "-> Bluegrass" & vbCrLf
        txtCnvList.Text &= "ブルース" & vbTab & "-> Blues" & vbCrLf
        txtCnvList.Text &= "ブルース／R&B" & vbTab & "-> Blues/R&B" & vbCrLf
        txtCnvList.Text &= "プライマス" & vbTab & "-> Primus" & vbCrLf
        txtCnvList.Text &= "プランク" & vbTab & "-> Pranks" & vbCrLf
        txtCnvList.Text &= "プログレッシブロック" & vbTab & "-> Progressive Rock" & vbCrLf
        txtCnvList.Text &= "ベース" & vbTab & "-> Bass" & vbCrLf
        txtCnvList.Text &= "ホリデーミュージック" & vbTab & "-> Holiday" & vbCrLf
        txtCnvList.Text &= "ボーカル" & vbTab & "-> Vocal" & vbCrLf
        txtCnvList.Text &= "ポーングルーブ" & vbTab & "-> Porn Groove" & vbCrLf
        txtCnvList.Text &= "ポップ - フォーク" & vbTab & "-> Pop-Folk" & vbCrLf
        txtCnvList.Text &= "ポップ (一般)" & vbTab & "-> Pop" & vbCrLf
        txtCnvList.Text &= "ポップ" & vbTab & "-> Pop" & vbCrLf
        txtCnvList.Text &= "ポップ／ファンク" & vbTab & "-> Pop/Funk" & vbCrLf
        txtCnvList.Text &= "ポップミュージック" & vbTab & "-> Pop Music" & vbCrLf
        txtCnvList.Text &= "ポルカ" & vbTab & "-> Polka" & vbCrLf
        txtCnvList.Text &= "ミュージカル" & vbTab & "-> Musical" & vbCrLf
        txtCnvList.Text &= "メタル" & vbTab & "-> Metal" & vbCrLf
        txtCnvList.Text &= "メディテーティブ" & vbTab & "-> Meditative" & vbCrLf
        txtCnvList.Text &= "ユーモア" & vbTab & "-> Humor" & vbCrLf
        txtCnvList.Text &= "ユーロダンス" & vbTab & "-> Eurodance" & vbCrLf
        txtCnvList.Text &= "ユーロテクノ" & vbTab & "-> Euro-Techno" & vbCrLf
        txtCnvList.Text &= "ユーロハウス" & vbTab & "-> Euro-House" & vbCrLf
        txtCnvList.Text &= "ラップ" & vbTab & "-> Rap" & vbCrLf
        txtCnvList.Text &= "ラテン" & vbTab & "-> Latin" & vbCrLf
        txtCnvList.Text &= "リズミックソウル" & vbTab & "-> Rhythmic Soul" & vbCrLf
        txtCnvList.Text &= "リズム＆ブルース" & vbTab & "-> Rhythm & Blues" & vbCrLf
        txtCnvList.Text &= "リバイバル" & vbTab & "-> Revival" & vbCrLf
        txtCnvList.Text &= "レイブ" & vbTab & "-> Rave" & vbCrLf
        txtCnvList.Text &= "レゲエ" & vbTab & "-> Reggae" & vbCrLf
        txtCnvList.Text &= "レトロ" & vbTab & "-> Retro" & vbCrLf
        txtCnvList.Text &= "ローファイ" & vbTab & "-> Lo-Fi" & vbCrLf
        txtCnvList.Text &= "ロック" & vbTab & "-> Rock" & vbCrLf
        txtCnvList.Text &= "ロックミュージック" & vbTab & "-> Rock Music" & vbCrLf
        txtCnvList.Text &= "ロックンロール" & vbTab & "-> Rock & Roll" & vbCrLf
        txtCnvList.Text &= "ワールド" & vbTab & "-> World" & vbCrLf
        txtCnvList.Text &= "ワールドミュージック" & vbTab & "-> World Music" & vbCrLf
        txtCnvList.Text &= "交響曲" & vbTab & "-> Symphony" & vbCrLf
        txtCnvList.Text &= "室内音楽" & vbTab & "-> Chamber Music" & vbCrLf
        txtCnvList.Text &= "宗教音楽" & vbTab & "-> Religious" & vbCrLf
        txtCnvList.Text &= "未定義" & vbTab & "-> Undefined" & vbCrLf
        txtCnvList.Text &= "無分類" & vbTab & "-> Unclassifiable" & vbCrLf
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing always reports Cancel to the caller, even after a conversion has run.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons land here. The dictionary is filled only when the sender is btnCnv; for the log
    ''' button it stays empty, and only the title text differs.
    ''' </summary>
    Private Sub btnCnv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCnv.Click, btnCnvFromLog.Click
        Dim sCnvTitle As String = ""

        Dim dicCnv As New Dictionary(Of String, String)
        ' The iTunes check runs first, so nothing is parsed, asked or logged when it fails.
        If Not frmMain.IsAccessableITunes(True) Then Exit Sub
        If sender Is btnCnv Then
            sCnvTitle = "ジャンル名の変換処理"
            Try
                ' Every tab in the line is removed, not just the separator, and the line is then
                ' split on "->". For example, "ジャズ<TAB>-> Jazz" becomes "ジャズ-> Jazz", which splits
                ' into "ジャズ" and " Jazz" and is trimmed to the pair ("ジャズ", "Jazz").
                For Each sLine As String In Split(txtCnvList.Text, vbCrLf)
                    Dim vLines() As String = Split(sLine.Replace(vbTab, ""), "->")
                    ' A line without "->" has an upper bound of 0 and is skipped, which covers
                    ' blank lines. Any pieces after a second "->" are ignored.
                    If UBound(vLines) >= 1 Then
                        ' Dictionary.Add throws on a key that is already present, so a duplicate
                        ' Japanese name aborts the whole parse through the Catch below. Keys are
                        ' compared exactly and case-sensitively.
                        dicCnv.Add(Trim(vLines(0)), Trim(vLines(1)))
                    End If
                Next
            Catch ex As Exception
                ' Any exception from the parse reaches this message. The message names duplicates
                ' because that is the failure Add raises.
                MyCommon.ShowMsg(Me, "ジャンル日本語名に重複があります。", MsgBoxStyle.Exclamation, "ジャンル名設定エラー")
                Exit Sub
            End Try
        Else
            sCnvTitle = "ジャンル名をログから元に戻す処理"
        End If

        ' Nothing is changed unless the user answers OK.
        If MyCommon.ShowMsg(Me, "曲数によっては数分かかる場合もあります。" & vbCrLf & _
                               sCnvTitle & "を開始してよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        Dim lngOk As Long = 0
        Dim lngNg As Long = 0
        ' The file name combines the title with a timestamp to the second. The StreamWriter below
        ' opens it with append set to False, so an existing file of the same name would be
        ' overwritten.
        Dim strLogFilePath As String = MyCommon.GetAppPath(sCnvTitle & "ログ_" & Now.ToString("yyyyMMdd_HHmmss") & ".log")

        Dim oldCursor As Cursor = Me.Cursor
        With lblProcessing
            .Visible = True
            ' The label is centred on the form's outer size. A 400-wide form and a 200-wide label
            ' give X = (400 - 200) / 2 = 100.
            .Location = New Point(CInt((Me.Width - .Width) / 2), CInt((Me.Height - .Height) / 2))
        End With
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The loop runs on the UI thread and blocks painting, so the wait cursor and label are
            ' forced onto the screen before it starts.
            Me.Refresh()
            sw = New System.IO.StreamWriter(strLogFilePath, False)
            With frmMain.goItunes.LibraryPlaylist.Tracks
                ' The loop indexes the track collection from 1 through Count.
                For idx As Integer = 1 To .Count
                    ' Tracks with no genre are skipped at once. An empty key typed into the list
                    ' can therefore never match.
                    Dim strJpName As String = MyCnv.ToStr(.Item(idx).Genre)
                    If strJpName <> "" Then
                        ' The stored genre is not trimmed before lookup. It must equal a trimmed
                        ' key exactly, so a genre with stray spaces is left unchanged.
                        If dicCnv.ContainsKey(strJpName) Then
                            ' Each track has its own Try, so one failing track is counted and
                            ' logged while the loop goes on with the rest.
                            Try
                                .Item(idx).Genre = dicCnv(strJpName)
                                ' Each success line holds track ID, old genre, new genre, artist
                                ' and name, separated by tabs. The old and new values are both
                                ' recorded for every changed track.
                                sw.WriteLine(.Item(idx).trackID & vbTab & strJpName & vbTab & dicCnv(strJpName) & vbTab & .Item(idx).Artist & vbTab & .Item(idx).Name)
                                ' The counters are Long and count only tracks whose genre matched
                                ' a key; tracks without a match add to neither.
                                lngOk += 1
                            Catch ex As Exception
                                ' Error lines begin with "Error!!" joined directly to the track
                                ' ID, with no tab between them. This is the prefix the later
                                ' warning tells the user to search for.
                                sw.WriteLine("Error!!" & .Item(idx).trackID & vbTab & .Item(idx).Artist & vbTab & .Item(idx).Name)
                                lngNg += 1
                            End Try
                        End If
                    End If
                    ' The counter advances for every track, changed or not. Refresh repaints the
                    ' label at once, since the blocked loop would otherwise leave it stale.
                    lblProcessing.Text = "処理中です…(" & idx & "/" & .Count & ")"
                    lblProcessing.Refresh()
                Next
            End With
        Catch ex As Exception
            ' Any exception not caught per track ends the run here, including one raised while
            ' walking the library, not only a failure to create the log. The completion
            ' messages below are not shown then.
            MyCommon.ShowMsg(Me, "ログファイル作成に失敗しました。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "ログファイル作成エラー")
            Exit Sub
        Finally
            ' Runs on every path, so the log is closed and the cursor and label are restored even
            ' after a failure.
            If sw IsNot Nothing Then sw.Close()
            ' The label is hidden and the cursor restored before any message box appears.
            lblProcessing.Visible = False
            Me.Cursor = oldCursor
        End Try
        ' The extra warning appears only when at least one track failed, and it comes before the
        ' summary.
        If lngNg > 0 Then
            MyCommon.ShowMsg(Me, "変更できなかった曲が" & lngNg & "件存在した為、ログファイルに出力しました。" & vbCrLf & "(ログにて[Error!!]で始まる曲)" & vbCrLf & vbCrLf & _
                             "曲ファイルが読み取り専用になっていない等の確認をして下さい。", MsgBoxStyle.Exclamation)
        End If
        ' The summary appears only when the loop finished, and it always reports both counts and
        ' the log path, including a run that changed nothing.
        MyCommon.ShowMsg(Me, "処理を完了しました。(変更件数:" & lngOk & "、エラー件数:" & lngNg & ")" & vbCrLf & vbCrLf & "以下のログファイルを出力しました。" & vbCrLf & strLogFilePath, MsgBoxStyle.Information, sCnvTitle & "完了")
    End Sub

End Class
