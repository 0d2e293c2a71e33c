' Converts values between display, storage and SQL text forms with shared, stateless functions.
' TimeToDate normalizes its input through the string ToTimeString overload. ToSqlValue and
' ColorToStr go through ToStr, and ColorFromStr goes through ToInt, so missing input falls back to
' "", 0 or NULL.
#Region " myCnv "
Public Class MyCnv
#Region " TimeToString "
    ''' <summary>
    ''' Hours appear only from 3600 seconds up. 3725 gives "1:02:05", while 125 gives "2:05" with
    ''' unpadded minutes.
    ''' </summary>
    Public Shared Function ToTimeString(ByVal intSecond As Integer) As String
        If intSecond >= 3600 Then
            Return TimeSerial(0, 0, intSecond).ToString("H:mm:ss")
        End If
        Return TimeSerial(0, 0, intSecond).ToString("m:ss")
    End Function
#End Region
#Region " SecondToDateJp "
    ''' <summary>
    ''' Hours and minutes appear only once reached, but seconds always do. 3725 gives "1時間2分5秒", 65
    ''' gives "1分5秒" and 3600 gives "1時間0秒".
    ''' </summary>
    Public Shared Function SecondToDateJp(ByVal lngSecond As Long) As String
        Dim strResult As String = ""
        If lngSecond >= 3600 Then
            strResult &= (lngSecond \ 3600) & "時間"
            lngSecond = lngSecond Mod 3600
        End If
        If lngSecond >= 60 Then
            strResult &= (lngSecond \ 60) & "分"
            lngSecond = lngSecond Mod 60
        End If
        strResult &= lngSecond & "秒"
        Return strResult
    End Function
#End Region
#Region " TimeToDate "
    ''' <summary>
    ''' Returns the next occurrence of the given time. The text is padded first so it compares as
    ''' "HH:mm:ss", and any time not later than now plus 59 seconds rolls to tomorrow. At 10:00:30,
    ''' "10:1:0" becomes tomorrow 10:01:00, while "11:0:0" stays today.
    ''' </summary>
    Public Shared Function TimeToDate(ByVal strTimeIn As String) As DateTime
        strTimeIn = MyCnv.ToTimeString(strTimeIn)
        Dim dtmNow As DateTime = Now
        Dim ary As String() = Split(strTimeIn, ":")

        If strTimeIn <= Now.AddSeconds(59).ToString("HH:mm:ss") Then dtmNow = dtmNow.AddDays(1)
        Return CDate(String.Format("{0}/{1}/{2} {3}:{4}:{5}", dtmNow.Year, dtmNow.Month, dtmNow.Day, ary(0), ary(1), ary(2)))
    End Function
#End Region
#Region " ToTimeString "
    ''' <summary>
    ''' Needs at least three colon-separated fields, or the indexing fails. Each field is trimmed,
    ''' zero-padded and cut to its last two characters, so " 9:5:30" becomes "09:05:30".
    ''' </summary>
    Public Shared Function ToTimeString(ByVal strTimeIn As String) As String
        Dim ary As String() = Split(strTimeIn, ":")
        Return Right("00" & Trim(ary(0)), 2) & ":" & Right("00" & Trim(ary(1)), 2) & ":" & Right("00" & Trim(ary(2)), 2)
    End Function
#End Region
#Region " ToStr "
    Public Shared Function ToStr(ByVal objValue As Object) As String
        If objValue Is Nothing Then Return ""
        Return RTrim(objValue.ToString)
    End Function
#End Region
#Region " ToInt "
    ''' <summary>
    ''' Non-numeric input yields 0. CInt rounds halves to even, so "2.5" gives 2, and values beyond
    ''' Integer range throw.
    ''' </summary>
    Public Shared Function ToInt(ByVal objValue As Object) As Integer
        If (objValue Is Nothing) OrElse (IsNumeric(objValue) = False) Then Return 0
        Return CInt(objValue)
    End Function
#End Region
#Region " ToSng "
    Public Shared Function ToSng(ByVal objValue As Object) As Single
        If (objValue Is Nothing) OrElse (IsNumeric(objValue) = False) Then Return 0
        Return CSng(objValue)
    End Function
#End Region
#Region " ToSqlValue "
    ''' <summary>
    ''' Text is quoted with embedded single quotes doubled, and a trailing space is added for
    ''' concatenation. Numbers pass through raw. Nothing, or text that trims to empty, becomes NULL,
    ''' and "O'Neil" gives "'O''Neil' ".
    ''' </summary>
    Public Shared Function ToSqlValue(ByVal objValue As Object, Optional ByVal isNum As Boolean = False) As String
        Dim strResult As String = ToStr(objValue)
        If strResult = "" Then Return "NULL "
        If isNum Then Return strResult & " "
        strResult = Replace(strResult, "'", "''")
        Return "'" & strResult & "' "
    End Function
#End Region
#Region " ColorFromStr "
    ''' <summary>
    ''' Reads the integer form written by ColorToStr; unparsable text falls back to 0, which is
    ''' black.
    ''' </summary>
    Public Shared Function ColorFromStr(ByVal strValue As String) As Color
        Return ColorTranslator.FromOle(ToInt(strValue))
    End Function
#End Region
#Region " ColorToStr "
    Public Shared Function ColorToStr(ByVal objColor As Color) As String
        Return ToStr(ColorTranslator.ToOle(objColor))
    End Function
#End Region
#Region " ReplacePrefix "
    Public Shared Function ReplacePrefix(ByVal strValue As String, ByVal strPrefix As String, Optional ByVal strReplacement As String = "") As String
        If strValue.StartsWith(strPrefix) Then
            strValue = strReplacement & strValue.Substring(Len(strPrefix))
        End If
        Return strValue
    End Function
#End Region
#Region " ReplaceSuffix "
    Public Shared Function ReplaceSuffix(ByVal strValue As String, ByVal strSuffix As String, Optional ByVal strReplacement As String = "") As String
        If strValue.EndsWith(strSuffix) Then
            strValue = strValue.Substring(0, Len(strValue) - Len(strSuffix)) & strReplacement
        End If
        Return strValue
    End Function
#End Region
#Region " UrlEncode "
    Public Shared Function UrlEncode(ByVal strValue As String, Optional ByVal objEncoding As Text.Encoding = Nothing) As String
        If objEncoding Is Nothing Then objEncoding = Text.Encoding.GetEncoding("Shift-JIS")
        Return System.Web.HttpUtility.UrlEncode(strValue, objEncoding)
    End Function
#End Region
End Class
#End Region
