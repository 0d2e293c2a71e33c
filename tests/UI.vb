Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' テストの土台: 1本の UI スレッドでコントローラ（frmMain の既定のインスタンス）を動かし、
''' テストが書いたライブラリファイルで iTunesLib のスタンドインに繋ぐ。モーダルなダイアログにはテスト自身が答える。
''' </summary>
Friend Module UI

    ''' <summary>
    ''' This control is created on the UI thread, so Invoke on it runs code on that thread.
    ''' </summary>
    Private mobjInvoker As Control
    Private mobjThread As Thread
    ''' <summary>
    ''' This timer runs on the UI thread every 50 ms and answers any modal dialog that is open.
    ''' </summary>
    Private mobjAnswerTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The answers are taken first-in first-out. The queue also serves as the lock object in Start.
    ''' </summary>
    Private ReadOnly mqueAnswers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' This list keeps each dialog from being answered twice while it is still closing.
    ''' </summary>
    Private ReadOnly mlstAnswered As New List(Of Form)
    ''' <summary>答えたダイアログの文（MsgBox は本文、他は見出し）</summary>
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Set by WriteLibrary to a temporary folder for each process.
    ''' </summary>
    Friend LibraryFolder As String

    ''' <summary>
    ''' 曲名, アーティスト, アルバム, ジャンル, 秒, レート, ファイル, 歌詞, アートワーク, プレイリスト
    ''' </summary>
    Private ReadOnly mastrTracks()() As String = {
        New String() {"One", "Alpha", "First", "ロック", "200", "60", "01.mp3", "line1\nline2", "art.png", "Mix,Drive"},
        New String() {"Two", "Alpha", "First", "ジャズ", "180", "0", "02.mp3", "", "", "Mix"},
        New String() {"Three", "Beta", "Second", "Classical", "240", "80", "03.mp3", "classic words", "", "Drive"},
        New String() {"Four", "Beta", "Second", "ポップ", "150", "20", "missing.mp3", "", "", "Mix"},
        New String() {"Five", "Gamma", "Third", "Rock", "210", "100", "05.mp3", "five words", "", ""},
        New String() {"Six", "Gamma", "Third", "Rock", "190", "40", "06.mp3", "", "", ""}}

    Friend ReadOnly Property Main As frmMain
        Get
            Return Global.iTunesController.My.MyProject.Forms.frmMain
        End Get
    End Property

    Friend ReadOnly Property Settings As Global.iTunesController.My.MySettings
        Get
            Return Global.iTunesController.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' UI スレッドで動かす。例外はテストのスレッドへそのまま返す。
    ''' </summary>
    Friend Sub Run(ByVal act As Action)
        Start()
        ' Answers left over from an earlier test would otherwise go to this test's dialogs.
        mqueAnswers.Clear()
        Dim objError As ExceptionDispatchInfo = Nothing
        ' Invoke blocks the test thread until the action has finished on the UI thread.
        mobjInvoker.Invoke(Sub()
                               Try
                                   ' 閉じたコントローラの代わりの新しい既定のインスタンスは、まず表示して読み込む
                                   If Not Main.Created Then
                                       Main.Show()
                                       ' Pumping messages for 300 ms lets the new form finish
                                       ' loading before the action runs.
                                       Wait(300)
                                   End If
                                   act()
                               Catch ex As Exception
                                   ' Capturing the exception keeps its original stack trace for
                                   ' the rethrow on the test thread.
                                   objError = ExceptionDispatchInfo.Capture(ex)
                               End Try
                           End Sub)
        If objError IsNot Nothing Then objError.Throw()
    End Sub

    Private Sub Start()
        SyncLock mqueAnswers
            ' Application.Exit（接続できない時のコントローラの終了）で止まったループは作り直す
            If mobjThread IsNot Nothing AndAlso mobjThread.IsAlive Then Exit Sub
            ' The library is written only on the first start, so a rebuilt loop reuses the same
            ' files.
            If mobjThread Is Nothing Then WriteLibrary()
            ' This event stops Run from using the invoker before the new thread has created it.
            Dim objReady As New ManualResetEvent(False)
            mobjThread = New Thread(Sub()
                                            mobjInvoker = New Control
                                            ' Creating the handle binds the control to this thread
                                            ' and makes Invoke possible.
                                            mobjInvoker.CreateControl()
                                            mobjAnswerTimer = New System.Windows.Forms.Timer With {.Interval = 50}
                                            AddHandler mobjAnswerTimer.Tick, AddressOf AnswerTimer_Tick
                                            mobjAnswerTimer.Start()
                                            objReady.Set()
                                            ' The loop runs without a main form and lasts until
                                            ' Application.Exit is called.
                                            Application.Run()
                                        End Sub)
            ' A background thread does not keep the test process alive after the tests end.
            mobjThread.IsBackground = True
            ' Windows Forms controls require a single-threaded apartment.
            mobjThread.SetApartmentState(ApartmentState.STA)
            mobjThread.Start()
            objReady.WaitOne()
        End SyncLock
    End Sub

    Private Sub WriteLibrary()
        ' The process id in the folder name keeps separate test runs from sharing files.
        LibraryFolder = IO.Path.Combine(IO.Path.GetTempPath(), "iTunesControllerTests_" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(LibraryFolder)
        Dim lstLines As New List(Of String) From {"曲名" & vbTab & "アーティスト"}
        For Each astrTrack As String() In mastrTracks
            ' Each row holds name, artist, album, genre, seconds and rate, then fixed values for
            ' track 1 of 2 and disc 1 of 1, followed by file, lyrics, artwork and playlists.
            lstLines.Add(String.Join(vbTab, astrTrack(0), astrTrack(1), astrTrack(2), astrTrack(3), astrTrack(4), astrTrack(5),
                                     "1", "2", "1", "1", astrTrack(6), astrTrack(7), astrTrack(8), astrTrack(9)))
            ' No missing.mp3 file is created, so one track refers to a file that does not exist.
            If astrTrack(6) <> "missing.mp3" Then IO.File.WriteAllText(IO.Path.Combine(LibraryFolder, astrTrack(6)), "")
        Next
        Using bmp As New Drawing.Bitmap(4, 4)
            bmp.Save(IO.Path.Combine(LibraryFolder, "art.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim strPath As String = IO.Path.Combine(LibraryFolder, "library.tsv")
        IO.File.WriteAllLines(strPath, lstLines)
        ' The player object reads its library from the path held in this variable.
        Environment.SetEnvironmentVariable("ITUNES_LIBRARY", strPath)
    End Sub

    ''' <summary>
    ''' UI スレッドのループが終わるのを待つ（コントローラが Application.Exit した後）
    ''' </summary>
    Friend Sub WaitForLoopEnd()
        ' Join gives up after 5 seconds, so a loop that never ends does not hang the run.
        mobjThread.Join(5000)
    End Sub

    ''' <summary>
    ''' プレーヤーを終了させ、ライブラリを読み直した新しいプレーヤーに繋ぎ直す。
    ''' </summary>
    Friend Sub ResetPlayer()
        ' Quitting and reconnecting makes the player reread the library, which undoes changes made
        ' by earlier tests.
        Call New iTunesAppClass().Quit()
        Main.goItunes = New iTunesApp
        Main.mnuTool_Reload.PerformClick()
        ' One tick brings the controller's display in line with the new player.
        Tick()
    End Sub

    ''' <summary>
    ''' 監視タイマーの1回分を今すぐ動かす
    ''' </summary>
    Friend Sub Tick()
        ' The handler is called directly, so tests do not depend on the timer's interval.
        CallPrivate("TimerForWatchITunes_Tick", Main, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' フォームにキーを押す（KeyPreview でフォームの KeyDown が受ける）
    ''' </summary>
    Friend Sub PressKey(ByVal enmKeys As Keys)
        ' OnKeyDown is protected on Control, so it is reached through reflection on the main form.
        GetType(Control).InvokeMember("OnKeyDown", Reflection.BindingFlags.InvokeMethod Or PRIVATE_MEMBER, Nothing, Main, New Object() {New KeyEventArgs(enmKeys)})
    End Sub

    ''' <summary>
    ''' 項目をマウスでクリックする（載せて押して離す。メニューは離した後で閉じる）
    ''' </summary>
    Friend Sub ClickItem(ByVal objItem As ToolStripItem)
        ' The point sits 5 pixels inside the item's bounds, in the coordinates of its owning
        ' strip.
        Dim objArgs As New MouseEventArgs(MouseButtons.Left, 1, objItem.Bounds.X + 5, objItem.Bounds.Y + 5, 0)
        For Each strName As String In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            ' The mouse events go to the owner strip, which finds the item under the point.
            GetType(Control).InvokeMember(strName, Reflection.BindingFlags.InvokeMethod Or PRIVATE_MEMBER, Nothing, objItem.Owner, New Object() {objArgs})
        Next
        Wait(100)
    End Sub

    ''' <summary>
    ''' 受けた引数をファイルに書く小さなスクリプトを作る
    ''' </summary>
    Friend Sub WriteArgumentsScript(ByVal strScript As String, ByVal strOut As String)
        IO.File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & strOut & """" & vbLf)
        Process.Start("chmod", "+x """ & strScript & """").WaitForExit()
        ' The old output is deleted so ReadArguments waits for output from the new run.
        IO.File.Delete(strOut)
    End Sub

    ''' <summary>
    ''' スクリプトが書いた引数を待って読む
    ''' </summary>
    Friend Function ReadArguments(ByVal strOut As String) As String
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        ' The loop waits up to 10 seconds for a non-empty file, then reads whatever is there.
        Do Until (IO.File.Exists(strOut) AndAlso IO.File.ReadAllText(strOut) <> "") OrElse objWatch.ElapsedMilliseconds > 10000
            Wait(100)
        Loop
        Return IO.File.ReadAllText(strOut).Trim()
    End Function

    ''' <summary>
    ''' メッセージを処理しながら待つ（UI スレッドの上で呼ぶ）
    ''' </summary>
    Friend Sub Wait(ByVal intMilliseconds As Integer)
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        Do While objWatch.ElapsedMilliseconds < intMilliseconds
            ' DoEvents keeps the answer timer and any open dialogs running during the wait.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' 次に開くモーダルなダイアログ（MsgBox、InputBox、ShowDialog）でする事を順に積む。
    ''' </summary>
    Friend Sub Answer(ByVal ParamArray aactAnswers() As Action(Of Form))
        For Each act As Action(Of Form) In aactAnswers
            mqueAnswers.Enqueue(act)
        Next
    End Sub

    ''' <summary>ダイアログを指定の結果で閉じる</summary>
    Friend Function Reply(ByVal enmResult As DialogResult, Optional ByVal strInput As String = Nothing) As Action(Of Form)
        Return Sub(frm)
                   ' The input goes into the first TextBox found in a depth-first search of the
                   ' dialog.
                   If strInput IsNot Nothing Then FindControl(Of TextBox)(frm).Text = strInput
                   ' Setting DialogResult on a form shown modally closes it with that result.
                   frm.DialogResult = enmResult
               End Sub
    End Function

    Friend Function FindControl(Of T As Control)(ByVal objParent As Control) As T
        ' The search is depth-first in Controls order and returns Nothing when no control matches.
        For Each objChild As Control In objParent.Controls
            If TypeOf objChild Is T Then Return CType(objChild, T)
            Dim objFound As T = FindControl(Of T)(objChild)
            If objFound IsNot Nothing Then Return objFound
        Next
        Return Nothing
    End Function

    Private Sub AnswerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' Dialogs that have closed are dropped, so the list only holds dialogs still on screen.
        mlstAnswered.RemoveAll(Function(f) Not f.Visible)
        For Each frm As Form In Application.OpenForms
            If frm.Modal AndAlso frm.Visible AndAlso Not mlstAnswered.Contains(frm) AndAlso mqueAnswers.Count > 0 Then
                mlstAnswered.Add(frm)
                ' Message boxes keep their body text in this private field; other forms are
                ' recorded by their caption.
                Dim objText As Reflection.FieldInfo = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(objText Is Nothing, frm.Text, CStr(objText.GetValue(frm))))
                mqueAnswers.Dequeue()(frm)
                ' Only one dialog is answered per tick; dialogs opened later wait for the next
                ' tick.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' frmMain の Private なメンバーを呼ぶ
    ''' </summary>
    Friend Function CallPrivate(ByVal strName As String, ByVal ParamArray aobjArgs() As Object) As Object
        ' The flags also match public and static members. A Sub returns Nothing.
        Return GetType(frmMain).InvokeMember(strName, Reflection.BindingFlags.InvokeMethod Or PRIVATE_MEMBER, Nothing, Main, aobjArgs)
    End Function

    ''' <summary>
    ''' frmMain の Private なフィールドを読む
    ''' </summary>
    Friend Function PrivateField(ByVal strName As String) As Object
        Return GetType(frmMain).InvokeMember(strName, Reflection.BindingFlags.GetField Or PRIVATE_MEMBER, Nothing, Main, Nothing)
    End Function

    ''' <summary>
    ''' frmMain の Private なフィールドに書く
    ''' </summary>
    Friend Sub SetPrivateField(ByVal strName As String, ByVal objValue As Object)
        GetType(frmMain).InvokeMember(strName, Reflection.BindingFlags.SetField Or PRIVATE_MEMBER, Nothing, Main, New Object() {objValue})
    End Sub

    Friend ReadOnly Property Forms As Global.iTunesController.My.MyProject.MyForms
        Get
            Return Global.iTunesController.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' 曲を再生して、コントローラの表示をその曲にする
    ''' </summary>
    Friend Function PlayLibraryTrack(ByVal intIndex As Integer, Optional ByVal bPause As Boolean = True) As IITFileOrCDTrack
        ' The library collection is indexed from 1, so index 1 is the track One.
        Main.goItunes.LibraryPlaylist.Tracks.Item(intIndex).Play()
        ' Pausing by default keeps the position steady for assertions that read it.
        If bPause Then Main.goItunes.Pause()
        ' One tick makes the controller show the track that is now playing.
        Tick()
        Return CType(Main.goItunes.CurrentTrack, IITFileOrCDTrack)
    End Function

    Private Const PRIVATE_MEMBER As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static

End Module

''' <summary>
''' 全てのテストの後で、コントローラを UI スレッドで片付ける。Mono の NotifyIcon はフォームの components に入らないので
''' 自分で破棄する（ファイナライザに任せると、X への接続が閉じた後でバルーンを閉じようとして落ちる）。
''' </summary>
<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIFixture)
End Class

Public Class UIFixture
    Implements IDisposable

    ''' <summary>
    ''' As a collection fixture, this runs once after every test in the "UI" collection has
    ''' finished.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub()
                Main.NotifyIcon1.Dispose()
                ' The form is disposed on the UI thread, because its controls belong to that
                ' thread.
                Main.Dispose()
            End Sub)
    End Sub
End Class
