''' <summary>
''' Keeps a clock running from the tray and shows a reminder once the current time reaches the
''' configured time. Load restores settings from app.ini next to the application and places the form
''' at X, Y. Closing saves the position (only while the form is shown), writes the settings and
''' closes the other forms. bFormHide tracks tray show and hide. It decides whether the position is
''' saved and whether the application is brought to the front.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' True while the form is hidden from the tray icon; the form starts out visible.
    ''' </summary>
    Dim bFormHide As Boolean = False
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' While the form is hidden through the tray, X and Y keep the last values they were given.
        If Not bFormHide Then
            X = Location.X
            Y = Location.Y
        End If
        WriteUserData()
        timerSteps.Dispose()
        ' Mono leaves the tray icon out of components, and its finalizer fails at exit.
        NotifyIcon1.Dispose()
        frmRemindMe.Close()
        frmSetup.Close()
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Icon = My.Resources.wi0122_64
        NotifyIcon1.Icon = My.Resources.wi0122_64
        ' If app.ini is absent, the form is placed at the current values of X and Y.
        strDataPath = GetAppPath() & "\app.ini"
        If My.Computer.FileSystem.FileExists(strDataPath) Then
            ReadUserData()
        End If
        Location = New System.Drawing.Point(X, Y)
    End Sub

    Private Sub DisplayInfo()

        lblTime.Text = Now.ToString("H:mm:ss")
        Me.ToolTip1.SetToolTip(Me.lblTime, strSetupTime)

        ' With Monday first, Weekday gives 1 to 7, so Monday shows ": 1" and Sunday shows ": 0".
        If Weekday(Today, FirstDayOfWeek.Monday) <> 7 Then
            Me.Text = Today.ToString("M-d : ") & Weekday(Today, FirstDayOfWeek.Monday).ToString()
        Else
            Me.Text = Today.ToString("M-d : ") & "0"
        End If
    End Sub

    ''' <summary>
    ''' Joins the given time, the weekday name and today's date in year-month-day order, with two
    ''' spaces between them.
    ''' </summary>
    Function GetHistoryHead(ByVal strTime As String) As String
        GetHistoryHead = strTime & "  " & Now.DayOfWeek.ToString() & _
        "  " & Now.ToString("yyyy-M-d")
    End Function

    Private Sub DisplayRemindings()

        frmRemindMe.Text = "Remind Me"
        frmRemindMe.lblRemindMe.Text = strInfo
        frmRemindMe.lblTimeDate.Text = GetHistoryHead(strAlarmTime)

        ' Background play returns at once, so the window opens while the sound plays.
        If bSound Then
            My.Computer.Audio.Play(My.Resources.Best_Cardinal_Bird_Sound, AudioPlayMode.Background)
        End If
        ' The application is brought to the front only when the main form is visible.
        If Not bFormHide Then
            AppActivate(Process.GetCurrentProcess.Id)
        End If

        frmRemindMe.Show()
    End Sub
    ''' <summary>
    ''' Gives the seconds from now until strTime, negative once it has passed, or -1 when CheckTime
    ''' rejects it. For example, "8:00:00" at 7:59:30 gives 30.
    ''' </summary>
    Function CompareNowIntervalSeconds(ByVal strTime As String) As Integer

        If CheckTime(strTime) Then
            CompareNowIntervalSeconds = CInt(DateDiff(DateInterval.Second, Now, DateTime.Parse(strTime)))
        Else
            CompareNowIntervalSeconds = -1
        End If
    End Function

    Private Sub timerSteps_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerSteps.Tick
        DisplayInfo()
        ' Once strAlarmTime equals strSetupTime, both intervals are equal and this can't hold.
        ' Further ticks in the matching second therefore don't repeat the reminder.
        If bRemind AndAlso _
            CompareNowIntervalSeconds(strAlarmTime) <> 0 AndAlso _
            CompareNowIntervalSeconds(strSetupTime) = 0 Then
            strAlarmTime = strSetupTime
            DisplayRemindings()
        End If

    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then

            If bFormHide Then
                Me.Show()

                AppActivate(Process.GetCurrentProcess.Id)
                bFormHide = Not bFormHide
            Else
                Me.Hide()
                bFormHide = Not bFormHide
            End If
        End If
    End Sub

    Private Sub ToolStripSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSetup.Click
        frmSetup.Show()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closing runs frmMain_FormClosed, which saves the settings and closes the other forms.
        Me.Close()
    End Sub

    Private Sub ToolStripAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAbout.Click
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' A left click on the tray icon switches between hiding the form and showing it in front.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If bFormHide Then
                Me.Show()
                AppActivate(Process.GetCurrentProcess.Id)
                bFormHide = Not bFormHide
            Else
                Me.Hide()
                bFormHide = Not bFormHide
            End If
        End If
    End Sub

    Private Sub lblTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTime.Click
        ' Clicking the time opens the setup form, the same as the tray menu item.
        ToolStripSetup.PerformClick()
    End Sub

End Class
