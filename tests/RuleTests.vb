' The rules that the jobs rest on: the accepted time forms, the positional fields of app.ini and
' number parsing.
Public Class RuleTests

    'CheckTime接受H:mm与H:mm:ss，拒绝其他形式
    <Fact>
    Public Sub CheckTimeAcceptsHourMinuteAndSecondFormsOnly()
        ' Single-digit and zero-padded parts are both accepted, up to hour 23 and minute or second
        ' 59.
        For Each strTime In {"0:0", "9:05", "23:59:59", "09:5:7"}
            Assert.True(CheckTime(strTime), strTime)
        Next
        ' Rejected inputs are hour 24, minute 60, a lone number, four parts, a leading sign, an
        ' empty string and Nothing.
        For Each strTime In {"24:00", "9", "9:60", "1:2:3:4", "+1:30", "", Nothing}
            Assert.False(CheckTime(strTime), If(strTime, "Nothing"))
        Next
    End Sub

    'StringSplitOptions.None保留空字段，默认选项去掉空字段
    <Fact>
    Public Sub GetNumStringKeepsEmptyFieldsOnlyWithNone()
        ' With None, the leading empty field is index 0 and an index past the end gives "". The
        ' default drops empty fields, so "1" moves to index 1.
        Assert.Equal("", GetNumString("/Time is up!/1", "/", 0, StringSplitOptions.None))
        Assert.Equal("1", GetNumString("/Time is up!/1", "/", 2, StringSplitOptions.None))
        Assert.Equal("1", GetNumString("/Time is up!/1", "/", 1))
        Assert.Equal("", GetNumString("/Time is up!/1", "/", 3, StringSplitOptions.None))
        Assert.Equal("", GetNumString("", "/", 0, StringSplitOptions.None))
    End Sub

    '超出范围的数字无法转换，返回0
    <Fact>
    Public Sub ParseGivesZeroForNumbersOutOfRange()
        ' Leading spaces and thousands separators parse. Values beyond the Integer or Decimal
        ' range give 0.
        Assert.Equal(1234, ParseInteger(" 1,234"))
        Assert.Equal(0, ParseInteger("99999999999"))
        Assert.Equal(0D, ParseDecimal("99999999999999999999999999999.5"))
    End Sub

End Class
