' Converts a key combination (main key plus Ctrl, Shift, Alt and Win flags) to and from a text
' form such as "{Control}+{Shift}+{F1}", and registers such combinations as system-wide hotkeys on
' one owner window. The shared GetString and GetState methods handle the text round trip and keep
' no state. An instance, built with a window handle, passes each KeyState to RegisterHotKey and
' records both the hotkey id and a packed modifier/key value. HotKeyGetKeyState looks a state up
' by that packed value. HotKeyUnregister releases every recorded id and empties both collections,
' which only HotKeyRegister fills.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Public Class MyKey
#Region "定数宣言"
    Private Const PRE As String = "{"             'キー表現プレフィックス
    Private Const SUF As String = "}"             'キー表現サフィックス
    Private Const PLUS As Char = "+"c             '複数キー接続文字
    ''' <summary>
    ''' Keys has only LWin and RWin members, so Win is written under this fixed name; GetState
    ''' accepts all three spellings.
    ''' </summary>
    Private Const WIN As String = "Win"           'Win

    ''' <summary>
    ''' Bracket keys are written as the literal characters instead of their enum names, and GetState
    ''' maps these characters back.
    ''' </summary>
    Private Const STR1 As String = "["      '「[」文字
    Private Const STR2 As String = "]"      '「]」文字
#End Region
#Region "DllImport"
    Private Declare Function RegisterHotKey Lib "user32" _
    (ByVal hWnd As IntPtr, ByVal id As Integer, _
    ByVal fsModifier As Integer, ByVal vk As Integer) As Integer
    Private Declare Function UnregisterHotKey Lib "user32" _
    (ByVal hWnd As IntPtr, ByVal id As Integer) As Integer
#End Region
#Region "列挙定数"
    ''' <summary>
    ''' Values are the Win32 MOD_ flags. They are passed straight to RegisterHotKey and also packed
    ''' into the hotkey id and the lookup key.
    ''' </summary>
    <Flags()> Private Enum KeyModifiers As Integer
        None = &H0      '修飾キーなし
        Alt = &H1       'Altキー
        Control = &H2   'Ctrlキー
        Shift = &H4     'Shiftキー
        Win = &H8       'Windowsキー
    End Enum
#End Region
#Region "構造体"
    ' =============================================================================
    ' 構造体 : KeyState
    ' -----------------------------------------------------------------------------
    ' 説明   : キー指定構造体
    ' -----------------------------------------------------------------------------
    Public Structure KeyState
        '本体キーコード
        Public KeyCode As System.Windows.Forms.Keys
        'Ctrlフラグ
        Public Control As Boolean
        'Shiftフラグ
        Public Shift As Boolean
        'Altフラグ
        Public Alt As Boolean
        'Winフラグ
        Public Win As Boolean
    End Structure
#End Region
#Region "変数宣言"
    ''' <summary>
    ''' Window that RegisterHotKey binds each hotkey to; Windows posts the WM_HOTKEY messages for
    ''' these hotkeys to this window.
    ''' </summary>
    Private OwnerHandle As IntPtr           'オーナーのウィンドウハンドル
    ''' <summary>
    ''' Holds each id that RegisterHotKey accepted, so HotKeyUnregister can release them all.
    ''' </summary>
    Private aIDs As New List(Of Integer)    '重複防止用ID格納配列
    ''' <summary>
    ''' Keyed by the packed value built in HotKeyRegister: modifier flags in the low 16 bits, key
    ''' code in the high 16 bits.
    ''' </summary>
    Private aKeyStates As New Dictionary(Of IntPtr, KeyState)  '入力チェック用キー情報格納配列
#End Region
#Region "関数 - キー情報文字列取得"
    ' =============================================================================
    ' 関数   : GetString
    ' -----------------------------------------------------------------------------
    ' 説明   : キー情報からキー情報文字列を取得する
    ' 引数   : objKeyState      - (I ) キー情報
    ' -----------------------------------------------------------------------------
    Public Shared Function GetString( _
        ByVal objKeyState As KeyState _
    ) As String

        ' Modifiers are prefixed in the fixed order Win, Control, Shift, Alt, each as "{Name}+",
        ' then the main key is appended; e.g. Control+Shift+F1 gives "{Control}+{Shift}+{F1}".
        Dim strKeyString As String = ""

        'Win指定判定
        If objKeyState.Win = True Then
            strKeyString = strKeyString & PRE & WIN & SUF & PLUS
        End If

        'Ctrl指定判定
        If objKeyState.Control = True Then
            strKeyString = strKeyString & PRE & System.Windows.Forms.Keys.Control.ToString & SUF & PLUS
        End If

        'Shift指定判定
        If objKeyState.Shift = True Then
            strKeyString = strKeyString & PRE & System.Windows.Forms.Keys.Shift.ToString & SUF & PLUS
        End If

        'Alt指定判定
        If objKeyState.Alt = True Then
            strKeyString = strKeyString & PRE & System.Windows.Forms.Keys.Alt.ToString & SUF & PLUS
        End If

        Select Case objKeyState.KeyCode
            ' Without a main key the whole result is empty, even when modifier flags are set.
            Case System.Windows.Forms.Keys.None
                strKeyString = ""
            ' Nothing is appended here, so Control with ControlKey yields "{Control}+" with a
            ' trailing plus; GetState skips the empty piece after it.
            Case System.Windows.Forms.Keys.ControlKey, _
                 System.Windows.Forms.Keys.ShiftKey
            Case System.Windows.Forms.Keys.OemOpenBrackets
                strKeyString = strKeyString & PRE & STR1 & SUF
            Case System.Windows.Forms.Keys.OemCloseBrackets
                strKeyString = strKeyString & PRE & STR2 & SUF
            Case Else
                ' Any other key uses its enum name, e.g. "{F1}" or "{A}".
                strKeyString = strKeyString & PRE & objKeyState.KeyCode.ToString & SUF
        End Select

        Return strKeyString

    End Function
#End Region
#Region "関数 - キー情報取得"
    ' =============================================================================
    ' 関数   : GetState
    ' -----------------------------------------------------------------------------
    ' 説明   : キー情報文字列からキー情報を取得する
    ' 引数   : strKeyString     - (I ) キー情報文字列
    ' -----------------------------------------------------------------------------
    Public Shared Function GetState( _
        ByVal strKeyString As String _
    ) As KeyState

        ' Starts as the default state (KeyCode None, all flags False). Flags are only ever set to
        ' True, so repeated modifier tokens are harmless; the last main-key token wins.
        Dim objKeyState As New KeyState
        Dim strTarget As String
        Dim objKeyManager As KeysConverter

        ' Empty pieces from leading, trailing or doubled plus signs are skipped.
        For Each strTarget In strKeyString.Split(PLUS)

            If strTarget = "" Then
                Continue For
            End If

            ' Each piece goes through MyCnv.ReplacePrefix and ReplaceSuffix with PRE, SUF and an
            ' empty replacement before it is compared with the bare names below.
            strTarget = MyCnv.ReplacePrefix(strTarget, PRE, "")
            strTarget = MyCnv.ReplaceSuffix(strTarget, SUF, "")

            Select Case strTarget
                Case System.Windows.Forms.Keys.Control.ToString
                    objKeyState.Control = True
                Case System.Windows.Forms.Keys.Shift.ToString
                    objKeyState.Shift = True
                Case System.Windows.Forms.Keys.Alt.ToString
                    objKeyState.Alt = True
                Case System.Windows.Forms.Keys.LWin.ToString, _
                     System.Windows.Forms.Keys.RWin.ToString, _
                     WIN
                    objKeyState.Win = True
                Case Else
                    Select Case strTarget
                        Case STR1
                            objKeyState.KeyCode = System.Windows.Forms.Keys.OemOpenBrackets
                        Case STR2
                            objKeyState.KeyCode = System.Windows.Forms.Keys.OemCloseBrackets
                        Case Else
                            ' Any name not matched above is parsed by KeysConverter. On a parse
                            ' error a message is shown, and Return Nothing yields the default
                            ' KeyState, which discards flags parsed from earlier pieces.
                            Try
                                objKeyManager = New KeysConverter
                                objKeyState.KeyCode = objKeyManager.ConvertFromString(strTarget)
                            Catch ex As Exception
                                MyCommon.ShowMsg(Nothing, _
                                                 "キー情報取得時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                                                 "キー文字列:" & strTarget & vbCrLf & _
                                                 "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                                                 "エラーメッセージ：" & vbCrLf & _
                                                 ex.Message, _
                                                 MsgBoxStyle.Exclamation, _
                                                 Nothing)
                                Return Nothing
                            End Try
                    End Select
            End Select

        Next

        Return objKeyState

    End Function
    ' =============================================================================
    ' 関数   : GetState
    ' -----------------------------------------------------------------------------
    ' 説明   : 指定キー情報を生成する
    ' 引数   : objKeyCode       - (I ) キー情報
    '        : isControl        - (I ) Ctrlキー状態
    '        : isShift          - (I ) Shiftキー状態
    '        : isAlt            - (I ) Altキー状態
    '        : isWin            - (I ) Winキー状態
    ' -----------------------------------------------------------------------------
    Public Shared Function GetState( _
        ByVal objKeyCode As System.Windows.Forms.Keys, _
        Optional ByVal isControl As Boolean = False, _
        Optional ByVal isShift As Boolean = False, _
        Optional ByVal isAlt As Boolean = False, _
        Optional ByVal isWin As Boolean = False _
    ) As KeyState

        ' Builds a state from its parts without validation; every flag defaults to False.
        Return New KeyState With {.KeyCode = objKeyCode, _
                                  .Control = isControl, _
                                  .Shift = isShift, _
                                  .Alt = isAlt, _
                                  .Win = isWin}

    End Function
#End Region
#Region "コンストラクタ"
    ' =============================================================================
    ' コンストラクタ : MyKey
    ' -----------------------------------------------------------------------------
    ' 説明   : クラス新規作成時処理
    ' 引数   : hWnd             - (I ) オーナーのウィンドウハンドル
    ' -----------------------------------------------------------------------------
    Public Sub New(ByVal hWnd As IntPtr)

        'ウィンドウハンドル保持
        OwnerHandle = hWnd

    End Sub
#End Region
#Region "関数 - ホットキー登録"
    ' =============================================================================
    ' 関数   : HotKeyRegister
    ' -----------------------------------------------------------------------------
    ' 説明   : ホットキーを登録する
    ' 引数   : objKeyState      - (I ) キー情報
    ' -----------------------------------------------------------------------------
    Public Function HotKeyRegister(objKeyState As KeyState) As Boolean

        ' Collects the KeyState flags into one Win32 modifier mask.
        Dim objKeyModifiers As KeyModifiers = KeyModifiers.None
        Dim idHotKey As Integer
        Dim objParam As New IntPtr

        'キー指定判定
        If objKeyState.Control = True Then
            objKeyModifiers = objKeyModifiers Or KeyModifiers.Control
        End If
        If objKeyState.Shift = True Then
            objKeyModifiers = objKeyModifiers Or KeyModifiers.Shift
        End If
        If objKeyState.Alt = True Then
            objKeyModifiers = objKeyModifiers Or KeyModifiers.Alt
        End If
        If objKeyState.Win = True Then
            objKeyModifiers = objKeyModifiers Or KeyModifiers.Win
        End If

        Try
            'ID生成
            idHotKey = objKeyState.KeyCode Or (objKeyModifiers * &H100)
            ' This matches the WM_HOTKEY lParam layout; for the same Ctrl+Shift+F1 it is &H700006.
            ' An incoming lParam can therefore be used as the key for HotKeyGetKeyState.
            objParam = CType((CInt(objKeyModifiers) Or (CInt(objKeyState.KeyCode) * &H10000)), System.IntPtr)

            'ホットキー登録
            If RegisterHotKey(OwnerHandle, idHotKey, objKeyModifiers, objKeyState.KeyCode) = 0 Then
                ' A zero result means failure. Nothing is recorded, so HotKeyUnregister never
                ' tries to release this id.
                Return False
            End If
            'ID保持
            aIDs.Add(idHotKey)
            'キー情報追加
            aKeyStates.Add(objParam, objKeyState)

            ' True is returned only after the hotkey has been registered and both records have
            ' been added.
            Return True
        Catch ex As Exception
            ' Any exception is reported with its type and message, and False is returned.
            MyCommon.ShowMsg(Nothing, _
                             "ホットキー登録時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation, _
                             Nothing)
            Return False
        End Try

    End Function
#End Region
#Region "関数 - キー情報取得"
    ' =============================================================================
    ' 関数   : HotKeyGetKeyState
    ' -----------------------------------------------------------------------------
    ' 説明   : キー情報取得
    ' 戻り値 : 取得キー情報
    ' -----------------------------------------------------------------------------
    Public Function HotKeyGetKeyState(objParam As IntPtr) As KeyState

        'キー情報がない場合は空のキー情報を返却
        If Not aKeyStates.ContainsKey(objParam) Then
            ' Nothing for a structure is the default KeyState (KeyCode None, all flags False),
            ' which GetString turns into an empty string.
            Return Nothing
        End If

        'キー情報取得
        Return aKeyStates(objParam)


    End Function
#End Region
#Region "関数 - ホットキー登録解除"
    ' =============================================================================
    ' 関数   : HotKeyUnregister
    ' -----------------------------------------------------------------------------
    ' 説明   : ホットキーの登録を解除する
    ' -----------------------------------------------------------------------------
    Public Function HotKeyUnregister() As Boolean

        Dim idHotKey As Integer
        Dim isResult As Boolean

        Try
            ' Every recorded id is tried even after one fails; the result is False if any release
            ' failed, and True for an empty list.
            isResult = True
            For Each idHotKey In aIDs
                If UnregisterHotKey(OwnerHandle, idHotKey) = 0 Then
                    isResult = False
                End If
            Next
            ' Both collections are cleared whatever the results were, so failed ids are not
            ' retried on a later call.
            aIDs.Clear()
            aKeyStates.Clear()

            Return isResult
        Catch ex As Exception
            ' Any exception is reported with its type and message, and False is returned.
            MyCommon.ShowMsg(Nothing, _
                             "ホットキー解除時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation, _
                             Nothing)
            Return False
        End Try

    End Function
#End Region


End Class
