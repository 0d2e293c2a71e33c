''' <summary>
''' WM_NCHITTEST の戻り値（カーソルがウィンドウのどこにあるか）
''' </summary>
Public Enum WmNcMessages As Integer
    ''' <summary>
    ''' Values must match the Win32 hit-test codes the message returns.
    ''' </summary>
    HTCLIENT = 1
    HTCAPTION = 2
    HTMINBUTTON = 8
    HTMAXBUTTON = 9
    HTLEFT = 10
    HTRIGHT = 11
    HTTOP = 12
    HTBOTTOM = 15
    HTBORDER = 18
    HTCLOSE = 20
End Enum
