''' <summary>
''' Fills the about dialog's caption and labels from the application's assembly information when the
''' form loads.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = .Title & " について"
            lblTitle.Text = .Title
            lblVersion.Text = "バージョン " & .Version.ToString
            lblCopyright.Text = .Copyright
        End With
    End Sub

End Class
