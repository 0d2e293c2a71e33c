' On a repeat launch, the running instance triggers its tray menu's show item if the tray icon is
' visible, then brings the main window forward.
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            With frmMain
                If .NotifyIcon1.Visible = True Then
                    .mnuNotifyIcon_ShowMe.PerformClick()
                End If

                Dim bolTopMost As Boolean
                bolTopMost = .TopMost
                ' Toggling TopMost on and back raises the window while keeping its setting.
                .TopMost = True
                .TopMost = bolTopMost

                .Activate()
            End With
        End Sub
    End Class
End Namespace
