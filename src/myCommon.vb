' Supplies application-wide facts, namely the startup directory, the assembly title and the
' per-user config file path, plus a message box wrapper. ShowMsg takes its default caption from
' GetAppTitle and clears the owner's TopMost while the box is open, so a topmost form does not
' stay above it.
Imports System.IO
Imports System.Reflection

#Region " myCommon "
Public Class MyCommon
#Region " GetAppPath "
    Public Shared Function GetAppPath(Optional ByVal strAddPath As String = "") As String
        Dim strPath As String

        ' アプリケーションディレクトリ 
        strPath = Application.StartupPath

        ' 追加のパスがある？
        If strAddPath <> "" Then
            ' あり
            strPath = Path.Combine(strPath, strAddPath)
        End If

        Return strPath
    End Function
#End Region
#Region " GetAppTitle "
    Public Shared Function GetAppTitle(Optional ByVal strAddPath As String = "") As String
        Dim objTitle As AssemblyTitleAttribute
        ' Requires an AssemblyTitleAttribute on the executing assembly; without one objTitle is
        ' Nothing and the next line throws.
        objTitle = CType(Attribute.GetCustomAttribute(Assembly.GetExecutingAssembly(), GetType(AssemblyTitleAttribute)), AssemblyTitleAttribute)
        Return objTitle.Title
    End Function
#End Region
#Region " GetUserConfigPath "
    ''' <summary>
    ''' このユーザーの設定ファイル（user.config）のパス
    ''' </summary>
    Public Shared Function GetUserConfigPath() As String
        ' FilePath reports where the file lives even before it has ever been saved.
        Return System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
    End Function
#End Region
#Region " ShowMsg "
    Public Shared Function ShowMsg(ByRef frmPar As Form, _
                                   ByVal Prompt As Object, _
                                   Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, _
                                   Optional ByVal Title As Object = Nothing) As MsgBoxResult
        ' Holds the owner's original TopMost so it can be restored after the box closes. frmPar
        ' may be Nothing, and then only the box is shown.
        Dim bolTopMost As Boolean
        With frmPar
            If (frmPar IsNot Nothing) Then
                bolTopMost = .TopMost
                .TopMost = False
            End If
            If Title Is Nothing Then
                Title = MyCommon.GetAppTitle
            End If
            ShowMsg = MsgBox(Prompt, Buttons, Title)
            If (frmPar IsNot Nothing) Then
                .TopMost = bolTopMost
            End If
        End With
    End Function
#End Region
End Class
#End Region
