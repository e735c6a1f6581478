Module Main

    Public strDataPath As String
    Public X As Integer = 0
    Public Y As Integer = 0

    Public bRemind As Boolean = False
    Public bSound As Boolean = False
    Public strAlarmTime As String = ""
    Public strSetupTime As String = ""
    Public strInfo As String = ""

    '写入用户的定义
    Public Sub WriteUserData()

        ' The line is positional: time/info/remind/sound/X/Y, for example "7:30:00/Time is
        ' up!/1/0/100/200". A "/" inside the message is written as "%2F" and a "%" as "%25", so
        ' the later fields stay in place.
        Dim strTmp As String = strSetupTime + "/" + strInfo.Replace("%", "%25").Replace("/", "%2F") + "/"
        If bRemind Then
            strTmp = strTmp + "1/"
        Else
            strTmp = strTmp + "0/"
        End If

        If bSound Then
            strTmp = strTmp + "1/"
        Else
            strTmp = strTmp + "0/"
        End If

        strTmp = strTmp + X.ToString + "/" + Y.ToString

        WriteStringToTxt(strTmp, strDataPath)

    End Sub

    '读入用户的定义
    Public Sub ReadUserData()

        Dim strTmp As String = ReadTxtFile(strDataPath)
        ' StringSplitOptions.None keeps empty fields, so an empty time or message leaves the later
        ' indexes in place.
        strSetupTime = GetNumString(strTmp, "/", 0, StringSplitOptions.None)
        strInfo = GetNumString(strTmp, "/", 1, StringSplitOptions.None).Replace("%2F", "/").Replace("%25", "%")
        If GetNumString(strTmp, "/", 2, StringSplitOptions.None) = "1" Then
            bRemind = True
        Else
            bRemind = False
        End If
        If GetNumString(strTmp, "/", 3, StringSplitOptions.None) = "1" Then
            bSound = True
        Else
            bSound = False
        End If

        ' A missing or non-numeric coordinate reaches Integer.Parse and throws.
        X = Integer.Parse(GetNumString(strTmp, "/", 4, StringSplitOptions.None))
        Y = Integer.Parse(GetNumString(strTmp, "/", 5, StringSplitOptions.None))

        '确保窗口显示在屏幕上
        Dim rcWorkingArea As Rectangle = Windows.Forms.Screen.PrimaryScreen.WorkingArea
        ' X and Y are the top-left corner. With a work area 1920 wide and frmMain 300 wide, XMax
        ' is 1620.
        Dim XMax As Integer = rcWorkingArea.Width - frmMain.Width
        Dim YMax As Integer = rcWorkingArea.Height - frmMain.Height

        If X > XMax Then X = XMax
        If X < 0 Then X = 0
        ' A Y outside the range goes to the nearest edge. The next line covers a form taller than
        ' the work area.
        If Y > YMax Then Y = YMax
        If Y < 0 Then Y = 0

    End Sub

End Module
