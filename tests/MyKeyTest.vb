''' <summary>
''' ホットキー文字列と KeyState の相互変換（ホットキー設定とその実行が頼る規則）
''' </summary>
Public Class MyKeyTest

    <Fact>
    Public Sub GetStringAndGetStateRoundTrip()
        Dim objState As MyKey.KeyState = MyKey.GetState(Keys.A, True, True, True, True)
        Dim strKey As String = MyKey.GetString(objState)
        ' Modifiers are always written in the order Win, Control, Shift, Alt before the key, each
        ' in braces and joined by +.
        Assert.Equal("{Win}+{Control}+{Shift}+{Alt}+{A}", strKey)
        Assert.Equal(objState, MyKey.GetState(strKey))
        ' 修飾キーの順番は問わず、LWin も Win として読む
        Assert.Equal(objState, MyKey.GetState("{Alt}+{LWin}+{Shift}+{Control}+{A}"))
    End Sub

    <Fact>
    Public Sub BracketsAreWrittenAsCharacters()
        Assert.Equal("{[}", MyKey.GetString(MyKey.GetState(Keys.OemOpenBrackets)))
        ' The second argument sets Control, and bracket keys are written as the characters
        ' themselves rather than their key names and read back the same way.
        Assert.Equal("{Control}+{]}", MyKey.GetString(MyKey.GetState(Keys.OemCloseBrackets, True)))
        Assert.Equal(Keys.OemOpenBrackets, MyKey.GetState("{[}").KeyCode)
        Assert.Equal(Keys.OemCloseBrackets, MyKey.GetState("{Control}+{]}").KeyCode)
    End Sub

    <Fact>
    Public Sub LoneModifierOrNoKeyGivesNoHotKey()
        ' Ctrl だけを押した時は「+」で終わり、キー設定欄は KeyUp で消す
        Assert.Equal("{Control}+", MyKey.GetString(MyKey.GetState(Keys.ControlKey, True)))
        ' A lone modifier key leaves a trailing +, while no key at all gives an empty string even
        ' with modifiers set.
        Assert.Equal("", MyKey.GetString(MyKey.GetState(Keys.None, True, True)))
        Dim objEmpty As MyKey.KeyState = MyKey.GetState("")
        Assert.Equal(Keys.None, objEmpty.KeyCode)
        Assert.False(objEmpty.Control Or objEmpty.Shift Or objEmpty.Alt Or objEmpty.Win)
        Assert.True(MyKey.GetState("{Control}+").Control)
    End Sub

End Class
