' Provides Windows Forms helpers that fade forms, reorder selected ListView items, and read or set
' radio buttons by the last character of their names. Others center a form on its parent within
' the primary screen, size TextBox scroll bars, wrap the color, font and file dialogs, and launch
' files, URLs and mail through Process.Start. The helpers keep no state, and dialog results come
' back through ByRef arguments changed only on OK. The launchers report failures through
' MyCommon.ShowMsg and return False, and OpenMailTo encodes its text with MyCnv.UrlEncode.
#Region " myForm "
Public Class MyForm
#Region " Form_FadeIn "
    ''' <summary>
    ''' Fades from fully transparent up to intOpacity percent; with the defaults, opacity goes 0,
    ''' 0.1 … 1.0 over eleven steps about 20 ms apart.
    ''' </summary>
    Public Shared Sub Form_FadeIn(ByRef objForm As Form, Optional ByVal intOpacity As Integer = 100, Optional ByVal intWaitTime As Integer = 20)
        Form_FadeInOut(objForm, 0, intOpacity, intWaitTime)
    End Sub
#End Region
#Region " Form_FadeOut "
    Public Shared Sub Form_FadeOut(ByRef objForm As Form, Optional ByVal intWaitTime As Integer = 20)
        ' Starts from the form's current opacity as a whole percent, so a form at 0.8 fades 80,
        ' 72, 64 … 0.
        Form_FadeInOut(objForm, CInt(objForm.Opacity * 100), 0, intWaitTime)
    End Sub
#End Region
#Region " Form_FadeInOut "
    ''' <summary>
    ''' Steps opacity linearly through eleven settings, i from 0 to 10, each followed by a sleep on
    ''' the calling thread. The form's thread is therefore blocked for about 11 × intWaitTime ms.
    ''' The step uses floating division: from 80 to 0, i = 3 gives (80 − 240/10)/100 = 0.56.
    ''' </summary>
    Private Shared Sub Form_FadeInOut(ByRef objForm As Form, ByVal intStaOpacity As Integer, ByVal intEndOpacity As Integer, ByVal intWaitTime As Integer)
        Dim i As Integer
        Try
            For i = 0 To 10
                objForm.Opacity = (intStaOpacity + ((intEndOpacity - intStaOpacity) * i) / 10) / 100
                Threading.Thread.Sleep(intWaitTime)
            Next
        Catch ex As Exception
            ' If any step throws, the loop is abandoned and the form jumps straight to the end
            ' opacity.
            objForm.Opacity = intEndOpacity / 100
        End Try
    End Sub
#End Region
#Region " ListView_MoveSelectedItems "
    ''' <summary>
    ''' Moves every selected item as one contiguous block next to an anchor item, keeping their
    ''' order and reselecting them. It returns False without changes when nothing or everything is
    ''' selected. With A B C D E and B, C selected, moving after anchors on D and gives A D B C E,
    ''' while moving before anchors on A and gives B C A D E.
    ''' </summary>
    Public Shared Function ListView_MoveSelectedItems(ByRef lvwTarget As ListView, _
                                                      ByVal isInsertAfter As Boolean, _
                                                      Optional ByVal intInsertIndex As Integer = Integer.MinValue) As Boolean
        Dim col As List(Of ListViewItem)
        Dim objItem As ListViewItem

        With lvwTarget.SelectedIndices
            ' With every item selected no unselected anchor could exist, which the search below
            ' relies on.
            If (.Count <= 0) OrElse (.Count = lvwTarget.Items.Count) Then
                ' 項目がない時Or全選択されている場合
                Return False
            End If

            ' 挿入場所が指定されていない場合
            If intInsertIndex = Integer.MinValue Then
                If isInsertAfter Then
                    intInsertIndex = .Item(.Count - 1) + 1
                Else
                    intInsertIndex = .Item(0) - 1
                End If
            End If
        End With

        With lvwTarget
            ' Out-of-range anchors clamp to the nearest end, and the side flips so the block lands
            ' at that end.
            If intInsertIndex < 0 Then
                ' 上の端にMove
                intInsertIndex = 0
                isInsertAfter = False
            ElseIf intInsertIndex > (.Items.Count - 1) Then
                ' 下の端にMove
                intInsertIndex = (.Items.Count - 1)
                isInsertAfter = True
            End If

            ' A selected anchor would itself be moved, so an unselected one is sought. The first
            ' scan goes from the anchor onward in the insert direction, and the second goes back
            ' the other way from the same start. Exit Try leaves both loops once one is found, and
            ' because not every item is selected, one of the scans succeeds.
            If .Items(intInsertIndex).Selected Then
                ' 挿入対象が操作対象だったら
                Dim intStepValue As Integer
                Dim intMaxIndex As Integer
                Dim intIndex As Integer
                If isInsertAfter Then
                    intStepValue = 1
                    intMaxIndex = (.Items.Count - 1)
                Else
                    intStepValue = -1
                    intMaxIndex = 0
                End If
                Try
                    ' 挿入をしたいアイテムが選択されていたら、挿入位置から
                    ' 選択されていないアイテムを探す
                    For intIndex = intInsertIndex To intMaxIndex Step intStepValue
                        If .Items(intIndex).Selected = False Then
                            ' 選択されていなかった
                            ' =項目移動する
                            intInsertIndex = intIndex
                            Exit Try
                        End If
                    Next

                    ' 逆方向も走査
                    If isInsertAfter Then
                        intStepValue = -1
                        intMaxIndex = 0
                    Else
                        intStepValue = 1
                        intMaxIndex = (.Items.Count - 1)
                    End If
                    For intIndex = intInsertIndex To intMaxIndex Step intStepValue
                        If .Items(intIndex).Selected = False Then
                            intInsertIndex = intIndex
                            Exit Try
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
        End With

        ' Selected items other than the anchor are taken out in list order. The anchor's index is
        ' read afterwards because removals above it shift it down.
        col = New List(Of ListViewItem)
        ' 削除対象を抽出
        With lvwTarget
            Try
                objItem = .Items(intInsertIndex)
                For Each objTemp As ListViewItem In .Items
                    If objTemp.Selected Then
                        If objTemp IsNot objItem Then
                            col.Add(objTemp)
                            objTemp.Remove()
                        End If
                    End If
                Next
                intInsertIndex = objItem.Index
            Catch ex As Exception

            End Try
        End With

        ' 移動挿入
        If isInsertAfter Then
            ' Insertion after the anchor starts one past it. Each insert then advances, so the
            ' block keeps its original order.
            intInsertIndex += 1
        End If
        For Each objTemp As ListViewItem In col
            lvwTarget.Items.Insert(intInsertIndex, objTemp).Selected = True
            intInsertIndex += 1
        Next

        ' 表示
        With lvwTarget.SelectedItems
            ' Scrolls to the leading edge of the moved block: its last item when moving after, its
            ' first when moving before.
            If isInsertAfter Then
                .Item(.Count - 1).EnsureVisible()
            Else
                .Item(0).EnsureVisible()
            End If
        End With

        Return True
    End Function
#End Region
#Region " RadioButton_GetSuffix "
    ''' <summary>
    ''' Reads the checked radio button's number from the final character of its name, so names must
    ''' end in a digit. "rdoMode2" gives 2, and "rdo12" also gives 2. Returns 0 when no direct child
    ''' radio button of the group is checked.
    ''' </summary>
    Public Shared Function RadioButton_GetSuffix(ByRef objGroup As GroupBox) As Int16
        For Each objControl As Control In objGroup.Controls
            If (TypeOf objControl Is RadioButton) AndAlso CType(objControl, RadioButton).Checked Then
                Return CShort(Right(objControl.Name, 1))
            End If
        Next

        Return 0
    End Function
#End Region
#Region " RadioButton_Select "
    ''' <summary>
    ''' Checks each direct child radio whose name ends in the digit of shtSelectedSuffix and clears
    ''' the rest. Since only one character is compared, a value of 10 or more leaves all of them
    ''' unchecked.
    ''' </summary>
    Public Shared Sub RadioButton_Select(ByRef objGroup As GroupBox, ByVal shtSelectedSuffix As Int16)
        For Each objControl As Control In objGroup.Controls
            If TypeOf objControl Is RadioButton Then
                If Right(objControl.Name, 1) = CStr(shtSelectedSuffix) Then
                    CType(objControl, RadioButton).Checked = True
                Else
                    CType(objControl, RadioButton).Checked = False
                End If
            End If
        Next
    End Sub
#End Region
#Region " SetLocationCenterParent "
    ''' <summary>
    ''' Centers frmChild over frmParent, then clamps it into the primary screen's working-area size
    ''' measured from 0,0. A 400×300 child over an 800×600 parent at 100,100 lands at 300,250.
    ''' </summary>
    Public Shared Sub SetLocationCenterParent(ByRef frmChild As Form, ByRef frmParent As Form)
        Dim lngLeft As Integer, lngTop As Integer
        With frmChild
            ' 表示位置を指定
            lngLeft = frmParent.Location.X + (frmParent.Width - .Width) \ 2
            lngTop = frmParent.Location.Y + (frmParent.Height - .Height) \ 2

            ' はみ出てしまう場合は表示位置を左上に
            If lngLeft < 0 Then
                lngLeft = 0
            ElseIf lngLeft > Screen.PrimaryScreen.WorkingArea.Width - .Width Then
                lngLeft = Screen.PrimaryScreen.WorkingArea.Width - .Width
            End If
            If lngTop < 0 Then
                lngTop = 0
            ElseIf lngTop > Screen.PrimaryScreen.WorkingArea.Height - .Height Then
                lngTop = Screen.PrimaryScreen.WorkingArea.Height - .Height
            End If
            .Location = New Point(lngLeft, lngTop)
        End With
    End Sub
#End Region
#Region " TreeNode_IsExistsIndex "
    Public Shared Function TreeNode_IsExistsIndex(ByRef objNodes As TreeNodeCollection, ByVal intIndex As Integer) As Boolean
        Return ((intIndex >= 0) AndAlso (intIndex < objNodes.Count))
    End Function
#End Region
#Region " TextBox_SetScrollBars "
    ''' <summary>
    ''' Picks scroll bars by comparing the box with its PreferredSize. A height at or below the
    ''' preferred height needs vertical, a width at or below the preferred width needs horizontal,
    ''' and both together give Both. The property is written only when it changes, and any error
    ''' leaves it as it was.
    ''' </summary>
    Public Shared Sub TextBox_SetScrollBars(ByRef objTextBox As TextBox)
        With objTextBox
            Try
                Dim enmScroll As ScrollBars
                enmScroll = ScrollBars.None
                If .Height <= .PreferredSize.Height Then
                    If .Width <= .PreferredSize.Width Then
                        enmScroll = ScrollBars.Both
                    Else
                        enmScroll = ScrollBars.Vertical
                    End If
                ElseIf .Width <= .PreferredSize.Width Then
                    enmScroll = ScrollBars.Horizontal
                End If
                If .ScrollBars <> enmScroll Then .ScrollBars = enmScroll
            Catch ex As Exception

            End Try
        End With
    End Sub
#End Region
#Region " Dialog_SetColor "
    ''' <summary>
    ''' objColor is overwritten only when the user confirms; the return value equals it either way,
    ''' so callers can use either.
    ''' </summary>
    Public Shared Function Dialog_SetColor(ByRef objColor As Color, ByRef frmOwner As Form) As Color
        Dim dlg As New ColorDialog
        dlg.FullOpen = True
        dlg.Color = objColor
        If dlg.ShowDialog(frmOwner) = DialogResult.OK Then
            objColor = dlg.Color
        End If
        dlg = Nothing
        Return objColor
    End Function
#End Region
#Region " Dialog_SetFont "
    ''' <summary>
    ''' Font and color come back through the ByRef arguments only on OK; vertical fonts are excluded
    ''' and the dialog offers a color choice.
    ''' </summary>
    Public Shared Sub Dialog_SetFont(ByRef objFont As Font, ByRef objForeColor As Color, ByRef frmOwner As Form)
        Dim dlg As New FontDialog
        dlg.AllowVerticalFonts = False
        dlg.ScriptsOnly = True
        dlg.ShowColor = True
        dlg.Font = objFont
        dlg.Color = objForeColor

        If dlg.ShowDialog(frmOwner) = DialogResult.OK Then
            objFont = dlg.Font
            objForeColor = dlg.Color
        End If
        dlg = Nothing
    End Sub
#End Region
#Region " Dialog_SetFilePath "
    ''' <summary>
    ''' Starts in the directory of the current path when one is given; an unparsable path is simply
    ''' ignored. A strFilter of "exe" shows executables plus all files, while any other value
    ''' replaces the filter outright, so it must be a complete filter string.
    ''' </summary>
    Public Shared Sub Dialog_SetFilePath(ByRef objString As String, _
                                         ByVal strFilter As String, _
                                         ByRef frmOwner As Form)
        Dim dlg As New OpenFileDialog
        If objString <> "" Then
            Try
                dlg.InitialDirectory = System.IO.Path.GetDirectoryName(objString)
            Catch ex As Exception

            End Try
        End If
        dlg.Filter = "全てのファイル(*.*)|*.*"
        Select Case strFilter
            Case "exe"
                dlg.Filter = "実行ファイル(*.exe)|*.exe|" & dlg.Filter
            Case Else
                dlg.Filter = strFilter
        End Select
        If dlg.ShowDialog(frmOwner) = DialogResult.OK Then
            ' Multiselect is not enabled, so FileNames holds one path and the join leaves it
            ' unchanged.
            objString = Join(dlg.FileNames, "; ")
        End If
        dlg = Nothing
    End Sub
#End Region
#Region " OpenFile "
    ''' <summary>
    ''' Starts the file with Process.Start after confirming it exists, optionally waiting up to
    ''' intWaitSec seconds for the process to exit. A wait that times out still returns True.
    ''' Missing files and launch errors are shown to the user and give False.
    ''' </summary>
    Public Shared Function OpenFile(ByVal strPath As String, _
                                    ByRef frmOwner As Form, _
                                    Optional ByRef intWaitSec As Integer = 0) As Boolean
        Try
            'ファイルの存在チェック
            If IO.File.Exists(strPath) = False Then
                'ファイルが存在しない時
                MyCommon.ShowMsg(frmOwner, _
                                 "以下のファイルが存在しません。" & vbCrLf & strPath, _
                                 MsgBoxStyle.Exclamation)
                Return False
            End If

            ' ファイルを開く
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(strPath)
            ' Process.Start can return Nothing when no new process is started, so both the wait
            ' and Dispose check for it.
            If intWaitSec > 0 AndAlso p IsNot Nothing Then
                ' 待ち時間指定有
                p.WaitForExit(intWaitSec * 1000)
            End If
            If p IsNot Nothing Then p.Dispose()
        Catch ex As Exception
            ' ファイル起動時にエラーが発生した
            MyCommon.ShowMsg(frmOwner, _
                             "ファイル起動時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "パス:" & strPath & vbCrLf & _
                             "エラータイプ:" & ex.GetType().ToString() & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation)
            Return False
        End Try

        Return True
    End Function
#End Region
#Region " OpenURL "
    Public Shared Function OpenURL(ByVal strURL As String, _
                                   ByRef frmOwner As Form, _
                                   Optional ByVal lblURL As LinkLabel = Nothing) As Boolean
        Try
            ' The link is marked visited before the launch, so it stays marked even if the browser
            ' fails to start.
            If IsNothing(lblURL) = False Then lblURL.LinkVisited = True
            'ブラウザを呼び出し、開く
            System.Diagnostics.Process.Start(strURL)
        Catch ex As Exception
            MyCommon.ShowMsg(frmOwner, _
                             "ブラウザ起動時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "URL:" & strURL & vbCrLf & _
                             "エラータイプ:" & ex.GetType().ToString() & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation)
            Return False
        End Try
        Return True
    End Function
#End Region
#Region " OpenMailTo "
    Public Shared Function OpenMailTo(ByVal strMailAddress As String, _
                                      ByVal strSubject As String, _
                                      ByVal strBody As String, _
                                      ByRef frmOwner As Form, _
                                      Optional ByVal lblMailTo As LinkLabel = Nothing) As Boolean
        Dim strMailTo As String
        Try
            If IsNothing(lblMailTo) = False Then lblMailTo.LinkVisited = True
            ' Subject and body are URL-encoded, by default as Shift-JIS, while the address is
            ' inserted as given.
            strMailTo = String.Format("mailto:{0}?subject={1}&body={2}", _
                                      strMailAddress, _
                                      MyCnv.UrlEncode(strSubject), _
                                      MyCnv.UrlEncode(strBody))

            'メーラを呼び出し、開く
            System.Diagnostics.Process.Start(strMailTo)
        Catch ex As Exception
            MyCommon.ShowMsg(frmOwner, _
                             "メーラ起動時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                             "メールアドレス:" & strMailAddress & vbCrLf & _
                             "エラータイプ:" & ex.GetType().ToString() & vbCrLf & _
                             "エラーメッセージ：" & vbCrLf & _
                             ex.Message, _
                             MsgBoxStyle.Exclamation)
            Return False
        End Try
        Return True
    End Function
#End Region
End Class
#End Region
