''' <summary>
''' 時間表示とスリープタイマーの時刻計算が頼る変換
''' </summary>
Public Class MyCnvTest

    <Fact>
    Public Sub ToTimeStringFromSeconds()
        ' Below an hour the minutes carry no padding and the seconds always take two digits, so 75
        ' becomes 1 min 15 s, written 1:15.
        Assert.Equal("0:00", MyCnv.ToTimeString(0))
        Assert.Equal("1:15", MyCnv.ToTimeString(75))
        Assert.Equal("59:59", MyCnv.ToTimeString(3599))
        ' Once hours appear the minutes are padded too: 3725 is 1 h 2 min 5 s, giving 1:02:05.
        Assert.Equal("1:02:05", MyCnv.ToTimeString(3725))
        Assert.Equal("13:53:20", MyCnv.ToTimeString(50000))
    End Sub

    <Fact>
    Public Sub ToTimeStringFromText()
        ' Text input is trimmed and each field is padded to two digits, so " 9:5:0" becomes
        ' 09:05:00.
        Assert.Equal("09:05:00", MyCnv.ToTimeString(" 9:5:0"))
        Assert.Equal("23:40:07", MyCnv.ToTimeString("23:40:7"))
    End Sub

    <Fact>
    Public Sub SecondToDateJp()
        Assert.Equal("0秒", MyCnv.SecondToDateJp(0))
        ' Zero seconds are still written after minutes, but zero minutes are dropped when hours
        ' are present, as 3605 shows.
        Assert.Equal("1分0秒", MyCnv.SecondToDateJp(60))
        Assert.Equal("1時間5秒", MyCnv.SecondToDateJp(3605))
        Assert.Equal("1時間2分5秒", MyCnv.SecondToDateJp(3725))
    End Sub

    <Fact>
    Public Sub TimeToDateTakesPastTimesAsTomorrow()
        Dim dtmNow As DateTime = Now
        Dim dtmPast As DateTime = MyCnv.TimeToDate(dtmNow.AddMinutes(-30).ToString("H:m:s"))
        Dim dtmNear As DateTime = MyCnv.TimeToDate(dtmNow.AddSeconds(30).ToString("H:m:s"))
        Dim dtmLater As DateTime = MyCnv.TimeToDate(dtmNow.AddMinutes(30).ToString("H:m:s"))
        ' 1分以内の時刻と過ぎた時刻は翌日、それより先は今日（日付をまたぐ時はどちらも1日先）
        Assert.InRange((dtmPast - dtmNow).TotalHours, 23.4, 23.6)
        ' Thirty seconds ahead falls inside the one-minute window, so the result lands about a
        ' full day later.
        Assert.InRange((dtmNear - dtmNow).TotalHours, 23.9, 24.1)
        Assert.InRange((dtmLater - dtmNow).TotalMinutes, 29, 31)
    End Sub

    <Fact>
    Public Sub ReplacePrefixAndSuffixOnlyAtTheEnds()
        Assert.Equal("A}", MyCnv.ReplacePrefix("{A}", "{"))
        Assert.Equal("A{", MyCnv.ReplacePrefix("A{", "{"))
        Assert.Equal("a.m4a", MyCnv.ReplaceSuffix("a.mp3", ".mp3", ".m4a"))
        Assert.Equal(".mp3a", MyCnv.ReplaceSuffix(".mp3a", ".mp3", ".m4a"))
    End Sub

End Class
