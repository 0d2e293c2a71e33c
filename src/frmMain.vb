Option Explicit On

Imports iTunesLib
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.WindowsAPICodePack.Shell

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' lets other code in the same assembly reach them. Each field stays Nothing until
    ''' InitializeComponent in the constructor assigns it, so no handler or method may touch a
    ''' control before that call returns.
    ''' </summary>
    Friend WithEvents TimerForWatchITunes As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuMovePrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuPlayPause As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuMoveNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuETC As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoundMute As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtLyrics As System.Windows.Forms.TextBox
    Friend WithEvents panelPlayerPosition As System.Windows.Forms.Panel
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblNowTime As System.Windows.Forms.Label
    Friend WithEvents mnuShowSleepTimer As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuPlayLists As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuNotifyIcon As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNotifyIcon_End As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTrackList As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerForVolumeDownSlowly As System.Windows.Forms.Timer
    Friend WithEvents mnuNotifyIcon_ShowMe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator_End As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool_日本語のジャンル名を英語に一括変換 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuTool_アーティストをブラウズ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool_アルバムをブラウズ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool_歌詞が設定されている曲のプレイリスト作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool_歌詞が設定されていない曲のプレイリスト作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents mnuTool_元ファイルが存在しない曲を削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotifyIcon_MovePrev As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotifyIcon_PlayPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotifyIcon_MoveNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNotifyIcon_SoundMute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents barVolume As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These later fields use bare type names such as PictureBox and ToolStripButton, which resolve
    ''' through the Imports of System.Windows.Forms, so they are the same types as the fully
    ''' qualified ones above.
    ''' </summary>
    Friend WithEvents barPositionRepeatAB As PictureBox
    Friend WithEvents mnuRepeatA As ToolStripButton
    Friend WithEvents mnuRepeatB As ToolStripButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents mnuState_Shuffle As ToolStripButton
    Friend WithEvents mnuState_Repeat1 As ToolStripButton
    Friend WithEvents mnuState_Repeat2 As ToolStripButton
    Friend WithEvents mnuShowTrackInfo As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents mnuState_Rating As ToolStripDropDownButton
    Friend WithEvents mnuState_Rating0 As ToolStripMenuItem
    Friend WithEvents mnuState_Rating1 As ToolStripMenuItem
    Friend WithEvents mnuState_Rating2 As ToolStripMenuItem
    Friend WithEvents mnuState_Rating3 As ToolStripMenuItem
    Friend WithEvents mnuState_Rating4 As ToolStripMenuItem
    Friend WithEvents mnuState_Rating5 As ToolStripMenuItem
    Friend WithEvents mnuState_UpdateLyrics As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents mnuTool_再生中のファイルを含むフォルダを開く As ToolStripMenuItem
    Friend WithEvents TimerForDoubleClick As System.Windows.Forms.Timer
    Friend WithEvents picHideToolStripBottomLine As PictureBox
    ''' <summary>
    ''' The Global prefix starts the name lookup at the root namespace, so a nested namespace also
    ''' called Framework cannot shadow the XpProgressBar type used for both position bars.
    ''' </summary>
    Friend WithEvents barPosition As Global.Framework.Controls.XpProgressBar
    Friend WithEvents picArtWork As PictureBox
    Friend WithEvents barPosition2 As Global.Framework.Controls.XpProgressBar
    Friend WithEvents mnuNotifyIcon_Setting As ToolStripMenuItem
    Friend WithEvents mnuShowITunes As ToolStripButton
    Friend WithEvents mnuTool_CallExternalProgramPath1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents mnuTool_CallExternalProgramPath2 As ToolStripMenuItem
    Friend WithEvents mnuTool_Reload As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TimerForCheckLyrics As System.Windows.Forms.Timer
    Friend WithEvents mnuArtistList As ToolStripDropDownButton

    'フォームが閉じようとしている理由が「[X]をクリックした時」かどうか
    '[X]をクリックした時は、実際にはフォームを閉じなくて「非表示」になるだけなので、
    'フラグで制御している。
    Private mbCloseReasonEnd As Boolean = False
    '再読み込みがリクエストされたか？
    Private mbReload As Boolean = False

    ''' <summary>
    ''' The constant is only a file name with no folder, so any code that builds a path from it must
    ''' supply the directory itself.
    ''' </summary>
    Private Const ARTWORK_JPG_NM As String = "TempArtWork.jpg"

    '曲聴き流しモードON/OFF
    Private mbSleep As Boolean
    '曲の切り替わりをいくつカウントしたら「曲聴き流しモード」を終了するか？
    Private miSleepTrackCount As Integer
    '「曲聴き流しモード」の期間
    Private mdSleepTime As DateTime
    '寝る（「曲聴き流しモード」）前の音量
    Private miOldSoundVolume As Integer

    ''' <summary>
    ''' As a Boolean field it starts as False, so nothing is flagged as started until code sets it.
    ''' </summary>
    Private mbStartVolumeDownSlowly As Boolean

    ''' <summary>
    ''' These three counters start at zero. The explicit initializers match the Integer default, and
    ''' they run again on each new instance of the form.
    ''' </summary>
    Private miTimerForCheckLyricsCount As Integer = 0
    Private miTrackListPrevCount As Integer = 0
    Private miTrackListNextCount As Integer = 0

    ''' <summary>
    ''' Reading Handle here forces the form's window handle to be created. Field initializers run
    ''' before the constructor body, so this happens before InitializeComponent has set up any
    ''' control.
    ''' </summary>
    Private moHotKey As New MyKey(Handle)

    ''' <summary>
    ''' Field initializers, including the one for moHotKey, run before this body, so the window
    ''' handle already exists when InitializeComponent begins. InitializeComponent must stay the
    ''' first step here, because any statement placed before it would find every control field still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class still disposes even when disposing the
        ' component container throws, so the form's own cleanup is never skipped.
        Try
            ' Managed objects are released only when disposing is True, meaning an explicit
            ' Dispose call rather than finalization. Components is also checked for Nothing, since
            ' the container field is declared here but is never assigned in this class.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose call runs last on both paths, after the container has been
            ' handled, so that the form's own handle and controls are released through the
            ' standard Windows Forms disposal.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
