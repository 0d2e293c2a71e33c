''' <summary>
''' Puts the machine to sleep, into hibernation or into shutdown, each through a shared method that
''' returns False after showing an error through MyCommon.ShowMsg if anything throws. Sleep and
''' hibernate call Application.SetSuspendState with the chosen PowerState, isForce as the force flag
''' and wake events disabled, and return True whenever that call does not throw. Shutdown starts
''' shutdown.exe with -s, adds -f when isForce is set, hides any console window, then calls
''' Application.Exit so this program closes itself. The methods share no state and need no call
''' order.
''' </summary>
Public Class MyOS

    Public Shared Function SetStandby( _
        ByVal isForce As Boolean _
    ) As Boolean

        Try
            Application.SetSuspendState(PowerState.Suspend, isForce, True)
            Return True
        Catch ex As Exception
            MyCommon.ShowMsg(Nothing, _
                             "スリープ移行時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation, _
                             Nothing)
            Return False
        End Try

    End Function

    Public Shared Function SetHibernate( _
        ByVal isForce As Boolean _
    ) As Boolean

        Try
            Application.SetSuspendState(PowerState.Hibernate, isForce, True)
            Return True
        Catch ex As Exception
            MyCommon.ShowMsg(Nothing, _
                             "休止状態移行時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation, _
                             Nothing)
            Return False
        End Try

    End Function

    Public Shared Function SetShutdown( _
        ByVal isForce As Boolean _
    ) As Boolean

        Dim objStartInfo As System.Diagnostics.ProcessStartInfo

        Try
            'アプリケーション起動情報生成
            objStartInfo = New System.Diagnostics.ProcessStartInfo
            objStartInfo.FileName = "shutdown.exe"
            objStartInfo.Arguments = "-s"
            If isForce Then
                objStartInfo.Arguments &= " -f"
            End If
            objStartInfo.CreateNoWindow = True

            'アプリケーション起動
            System.Diagnostics.Process.Start(objStartInfo)

            Application.Exit()

            Return True
        Catch ex As Exception
            MyCommon.ShowMsg(Nothing, _
                             "シャットダウン移行時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "エラータイプ:" & ex.GetType.ToString & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation, _
                             Nothing)
            Return False
        End Try

    End Function

End Class
