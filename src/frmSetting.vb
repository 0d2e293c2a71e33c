<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so handler methods can attach through Handles
    ''' clauses, and assigning a new control to a field moves those handlers to the new instance;
    ''' Friend lets other code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnLyricsFont As Button
    Friend WithEvents btnLyricsBackColor As Button
    ''' <summary>
    ''' FontDialog1 and ToolTip1 are components rather than controls, so they cannot be placed
    ''' inside a tab page or group box the way the other fields can.
    ''' </summary>
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents GroupBox3 As GroupBox
    ''' <summary>
    ''' The NumericUpDown fields give Decimal values kept within each control's Minimum and Maximum,
    ''' so code reading them gets a bounded number rather than free text that needs parsing.
    ''' </summary>
    Friend WithEvents txtTrackListPrev As NumericUpDown
    Friend WithEvents txtTrackListNext As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabShow1 As TabPage
    Friend WithEvents tabAction As TabPage
    Friend WithEvents chkShowPosition As CheckBox
    Friend WithEvents chkShowLyrics As CheckBox
    Friend WithEvents chkShowArtWork As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboArtWorkPosition As ComboBox
    Friend WithEvents cboArtWorkSize As ComboBox
    Friend WithEvents tabKeys As TabPage
    Friend WithEvents txtKey_PlayPause As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtKey_MoveTrackNext As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtKey_VolumeDown As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtKey_VolumeUp As TextBox
    Friend WithEvents txtKey_MoveTrackPrev As TextBox
    Friend WithEvents txtMovePositionSecond1 As NumericUpDown
    Friend WithEvents txtKey_MovePositionPrev1 As TextBox
    Friend WithEvents txtKey_MovePositionNext1 As TextBox
    Friend WithEvents txtKey_MovePositionPrev2 As TextBox
    Friend WithEvents txtKey_MovePositionNext2 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtMovePositionSecond2 As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents txtKey_Close As TextBox
    Friend WithEvents barOpacity As TrackBar
    Friend WithEvents chkWindowMinimized As CheckBox
    Friend WithEvents chkShowOnMouseOverOnly As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtKey_ShowFrmSetting As TextBox
    Friend WithEvents chkShowInTaskTray As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkEndWithITunes As CheckBox
    Friend WithEvents tabETC As TabPage
    Friend WithEvents btnDeleteUserConfig As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents txtVolumeChangeValue As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents txtKey_End As TextBox
    Friend WithEvents txtTrackInfoFormat_TitleNm As TextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtTrackInfoFormat_TrackListNm As TextBox
    Friend WithEvents chkScrollTitleNm As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents txtScrollTitleNmWaitSec As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents txtKey_RepeatB As TextBox
    Friend WithEvents txtKey_RepeatA As TextBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents btnUpgrade As Button
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents btnMoveButtonDown As Button
    Friend WithEvents btnMoveButtonUp As Button
    Friend WithEvents tabShow2 As TabPage
    Friend WithEvents chkStopWithITunes As CheckBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents txtTimerForWatchITunesInterval As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents chkTopMost As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents grpShowInTaskTray As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents cboTaskTrayOnClickLeft1 As ComboBox
    Friend WithEvents cboTaskTrayOnDoubleClick As ComboBox
    ''' <summary>
    ''' lstShowButtons and dgvTrackInfoFormat each hold several rows of entries, unlike the
    ''' single-value check boxes, combo boxes and text boxes above.
    ''' </summary>
    Friend WithEvents lstShowButtons As ListView
    Friend WithEvents Label16 As Label
    Friend WithEvents dgvTrackInfoFormat As DataGridView
    Friend WithEvents Label2 As Label

#Region " 定数定義 "

    ''' <summary>
    ''' Display text meaning that entries from here on are right-aligned; keeping it as a constant
    ''' means the same string can be written into a list and later found again by comparing an
    ''' item's text.
    ''' </summary>
    Private Const SHOW_BUTTONS_RIGHT As String = "[ 以下右寄せ ]"
    ''' <summary>
    ''' A row of dashes held as a constant, so text written with it can later be recognised by an
    ''' exact comparison.
    ''' </summary>
    Private Const SHOW_BUTTONS_SEPARATOR As String = "----------"

#End Region

    ''' <summary>
    ''' The control fields are Nothing until assigned, and nothing else in this constructor assigns
    ''' them, so any setup that reads the controls belongs after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws, so the window and its child controls are still released.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' not during finalization; the Nothing check skips it when no container was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form tell explicit disposal apart from
            ' finalizer cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
