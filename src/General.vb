''' <summary>
''' Gathers helpers for a Windows Forms program: showing text at the end of a TextBox, tick counts
''' and timestamp strings for debug output, a delay that keeps the form responsive, and queries
''' about the machine, other running copies, the Windows version and the installed Excel version.
''' GetTimeStamp builds on GetDebugTimeStamp, which builds on GetComputerTick; the other routines
''' stand alone.
''' </summary>
Module General

    ''' <summary>
    ''' DisplayString cuts text longer than this to its last quarter, 4096 characters.
    ''' </summary>
    Public Const MAX_RESULT_CHARS As Integer = 16384 '2的14次方

    '显示文字串，仅处理<MAX_RESULT_CHARS
    Public Sub DisplayString(ByRef txtBox As TextBox, ByRef strData As String, Optional bCheckNull As Boolean = False)

        '取后MAX_RESULT_CHARS/4个文字
        If strData.Length > MAX_RESULT_CHARS Then strData = strData.Substring(strData.Length - MAX_RESULT_CHARS \ 4)

        ' Keeps only the text after the last Chr(0); when there is none, LastIndexOf gives -1 and
        ' the whole string stays. strData is ByRef, so this step and the cut above also change the
        ' caller's string.
        If bCheckNull Then
            Dim intTmp As Integer = strData.LastIndexOf(Chr(0))
            strData = strData.Substring(intTmp + 1)
        End If

        txtBox.Text = strData
        ' Putting the caret at the end before ScrollToCaret makes the box show the newest text.
        txtBox.SelectionLength = 0
        txtBox.SelectionStart = txtBox.Text.Length
        txtBox.ScrollToCaret()
        txtBox.Select()

    End Sub


    '取得从系统启动到现在的ms数
    '系统启动的ms数大于Int(2^31-1)后，应该使用Long Tick = My.Computer.Clock.TickCount
    Public Function GetComputerTick() As Long

        Return My.Computer.Clock.TickCount

    End Function


    '取得调试用的当前时间
    Public Function GetDebugTimeStamp(Optional ByVal strHead As String = "") As String

        Dim strTmp1 As String = "TickCount:" + GetComputerTick.ToString
        Dim strTmp2 As String = "Time:" + Now.ToString("H:mm:ss")
        ' GetDebugTimeStamp("A") gives, for example, "【A】 TickCount:12345 // Time:9:05:07"; the H
        ' format has no leading zero on the hour.
        If strHead.Length > 0 Then strHead = "【" + strHead + "】 "
        Return strHead + strTmp1 + " // " + strTmp2

    End Function


    '获取显示时间
    Public Function GetTimeStamp(Optional nLine As Integer = 10) As String

        Dim strTmp1 As String = GetDebugTimeStamp()
        Dim strTmp2 As String = New String("=", nLine)
        Return Environment.NewLine + strTmp1 + "  " + strTmp2 + Environment.NewLine

    End Function


    '显示调试信息
    Public Sub DisplayDebugInfo(ByVal strHead As String, ByVal strData As String, Optional bDebug As Boolean = True)

    End Sub


    '使得程序在一定时间内停止
    Public Sub DelayTime(nDelay As Integer)

        Dim iStart As Int32
        iStart = Environment.TickCount()
        ' Spins until nDelay ms have passed, calling DoEvents on each pass so the form keeps
        ' painting and handling input.
        While Environment.TickCount - iStart < nDelay
            My.Application.DoEvents()
        End While

    End Sub


    '获取本机名称
    Public Function GetMyComputerName() As String

        Return My.Computer.Name

    End Function


    '获取当前路径
    '例如 E:\work\MyApp\bin\Debug\
    Public Function GetAppPath() As String

        Return My.Application.Info.DirectoryPath

    End Function


    '获取当前运行实例
    Public Function GetRunningInstance() As Process

        Dim current As Process = Process.GetCurrentProcess()
        ' 返回具有相同名称的已打开的第一个实例
        For Each p As Process In Process.GetProcessesByName(current.ProcessName)
            ' Skips this process by Id, so a second copy finds the first; Nothing means no other
            ' copy with this name is running.
            If p.Id <> current.Id Then Return p
        Next
        Return Nothing

    End Function


    '判断操作系统的版本
    Public Function getWindowsVersion() As String

        Dim ver As OperatingSystem = Environment.OSVersion

        If ver.Platform <> PlatformID.Win32NT Then Return "非 Win32NT 系列"

        ' A major and minor pair that isn't listed, such as 6.3, falls through to "Unrecognized
        ' System".
        Select Case ver.Version.Major
            Case 3
                Return "Windows NT 3.51"
            Case 4
                Return "Windows NT 4.0"
            Case 5
                Select Case ver.Version.Minor
                    Case 0
                        Return "Windows 2000"
                    Case 1
                        Return "Windows XP"
                    Case 2
                        Return "Windows Server 2003"
                End Select
            Case 6
                Select Case ver.Version.Minor
                    Case 0
                        Return "Windows Vista"
                    Case 1
                        Return "Windows 7/32"
                    Case 2
                        Return "Windows 8"
                End Select
        End Select

        Return "Unrecognized System"

    End Function


    '判断office的版本
    Public Function GetOfficeVersion() As Integer

        Dim KeyName As String = "\Excel.Application\CurVer"
        Dim KeyValue As Integer = 0
        Dim strKeyResult As String = ""

        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(KeyName, False)

        If regKey Is Nothing Then
            '没有安装Office
            Return 0
        Else
            strKeyResult = regKey.GetValue(String.Empty)
            regKey.Close()
            ' Only the part of the CurVer default value after its last dot is matched, so
            ' "Excel.Application.14" gives 2010; an unlisted number gives -1, and a missing key
            ' gives 0.
            strKeyResult = strKeyResult.Substring(strKeyResult.LastIndexOf(".") + 1)
            Select Case strKeyResult
                Case "7"
                    KeyValue = 95
                Case "8"
                    KeyValue = 97
                Case "9"
                    KeyValue = 2000
                Case "10"
                    KeyValue = 2002
                Case "11"
                    KeyValue = 2003
                Case "12"
                    KeyValue = 2007
                Case "14"
                    KeyValue = 2010
                Case Else
                    KeyValue = -1
            End Select
        End If

        Return KeyValue

    End Function

End Module
