<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTool_CnvGenreJpToEn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTool_CnvGenreJpToEn))
        Me.txtCnvList = New System.Windows.Forms.TextBox()
        Me.lblProcessing = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnCnv = New System.Windows.Forms.ToolStripButton()
        Me.btnCnvFromLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCnvList
        '
        Me.txtCnvList.AcceptsReturn = True
        Me.txtCnvList.AcceptsTab = True
        Me.txtCnvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCnvList.Location = New System.Drawing.Point(0, 25)
        Me.txtCnvList.Multiline = True
        Me.txtCnvList.Name = "txtCnvList"
        Me.txtCnvList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCnvList.Size = New System.Drawing.Size(330, 298)
        Me.txtCnvList.TabIndex = 2
        Me.txtCnvList.WordWrap = False
        '
        'lblProcessing
        '
        Me.lblProcessing.AutoSize = True
        Me.lblProcessing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProcessing.Location = New System.Drawing.Point(66, 142)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.Padding = New System.Windows.Forms.Padding(10)
        Me.lblProcessing.Size = New System.Drawing.Size(157, 34)
        Me.lblProcessing.TabIndex = 3
        Me.lblProcessing.Text = "処理中です…(9999/9999)"
        Me.lblProcessing.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.btnCnv, Me.btnCnvFromLog})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(330, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(55, 22)
        Me.btnClose.Text = "閉じる"
        '
        'btnCnv
        '
        Me.btnCnv.Image = CType(resources.GetObject("btnCnv.Image"), System.Drawing.Image)
        Me.btnCnv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCnv.Name = "btnCnv"
        Me.btnCnv.Size = New System.Drawing.Size(73, 22)
        Me.btnCnv.Text = "変換開始"
        '
        'btnCnvFromLog
        '
        Me.btnCnvFromLog.Image = CType(resources.GetObject("btnCnvFromLog.Image"), System.Drawing.Image)
        Me.btnCnvFromLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCnvFromLog.Name = "btnCnvFromLog"
        Me.btnCnvFromLog.Size = New System.Drawing.Size(104, 22)
        Me.btnCnvFromLog.Text = "ログから元に戻す"
        Me.btnCnvFromLog.Visible = False
        '
        'frmTool_CnvGenreJpToEn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 323)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.txtCnvList)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTool_CnvGenreJpToEn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "日本語のジャンル名を英語に一括変換"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCnvList As System.Windows.Forms.TextBox
    Friend WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCnv As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCnvFromLog As System.Windows.Forms.ToolStripButton
End Class
