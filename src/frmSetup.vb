' Runs the settings dialog: loading fills its controls from the shared fields in Main, OK writes
' them back and closes, and Cancel closes without writing. The time box takes either a clock time
' or +mm:ss for an offset from now, and both are stored as H:mm:ss; any other text keeps the
' earlier time.
Imports System.Text.RegularExpressions

Public Class frmSetup

    '判断输入时间是否+mm:ss格式（代表距离当前时间分钟数秒钟数）
    Private Function CheckPlusMinuteSecond(strTime As String) As Boolean

        Dim strRegex As String = "^\+([0-9]|[0-5][0-9]):([0-9]|[0-5][0-9])$"
        Dim re As New Regex(strRegex)
        Return re.IsMatch(strTime)

    End Function


    '取得设定的时间
    Private Function getSetupTime(strTime As String) As String

        '如果时间格式是+mm:ss，产生一个相对于当前时间几分钟几秒的时间
        If CheckPlusMinuteSecond(strTime) Then
            ' "+5:30" splits into "+5" and "30", which Integer.Parse reads as 5 minutes 30
            ' seconds; at 23:58:00 the result is "0:03:30", the time of day after midnight.
            Dim sDur As New TimeSpan(0, Integer.Parse(GetNumString(strTime, ":", 0)), Integer.Parse(GetNumString(strTime, ":", 1)))
            Dim dtDT As Date = Now.Add(sDur)
            Return dtDT.ToString("H:mm:ss")
        ElseIf CheckTime(strTime) Then
            ' "07:30" parses as today at that time and is stored as "7:30:00".
            Return Date.Parse(strTime).ToString("H:mm:ss")
        Else
            Return strSetupTime
        End If

    End Function


    '用户点击"OK"，保存设置，关闭窗口
    Private Sub btOK_Click(sender As System.Object, e As System.EventArgs) Handles btOK.Click

        strSetupTime = getSetupTime(txtTime.Text)
        strInfo = txtInfo.Text
        bRemind = chkRemind.Checked
        bSound = chkSound.Checked
        Me.Close()

    End Sub


    '打开设置窗口时初始化信息
    Private Sub frmSetup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.wi0122_64

        If strSetupTime.Length = 0 Then
            txtTime.Text = "12:59:59"
        Else
            txtTime.Text = strSetupTime
        End If

        If strInfo.Length = 0 Then strInfo = "Time is up!"
        txtInfo.Text = strInfo

        chkRemind.Checked = bRemind
        chkSound.Checked = bSound

        ToolTip2.SetToolTip(txtTime, "H:mm:ss/+mm:ss")

    End Sub


    '取消，关闭设置窗口
    Private Sub btCancel_Click(sender As System.Object, e As System.EventArgs) Handles btCancel.Click

        Me.Close()

    End Sub


    '是否提醒
    Private Sub chkRemind_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRemind.CheckedChanged

        ' Sound only applies when Remind is on, so clearing Remind also clears and disables Sound.
        If chkRemind.Checked = True Then
            chkSound.Enabled = True
        Else
            chkSound.Checked = False
            chkSound.Enabled = False
        End If

    End Sub

End Class
