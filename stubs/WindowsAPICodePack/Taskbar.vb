''' <summary>
''' スタンドイン: Windows 7 のタスクバー API の代わり。タスクバーは在るものとし（IsPlatformSupported は True）、
''' タスクバーボタンに出る筈のもの（進捗の状態、値／最大値、サムネイルの切り抜き）を1回の呼び出しにつき1行、標準出力に書く。
''' </summary>
Namespace Taskbar

    Public Enum TaskbarProgressBarState
        NoProgress
        Normal
        Paused
        [Error]
    End Enum

    Public Class TaskbarManager
        Private Shared mobjInstance As New TaskbarManager

        Public Shared ReadOnly Property IsPlatformSupported As Boolean
            Get
                ' Fixed to True, unlike the Windows API Code Pack, which reports support only on
                ' Windows 7 or later.
                Return True
            End Get
        End Property

        Public Shared ReadOnly Property Instance As TaskbarManager
            Get
                Return mobjInstance
            End Get
        End Property

        Public ReadOnly Property TabbedThumbnail As New TabbedThumbnailManager

        Public Sub SetProgressState(ByVal enmState As TaskbarProgressBarState)
            Console.WriteLine("Taskbar: progress state {0}", enmState)
        End Sub

        Public Sub SetProgressValue(ByVal intCurrentValue As Integer, ByVal intMaximumValue As Integer)
            Console.WriteLine("Taskbar: progress value {0}/{1}", intCurrentValue, intMaximumValue)
        End Sub
    End Class

    Public Class TabbedThumbnailManager
        Public Sub SetThumbnailClip(ByVal hWnd As IntPtr, ByVal rctClip As Rectangle)
            Console.WriteLine("Taskbar: thumbnail clip {0},{1} {2}x{3}", rctClip.X, rctClip.Y, rctClip.Width, rctClip.Height)
        End Sub
    End Class

End Namespace
