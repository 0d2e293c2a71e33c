''' <summary>
''' Sizes the artwork window at load and places it against one edge of its owner window.
''' </summary>
Public Class frmArtWork

    ''' <summary>
    ''' 設定の大きさにして、オーナー（コントローラ）の左・右・上・下に並べる。
    ''' </summary>
    Private Sub frmArtWork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = frmMain.GetArtWorkSize()
        ' Me.Owner must be set before the form loads, because its bounds are read here.
        With Me.Owner
            ' Each case puts the window flush against the matching owner edge, lined up with the
            ' owner's top or left. Any other setting keeps the default location.
            Select Case My.Settings.frmSetting_cboArtWorkPosition_Text
                Case "左"
                    Me.Location = New Point(.Left - Me.Width, .Top)
                Case "右"
                    Me.Location = New Point(.Right, .Top)
                Case "上"
                    Me.Location = New Point(.Left, .Top - Me.Height)
                Case "下"
                    Me.Location = New Point(.Left, .Bottom)
            End Select
        End With
    End Sub

End Class
