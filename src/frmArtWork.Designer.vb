<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtWork
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picArtWork = New System.Windows.Forms.PictureBox()
        CType(Me.picArtWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picArtWork
        '
        Me.picArtWork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picArtWork.Location = New System.Drawing.Point(0, 0)
        Me.picArtWork.Name = "picArtWork"
        Me.picArtWork.Size = New System.Drawing.Size(160, 160)
        Me.picArtWork.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picArtWork.TabIndex = 0
        Me.picArtWork.TabStop = False
        '
        'frmArtWork
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 160)
        Me.Controls.Add(Me.picArtWork)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmArtWork"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "アートワーク"
        CType(Me.picArtWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picArtWork As System.Windows.Forms.PictureBox
End Class
