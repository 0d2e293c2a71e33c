<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSleepTimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSleepTimer))
        Me.grpWayOfSleep = New System.Windows.Forms.GroupBox
        Me.txtVolumeDownSlowlyRate = New System.Windows.Forms.NumericUpDown
        Me.chkVolumeDownSlowly = New System.Windows.Forms.CheckBox
        Me.txtSleepTime = New System.Windows.Forms.MaskedTextBox
        Me.txtSleepMinute = New System.Windows.Forms.NumericUpDown
        Me.txtSleepTrackCount = New System.Windows.Forms.NumericUpDown
        Me.optWayOfSleep2 = New System.Windows.Forms.RadioButton
        Me.optWayOfSleep1 = New System.Windows.Forms.RadioButton
        Me.grpProcOnSleep = New System.Windows.Forms.GroupBox
        Me.chkForceSleep = New System.Windows.Forms.CheckBox
        Me.optProcOnSleep4 = New System.Windows.Forms.RadioButton
        Me.optProcOnSleep3 = New System.Windows.Forms.RadioButton
        Me.optProcOnSleep2 = New System.Windows.Forms.RadioButton
        Me.optProcOnSleep1 = New System.Windows.Forms.RadioButton
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TimerForSleepTime = New System.Windows.Forms.Timer(Me.components)
        Me.grpWayOfSleep.SuspendLayout()
        CType(Me.txtVolumeDownSlowlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSleepMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSleepTrackCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProcOnSleep.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWayOfSleep
        '
        Me.grpWayOfSleep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWayOfSleep.Controls.Add(Me.txtVolumeDownSlowlyRate)
        Me.grpWayOfSleep.Controls.Add(Me.chkVolumeDownSlowly)
        Me.grpWayOfSleep.Controls.Add(Me.txtSleepTime)
        Me.grpWayOfSleep.Controls.Add(Me.txtSleepMinute)
        Me.grpWayOfSleep.Controls.Add(Me.txtSleepTrackCount)
        Me.grpWayOfSleep.Controls.Add(Me.optWayOfSleep2)
        Me.grpWayOfSleep.Controls.Add(Me.optWayOfSleep1)
        Me.grpWayOfSleep.Location = New System.Drawing.Point(12, 10)
        Me.grpWayOfSleep.Name = "grpWayOfSleep"
        Me.grpWayOfSleep.Size = New System.Drawing.Size(247, 117)
        Me.grpWayOfSleep.TabIndex = 0
        Me.grpWayOfSleep.TabStop = False
        Me.grpWayOfSleep.Text = "停止条件"
        '
        'txtVolumeDownSlowlyRate
        '
        Me.txtVolumeDownSlowlyRate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_txtVolumeDownSlowlyRate_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtVolumeDownSlowlyRate.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_chkVolumeDownSlowly_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtVolumeDownSlowlyRate.Enabled = Global.iTunesController.My.MySettings.Default.frmSleepTimer_chkVolumeDownSlowly_Checked
        Me.txtVolumeDownSlowlyRate.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtVolumeDownSlowlyRate.Location = New System.Drawing.Point(122, 71)
        Me.txtVolumeDownSlowlyRate.Maximum = New Decimal(New Integer() {95, 0, 0, 0})
        Me.txtVolumeDownSlowlyRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtVolumeDownSlowlyRate.Name = "txtVolumeDownSlowlyRate"
        Me.txtVolumeDownSlowlyRate.Size = New System.Drawing.Size(39, 19)
        Me.txtVolumeDownSlowlyRate.TabIndex = 6
        Me.txtVolumeDownSlowlyRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVolumeDownSlowlyRate.Value = Global.iTunesController.My.MySettings.Default.frmSleepTimer_txtVolumeDownSlowlyRate_Value
        '
        'chkVolumeDownSlowly
        '
        Me.chkVolumeDownSlowly.Checked = Global.iTunesController.My.MySettings.Default.frmSleepTimer_chkVolumeDownSlowly_Checked
        Me.chkVolumeDownSlowly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVolumeDownSlowly.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_chkVolumeDownSlowly_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkVolumeDownSlowly.Location = New System.Drawing.Point(25, 74)
        Me.chkVolumeDownSlowly.Name = "chkVolumeDownSlowly"
        Me.chkVolumeDownSlowly.Size = New System.Drawing.Size(216, 37)
        Me.chkVolumeDownSlowly.TabIndex = 5
        Me.chkVolumeDownSlowly.Text = "残り再生時間の　　　　　 %を過ぎたら" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "徐々にボリュームを下げる"
        Me.chkVolumeDownSlowly.UseVisualStyleBackColor = True
        '
        'txtSleepTime
        '
        Me.txtSleepTime.Location = New System.Drawing.Point(138, 47)
        Me.txtSleepTime.Mask = "00:00:00"
        Me.txtSleepTime.Name = "txtSleepTime"
        Me.txtSleepTime.Size = New System.Drawing.Size(48, 19)
        Me.txtSleepTime.TabIndex = 4
        Me.txtSleepTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSleepMinute
        '
        Me.txtSleepMinute.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_txtSleepMinute_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSleepMinute.Location = New System.Drawing.Point(51, 48)
        Me.txtSleepMinute.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.txtSleepMinute.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSleepMinute.Name = "txtSleepMinute"
        Me.txtSleepMinute.Size = New System.Drawing.Size(50, 19)
        Me.txtSleepMinute.TabIndex = 3
        Me.txtSleepMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSleepMinute.Value = Global.iTunesController.My.MySettings.Default.frmSleepTimer_txtSleepMinute_Value
        '
        'txtSleepTrackCount
        '
        Me.txtSleepTrackCount.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_txtSleepTrackCount_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSleepTrackCount.Location = New System.Drawing.Point(51, 18)
        Me.txtSleepTrackCount.Name = "txtSleepTrackCount"
        Me.txtSleepTrackCount.Size = New System.Drawing.Size(50, 19)
        Me.txtSleepTrackCount.TabIndex = 1
        Me.txtSleepTrackCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSleepTrackCount.Value = Global.iTunesController.My.MySettings.Default.frmSleepTimer_txtSleepTrackCount_Value
        '
        'optWayOfSleep2
        '
        Me.optWayOfSleep2.AutoSize = True
        Me.optWayOfSleep2.Location = New System.Drawing.Point(12, 48)
        Me.optWayOfSleep2.Name = "optWayOfSleep2"
        Me.optWayOfSleep2.Size = New System.Drawing.Size(222, 16)
        Me.optWayOfSleep2.TabIndex = 2
        Me.optWayOfSleep2.Text = "あと　　　　　　　分後 (　　　 　　　) に停止"
        Me.optWayOfSleep2.UseVisualStyleBackColor = True
        '
        'optWayOfSleep1
        '
        Me.optWayOfSleep1.AutoSize = True
        Me.optWayOfSleep1.Checked = True
        Me.optWayOfSleep1.Location = New System.Drawing.Point(12, 18)
        Me.optWayOfSleep1.Name = "optWayOfSleep1"
        Me.optWayOfSleep1.Size = New System.Drawing.Size(143, 16)
        Me.optWayOfSleep1.TabIndex = 0
        Me.optWayOfSleep1.TabStop = True
        Me.optWayOfSleep1.Text = "あと　　　　　　　曲で停止"
        Me.optWayOfSleep1.UseVisualStyleBackColor = True
        '
        'grpProcOnSleep
        '
        Me.grpProcOnSleep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpProcOnSleep.Controls.Add(Me.chkForceSleep)
        Me.grpProcOnSleep.Controls.Add(Me.optProcOnSleep4)
        Me.grpProcOnSleep.Controls.Add(Me.optProcOnSleep3)
        Me.grpProcOnSleep.Controls.Add(Me.optProcOnSleep2)
        Me.grpProcOnSleep.Controls.Add(Me.optProcOnSleep1)
        Me.grpProcOnSleep.Location = New System.Drawing.Point(12, 136)
        Me.grpProcOnSleep.Name = "grpProcOnSleep"
        Me.grpProcOnSleep.Size = New System.Drawing.Size(247, 130)
        Me.grpProcOnSleep.TabIndex = 1
        Me.grpProcOnSleep.TabStop = False
        Me.grpProcOnSleep.Text = "停止後の動作"
        '
        'chkForceSleep
        '
        Me.chkForceSleep.AutoSize = True
        Me.chkForceSleep.Checked = Global.iTunesController.My.MySettings.Default.frmSleepTimer_chkForceSleep_Checked
        Me.chkForceSleep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkForceSleep.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.iTunesController.My.MySettings.Default, "frmSleepTimer_chkForceSleep_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkForceSleep.Location = New System.Drawing.Point(25, 104)
        Me.chkForceSleep.Name = "chkForceSleep"
        Me.chkForceSleep.Size = New System.Drawing.Size(120, 16)
        Me.chkForceSleep.TabIndex = 4
        Me.chkForceSleep.Text = "強制的に終了させる"
        Me.chkForceSleep.UseVisualStyleBackColor = True
        '
        'optProcOnSleep4
        '
        Me.optProcOnSleep4.AutoSize = True
        Me.optProcOnSleep4.Location = New System.Drawing.Point(12, 84)
        Me.optProcOnSleep4.Name = "optProcOnSleep4"
        Me.optProcOnSleep4.Size = New System.Drawing.Size(83, 16)
        Me.optProcOnSleep4.TabIndex = 3
        Me.optProcOnSleep4.TabStop = True
        Me.optProcOnSleep4.Text = "シャットダウン"
        Me.optProcOnSleep4.UseVisualStyleBackColor = True
        '
        'optProcOnSleep3
        '
        Me.optProcOnSleep3.AutoSize = True
        Me.optProcOnSleep3.Location = New System.Drawing.Point(12, 62)
        Me.optProcOnSleep3.Name = "optProcOnSleep3"
        Me.optProcOnSleep3.Size = New System.Drawing.Size(71, 16)
        Me.optProcOnSleep3.TabIndex = 2
        Me.optProcOnSleep3.TabStop = True
        Me.optProcOnSleep3.Text = "休止状態"
        Me.optProcOnSleep3.UseVisualStyleBackColor = True
        '
        'optProcOnSleep2
        '
        Me.optProcOnSleep2.AutoSize = True
        Me.optProcOnSleep2.Location = New System.Drawing.Point(12, 40)
        Me.optProcOnSleep2.Name = "optProcOnSleep2"
        Me.optProcOnSleep2.Size = New System.Drawing.Size(68, 16)
        Me.optProcOnSleep2.TabIndex = 1
        Me.optProcOnSleep2.TabStop = True
        Me.optProcOnSleep2.Text = "スタンバイ"
        Me.optProcOnSleep2.UseVisualStyleBackColor = True
        '
        'optProcOnSleep1
        '
        Me.optProcOnSleep1.AutoSize = True
        Me.optProcOnSleep1.Checked = True
        Me.optProcOnSleep1.Location = New System.Drawing.Point(12, 18)
        Me.optProcOnSleep1.Name = "optProcOnSleep1"
        Me.optProcOnSleep1.Size = New System.Drawing.Size(73, 16)
        Me.optProcOnSleep1.TabIndex = 0
        Me.optProcOnSleep1.TabStop = True
        Me.optProcOnSleep1.Text = "何もしない"
        Me.optProcOnSleep1.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 272)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(261, 33)
        Me.FlowLayoutPanel1.TabIndex = 19
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(176, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 26)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = " キャンセル"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(88, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(82, 26)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = " OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TimerForSleepTime
        '
        Me.TimerForSleepTime.Interval = 1000
        '
        'frmSleepTimer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(273, 311)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.grpProcOnSleep)
        Me.Controls.Add(Me.grpWayOfSleep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSleepTimer"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "iTunes スリープタイマー"
        Me.grpWayOfSleep.ResumeLayout(False)
        Me.grpWayOfSleep.PerformLayout()
        CType(Me.txtVolumeDownSlowlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSleepMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSleepTrackCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProcOnSleep.ResumeLayout(False)
        Me.grpProcOnSleep.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWayOfSleep As System.Windows.Forms.GroupBox
    Friend WithEvents txtSleepTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtSleepMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSleepTrackCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents optWayOfSleep2 As System.Windows.Forms.RadioButton
    Friend WithEvents optWayOfSleep1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpProcOnSleep As System.Windows.Forms.GroupBox
    Friend WithEvents chkForceSleep As System.Windows.Forms.CheckBox
    Friend WithEvents optProcOnSleep4 As System.Windows.Forms.RadioButton
    Friend WithEvents optProcOnSleep3 As System.Windows.Forms.RadioButton
    Friend WithEvents optProcOnSleep2 As System.Windows.Forms.RadioButton
    Friend WithEvents optProcOnSleep1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkVolumeDownSlowly As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TimerForSleepTime As System.Windows.Forms.Timer
    Friend WithEvents txtVolumeDownSlowlyRate As System.Windows.Forms.NumericUpDown
End Class
