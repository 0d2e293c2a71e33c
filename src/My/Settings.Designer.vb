Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmMain_TopMost() As Boolean
            Get
                Return CType(Me("frmMain_TopMost"),Boolean)
            End Get
            Set
                Me("frmMain_TopMost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkEndWithITunes_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkEndWithITunes_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkEndWithITunes_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkGlobalHotKeyWithNoError_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkGlobalHotKeyWithNoError_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkGlobalHotKeyWithNoError_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkGlobalHotKeyWithWinKey_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkGlobalHotKeyWithWinKey_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkGlobalHotKeyWithWinKey_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkScrollTitleNm_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkScrollTitleNm_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkScrollTitleNm_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowArtWork_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowArtWork_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowArtWork_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkShowInTaskTrayOnClose_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowInTaskTrayOnClose_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowInTaskTrayOnClose_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowInTaskTray_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowInTaskTray_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowInTaskTray_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowInTaskbar_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowInTaskbar_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowInTaskbar_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowLyrics_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowLyrics_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowLyrics_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkShowMinMaxBox_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowMinMaxBox_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowMinMaxBox_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowOnMouseOverOnlyWithWidth_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkShowOnMouseOverOnly_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowOnMouseOverOnly_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowOnMouseOverOnly_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowPosition_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowPosition_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowPosition_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmSetting_chkShowTaskbarProgressState_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkShowTaskbarProgressState_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkShowTaskbarProgressState_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkStopWithITunes_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkStopWithITunes_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkStopWithITunes_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_chkWindowMinimized_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_chkWindowMinimized_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_chkWindowMinimized_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSetting_optGlobalHotKey_Checked() As Boolean
            Get
                Return CType(Me("frmSetting_optGlobalHotKey_Checked"),Boolean)
            End Get
            Set
                Me("frmSetting_optGlobalHotKey_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSleepTimer_chkForceSleep_Checked() As Boolean
            Get
                Return CType(Me("frmSleepTimer_chkForceSleep_Checked"),Boolean)
            End Get
            Set
                Me("frmSleepTimer_chkForceSleep_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmSleepTimer_chkVolumeDownSlowly_Checked() As Boolean
            Get
                Return CType(Me("frmSleepTimer_chkVolumeDownSlowly_Checked"),Boolean)
            End Get
            Set
                Me("frmSleepTimer_chkVolumeDownSlowly_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("歌詞の右下")>  _
        Public Property frmSetting_cboArtWorkPosition_Text() As String
            Get
                Return CType(Me("frmSetting_cboArtWorkPosition_Text"),String)
            End Get
            Set
                Me("frmSetting_cboArtWorkPosition_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80×80")>  _
        Public Property frmSetting_cboArtWorkSize_Text() As String
            Get
                Return CType(Me("frmSetting_cboArtWorkSize_Text"),String)
            End Get
            Set
                Me("frmSetting_cboArtWorkSize_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("コントローラを表示")>  _
        Public Property frmSetting_cboTaskTrayOnClickLeft1_Text() As String
            Get
                Return CType(Me("frmSetting_cboTaskTrayOnClickLeft1_Text"),String)
            End Get
            Set
                Me("frmSetting_cboTaskTrayOnClickLeft1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("再生／一時停止")>  _
        Public Property frmSetting_cboTaskTrayOnClickLeft2_Text() As String
            Get
                Return CType(Me("frmSetting_cboTaskTrayOnClickLeft2_Text"),String)
            End Get
            Set
                Me("frmSetting_cboTaskTrayOnClickLeft2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("次の曲へ")>  _
        Public Property frmSetting_cboTaskTrayOnClickMiddle1_Text() As String
            Get
                Return CType(Me("frmSetting_cboTaskTrayOnClickMiddle1_Text"),String)
            End Get
            Set
                Me("frmSetting_cboTaskTrayOnClickMiddle1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("前の曲へ")>  _
        Public Property frmSetting_cboTaskTrayOnClickMiddle2_Text() As String
            Get
                Return CType(Me("frmSetting_cboTaskTrayOnClickMiddle2_Text"),String)
            End Get
            Set
                Me("frmSetting_cboTaskTrayOnClickMiddle2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("緑色")>  _
        Public Property frmSetting_cboTaskbarProgressStateColor1() As String
            Get
                Return CType(Me("frmSetting_cboTaskbarProgressStateColor1"),String)
            End Get
            Set
                Me("frmSetting_cboTaskbarProgressStateColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("黄色")>  _
        Public Property frmSetting_cboTaskbarProgressStateColor2() As String
            Get
                Return CType(Me("frmSetting_cboTaskbarProgressStateColor2"),String)
            End Get
            Set
                Me("frmSetting_cboTaskbarProgressStateColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtExternalProgramPath1_Text() As String
            Get
                Return CType(Me("frmSetting_txtExternalProgramPath1_Text"),String)
            End Get
            Set
                Me("frmSetting_txtExternalProgramPath1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtExternalProgramPath2_Text() As String
            Get
                Return CType(Me("frmSetting_txtExternalProgramPath2_Text"),String)
            End Get
            Set
                Me("frmSetting_txtExternalProgramPath2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Space}")>  _
        Public Property frmSetting_txtKey_PlayPause_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_PlayPause_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_PlayPause_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{Left}")>  _
        Public Property frmSetting_txtKey_MoveTrackPrev_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MoveTrackPrev_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MoveTrackPrev_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{Right}")>  _
        Public Property frmSetting_txtKey_MoveTrackNext_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MoveTrackNext_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MoveTrackNext_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Left}")>  _
        Public Property frmSetting_txtKey_MovePositionPrev1_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MovePositionPrev1_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MovePositionPrev1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Right}")>  _
        Public Property frmSetting_txtKey_MovePositionNext1_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MovePositionNext1_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MovePositionNext1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Shift}+{Left}")>  _
        Public Property frmSetting_txtKey_MovePositionPrev2_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MovePositionPrev2_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MovePositionPrev2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Shift}+{Right}")>  _
        Public Property frmSetting_txtKey_MovePositionNext2_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_MovePositionNext2_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_MovePositionNext2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Up}")>  _
        Public Property frmSetting_txtKey_VolumeUp_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_VolumeUp_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_VolumeUp_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Down}")>  _
        Public Property frmSetting_txtKey_VolumeDown_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_VolumeDown_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_VolumeDown_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{S}")>  _
        Public Property frmSetting_txtKey_State_Shuffle_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Shuffle_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Shuffle_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{R}")>  _
        Public Property frmSetting_txtKey_State_Repeat_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Repeat_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Repeat_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_RepeatA_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_RepeatA_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_RepeatA_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_RepeatB_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_RepeatB_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_RepeatB_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D0}")>  _
        Public Property frmSetting_txtKey_State_Rating0_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating0_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating0_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D1}")>  _
        Public Property frmSetting_txtKey_State_Rating1_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating1_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D2}")>  _
        Public Property frmSetting_txtKey_State_Rating2_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating2_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D3}")>  _
        Public Property frmSetting_txtKey_State_Rating3_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating3_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating3_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D4}")>  _
        Public Property frmSetting_txtKey_State_Rating4_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating4_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating4_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Control}+{D5}")>  _
        Public Property frmSetting_txtKey_State_Rating5_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_State_Rating5_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_State_Rating5_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{F5}")>  _
        Public Property frmSetting_txtKey_Reload_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_Reload_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_Reload_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_CallExternalProgram1_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_CallExternalProgram1_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_CallExternalProgram1_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_CallExternalProgram2_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_CallExternalProgram2_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_CallExternalProgram2_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_ShowITunes_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_ShowITunes_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_ShowITunes_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_ShowFrmSleepTimer_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_ShowFrmSleepTimer_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_ShowFrmSleepTimer_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_ShowFrmSetting_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_ShowFrmSetting_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_ShowFrmSetting_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{Escape}")>  _
        Public Property frmSetting_txtKey_Close_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_Close_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_Close_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmSetting_txtKey_End_Text() As String
            Get
                Return CType(Me("frmSetting_txtKey_End_Text"),String)
            End Get
            Set
                Me("frmSetting_txtKey_End_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[Name] - [Artist]")>  _
        Public Property frmSetting_txtTrackInfoFormat_TitleNm_Text() As String
            Get
                Return CType(Me("frmSetting_txtTrackInfoFormat_TitleNm_Text"),String)
            End Get
            Set
                Me("frmSetting_txtTrackInfoFormat_TitleNm_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[No]. [Name] - [Artist] ([Time])")>  _
        Public Property frmSetting_txtTrackInfoFormat_TrackListNm_Text() As String
            Get
                Return CType(Me("frmSetting_txtTrackInfoFormat_TrackListNm_Text"),String)
            End Get
            Set
                Me("frmSetting_txtTrackInfoFormat_TrackListNm_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmMain_ToolStrip1_Overflow_Always_Items() As String
            Get
                Return CType(Me("frmMain_ToolStrip1_Overflow_Always_Items"),String)
            End Get
            Set
                Me("frmMain_ToolStrip1_Overflow_Always_Items") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmMain_ToolStrip1_Overflow_Never_Items() As String
            Get
                Return CType(Me("frmMain_ToolStrip1_Overflow_Never_Items"),String)
            End Get
            Set
                Me("frmMain_ToolStrip1_Overflow_Never_Items") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmMain_ToolStrip1_Alignment_Right_Items() As String
            Get
                Return CType(Me("frmMain_ToolStrip1_Alignment_Right_Items"),String)
            End Get
            Set
                Me("frmMain_ToolStrip1_Alignment_Right_Items") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property frmSetting_txtMovePositionSecond1_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtMovePositionSecond1_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtMovePositionSecond1_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property frmSetting_txtMovePositionSecond2_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtMovePositionSecond2_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtMovePositionSecond2_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property frmSetting_txtScrollTitleNmWaitSec_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtScrollTitleNmWaitSec_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtScrollTitleNmWaitSec_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property frmSetting_txtTimerForWatchITunesInterval_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtTimerForWatchITunesInterval_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtTimerForWatchITunesInterval_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property frmSetting_txtTrackListNext_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtTrackListNext_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtTrackListNext_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property frmSetting_txtTrackListPrev_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtTrackListPrev_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtTrackListPrev_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property frmSetting_txtVolumeChangeValue_Value() As Decimal
            Get
                Return CType(Me("frmSetting_txtVolumeChangeValue_Value"),Decimal)
            End Get
            Set
                Me("frmSetting_txtVolumeChangeValue_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property frmSleepTimer_txtSleepMinute_Value() As Decimal
            Get
                Return CType(Me("frmSleepTimer_txtSleepMinute_Value"),Decimal)
            End Get
            Set
                Me("frmSleepTimer_txtSleepMinute_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property frmSleepTimer_txtSleepTrackCount_Value() As Decimal
            Get
                Return CType(Me("frmSleepTimer_txtSleepTrackCount_Value"),Decimal)
            End Get
            Set
                Me("frmSleepTimer_txtSleepTrackCount_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property frmSleepTimer_txtVolumeDownSlowlyRate_Value() As Decimal
            Get
                Return CType(Me("frmSleepTimer_txtVolumeDownSlowlyRate_Value"),Decimal)
            End Get
            Set
                Me("frmSleepTimer_txtVolumeDownSlowlyRate_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property frmSetting_barOpacity_Value() As Integer
            Get
                Return CType(Me("frmSetting_barOpacity_Value"),Integer)
            End Get
            Set
                Me("frmSetting_barOpacity_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property frmMain_Width() As Integer
            Get
                Return CType(Me("frmMain_Width"),Integer)
            End Get
            Set
                Me("frmMain_Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property frmMain_txtLyrics_Height() As Integer
            Get
                Return CType(Me("frmMain_txtLyrics_Height"),Integer)
            End Get
            Set
                Me("frmMain_txtLyrics_Height") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property frmSleepTimer_optProcOnSleep_Value() As Short
            Get
                Return CType(Me("frmSleepTimer_optProcOnSleep_Value"),Short)
            End Get
            Set
                Me("frmSleepTimer_optProcOnSleep_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property frmSleepTimer_optWayOfSleep_Value() As Short
            Get
                Return CType(Me("frmSleepTimer_optWayOfSleep_Value"),Short)
            End Get
            Set
                Me("frmSleepTimer_optWayOfSleep_Value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Control")>  _
        Public Property frmMain_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_BackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_BackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ControlText")>  _
        Public Property frmMain_ForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_ForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_ForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Window")>  _
        Public Property frmMain_txtLyrics_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_txtLyrics_BackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_txtLyrics_BackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowText")>  _
        Public Property frmMain_txtLyrics_ForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_txtLyrics_ForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_txtLyrics_ForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property frmMain_barPosition_ColorBackGround() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_barPosition_ColorBackGround"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_barPosition_ColorBackGround") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SteelBlue")>  _
        Public Property frmMain_barPosition_ColorBarBorder() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_barPosition_ColorBarBorder"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_barPosition_ColorBarBorder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSteelBlue")>  _
        Public Property frmMain_barPosition_ColorBarCenter() As Global.System.Drawing.Color
            Get
                Return CType(Me("frmMain_barPosition_ColorBarCenter"),Global.System.Drawing.Color)
            End Get
            Set
                Me("frmMain_barPosition_ColorBarCenter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MS UI Gothic, 9pt")>  _
        Public Property frmMain_Font() As Global.System.Drawing.Font
            Get
                Return CType(Me("frmMain_Font"),Global.System.Drawing.Font)
            End Get
            Set
                Me("frmMain_Font") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MS UI Gothic, 9pt")>  _
        Public Property frmMain_txtLyrics_Font() As Global.System.Drawing.Font
            Get
                Return CType(Me("frmMain_txtLyrics_Font"),Global.System.Drawing.Font)
            End Get
            Set
                Me("frmMain_txtLyrics_Font") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property frmMain_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmMain_Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmMain_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("None")>  _
        Public Property frmMain_txtLyrics_BorderStyle() As Global.System.Windows.Forms.BorderStyle
            Get
                Return CType(Me("frmMain_txtLyrics_BorderStyle"),Global.System.Windows.Forms.BorderStyle)
            End Get
            Set
                Me("frmMain_txtLyrics_BorderStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("垂直")>  _
        Public Property frmMain_barPosition_GradientStyle() As Global.Framework.Controls.GradientMode
            Get
                Return CType(Me("frmMain_barPosition_GradientStyle"),Global.Framework.Controls.GradientMode)
            End Get
            Set
                Me("frmMain_barPosition_GradientStyle") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.iTunesController.My.MySettings
            Get
                Return Global.iTunesController.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
