' One test a job, through the forms and modules as the program joins them: the default form
' instances, the globals of Main and the clock's timer.
Public Class JobTests
    Implements IDisposable

    Private ReadOnly strIniPath As String = GetAppPath() & "\app.ini"
    ''' <summary>
    ''' ShowClock sets this so Dispose clicks Exit only on a clock form that a test actually opened.
    ''' </summary>
    Private bClockShown As Boolean = False

    '每个测试从没有app.ini的默认设置开始
    Public Sub New()
        ' The Main globals live for the whole test run. They are cleared here with the file, or an
        ' earlier test's time, message, flags or position would carry over.
        If IO.File.Exists(strIniPath) Then IO.File.Delete(strIniPath)
        strSetupTime = "" : strAlarmTime = "" : strInfo = ""
        bRemind = False : bSound = False : X = 0 : Y = 0
    End Sub

    '用托盘菜单的Exit关闭时钟窗口，删除它写下的app.ini
    Public Sub Dispose() Implements IDisposable.Dispose
        If bClockShown Then My.Forms.frmMain.ToolStripExit.PerformClick()
        If IO.File.Exists(strIniPath) Then IO.File.Delete(strIniPath)
    End Sub

    '显示时钟窗口，如同程序启动
    Private Function ShowClock() As frmMain
        bClockShown = True
        My.Forms.frmMain.Show()
        Return My.Forms.frmMain
    End Function

    '处理消息，直到条件成立或超时
    Private Function WaitFor(bCondition As Func(Of Boolean), Optional nTimeout As Integer = 5000) As Boolean
        ' Checks the condition between DelayTime(50) calls. It returns False once more than
        ' nTimeout milliseconds have passed, 5000 by default.
        Dim nStart As Integer = Environment.TickCount
        Do Until bCondition()
            If Environment.TickCount - nStart > nTimeout Then Return False
            DelayTime(50)
        Loop
        Return True
    End Function

    '在设置窗口输入时间并点击OK
    Private Sub SetupOK(strTime As String)
        My.Forms.frmSetup.Show()
        My.Forms.frmSetup.txtTime.Text = strTime
        My.Forms.frmSetup.btOK.PerformClick()
    End Sub

    <Fact>
    Public Sub ClockWindowStandsAtSavedPlaceAndShowsTime()
        ' The fields in order are setup time, message, remind flag, sound flag, X and Y, so the
        ' window is expected at (120, 80).
        IO.File.WriteAllText(strIniPath, "7:05:00/Time is up!/1/0/120/80")
        Dim frm As frmMain = ShowClock()
        Assert.Equal(New Drawing.Point(120, 80), frm.Location)
        ' Waits until the label no longer reads STRIVE, that is, until the clock has written a
        ' time into it.
        Assert.True(WaitFor(Function() frm.lblTime.Text <> "STRIVE"))
        ' The shown time must parse and lie between 1 second ahead of and 2 seconds behind the
        ' current time.
        Assert.InRange((Now - Date.Parse(frm.lblTime.Text)).TotalSeconds, -1, 2)
        ' The title is month-day, a spaced colon, then the weekday as a number from 0 for Sunday.
        Assert.Equal(Today.ToString("M-d : ") & CInt(Today.DayOfWeek).ToString(), frm.Text)
    End Sub

    <Fact>
    Public Sub SetupStoresTimeAndRemindLocksSound()
        ' "+1:30" counts from now, so the stored time is about 90 seconds ahead. "7:05" gains
        ' ":00" seconds. Text that is not a time leaves the previous value unchanged.
        SetupOK("+1:30")
        Assert.InRange((Date.Parse(strSetupTime) - Now).TotalSeconds, 88, 91)
        SetupOK("7:05")
        Assert.Equal("7:05:00", strSetupTime)
        SetupOK("7 o'clock")
        Assert.Equal("7:05:00", strSetupTime)

        Dim frm As frmSetup = My.Forms.frmSetup
        frm.Show()
        ' Unchecking Remind must clear and disable Sound, even after Sound was checked.
        frm.chkRemind.Checked = True
        frm.chkSound.Checked = True
        frm.chkRemind.Checked = False
        Assert.False(frm.chkSound.Checked)
        Assert.False(frm.chkSound.Enabled)
        frm.btCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub ReminderOpensOnceWithMessageAndHead()
        strInfo = "喝水" : bRemind = True : bSound = True
        ' Set two seconds ahead so the clock's timer reaches the reminder well within WaitFor's
        ' 5-second limit.
        strSetupTime = Now.AddSeconds(2).ToString("H:mm:ss")
        ShowClock()
        Dim frmRemind As frmRemindMe = My.Forms.frmRemindMe
        Assert.True(WaitFor(Function() frmRemind.Visible))
        Assert.Equal("喝水", frmRemind.lblRemindMe.Text)
        ' The head line is the setup time, the weekday name and the date as yyyy-M-d, joined by
        ' two spaces.
        Assert.Equal(strSetupTime & "  " & Now.DayOfWeek.ToString() & "  " & Now.ToString("yyyy-M-d"), frmRemind.lblTimeDate.Text)
        frmRemind.Hide()
        ' The reminder must not reappear within 2 seconds after being hidden, which shows it fires
        ' only once for that time.
        Assert.False(WaitFor(Function() frmRemind.Visible, 2000))
    End Sub

    <Fact>
    Public Sub TrayLeftClickHidesAndShowsClock()
        Dim frm As frmMain = ShowClock()
        Assert.NotNull(frm.NotifyIcon1.Icon)
        ' OnMouseDown is not public, so reflection raises the same MouseDown a real left click on
        ' the tray icon would. The first click hides the clock and the second shows it again.
        Dim miMouseDown = GetType(NotifyIcon).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        miMouseDown.Invoke(frm.NotifyIcon1, {e})
        Assert.False(frm.Visible)
        miMouseDown.Invoke(frm.NotifyIcon1, {e})
        Assert.True(frm.Visible)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndClosesWithOK()
        Dim frm As frmMain = ShowClock()
        Dim strAbout As String = ""
        Dim bClosed As Boolean = False
        ' The handler runs once frmAbout is shown, reads the label, clicks OK and records whether
        ' the window went away.
        AddHandler My.Forms.frmAbout.Shown,
            Sub()
                strAbout = My.Forms.frmAbout.lblAbout.Text
                My.Forms.frmAbout.btOK.PerformClick()
                ' A dialog that OK left open is ended here, so the test fails rather than hangs.
                bClosed = Not My.Forms.frmAbout.Visible
                My.Forms.frmAbout.DialogResult = DialogResult.Cancel
            End Sub
        frm.ToolStripAbout.PerformClick()
        ' The expected text is built from the assembly's name and version, joined by two spaces as
        ' frmAbout formats them.
        Dim asmName = GetType(frmMain).Assembly.GetName()
        Assert.Equal(asmName.Name & "  " & asmName.Version.ToString(), strAbout)
        Assert.True(bClosed)
        ' Clearing the label and waiting for new text checks that the clock timer still runs after
        ' the About window closes.
        frm.lblTime.Text = ""
        Assert.True(WaitFor(Function() frm.lblTime.Text <> ""))
    End Sub

    <Fact>
    Public Sub UserDataComesBackAndOffScreenPlaceMovesIn()
        Dim frm As frmMain = ShowClock()
        strSetupTime = "7:05:00" : strInfo = "起来/活动 50%" : bRemind = True : bSound = False : X = 12 : Y = 34
        WriteUserData()
        ' Fields are slash-separated, so a slash and a percent sign in the message are written as
        ' %2F and %25. The flags are written as 1 and 0.
        Assert.Equal("7:05:00/起来%2F活动 50%25/1/0/12/34", IO.File.ReadAllText(strDataPath))
        strSetupTime = "" : strInfo = "" : bRemind = False : bSound = True : X = 0 : Y = 0
        ReadUserData()
        Assert.Equal({"7:05:00", "起来/活动 50%", "True", "False", "12", "34"},
                     {strSetupTime, strInfo, bRemind.ToString(), bSound.ToString(), X.ToString(), Y.ToString()})

        ' A place off the work area is moved in: X 100000 becomes the work area width minus the
        ' window width, and Y -5 becomes 0.
        X = 100000 : Y = -5
        WriteUserData()
        ReadUserData()
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width - frm.Width, X)
        Assert.Equal(0, Y)
    End Sub

End Class
