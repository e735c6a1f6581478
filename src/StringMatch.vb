' Checks and converts typed text with regular expressions: character-set and length checks, a
' clock-time check, integer and decimal checks that ignore commas, and parsers built on those
' checks. ParseInteger calls MatchInt and ParseDecimal calls MatchDecimal, and both of these strip
' commas with DeleteThousands before matching; a parser returns 0 when its text fails the check.
Imports System.Text.RegularExpressions
Imports System.Globalization

Module StringMatch

    '检查strVal中所有字符是否都在strRegSet中，并且忽略大小写
    '返回：True 所有文字都匹配正则
    Public Function CheckLegalChars(strVal As String, strRegSet As String, Optional ignoreCase As Boolean = False) As Boolean

        ' strRegSet goes inside a character class, so "0-9A-F" gives ^[0-9A-F]+$; an empty strVal
        ' fails because + needs at least one character.
        strRegSet = "^[" + strRegSet + "]+$"
        If ignoreCase Then
            ' RegexOptions.IgnoreCase leaves letter escapes such as \w as written.
            Dim re As New Regex(strRegSet, RegexOptions.IgnoreCase)
            Return re.IsMatch(strVal)
        Else
            Dim re As New Regex(strRegSet)
            Return re.IsMatch(strVal)
        End If

    End Function


    '检查是否指定长度，指定字符集
    Public Function MatchCharSetWithLength(strVal As String, strRegSet As String, nLength As Integer, Optional bMin As Boolean = False) As Boolean

        '构造正则表达式
        strRegSet = "^" + strRegSet + "{" + nLength.ToString.Trim
        ' bMin turns the quantifier into {n,}, meaning at least n; without it the match needs
        ' exactly n. The quantifier binds only to the last atom of strRegSet, so ("[0-9]", 4)
        ' gives ^[0-9]{4}$.
        If bMin Then strRegSet = strRegSet + ","
        strRegSet = strRegSet + "}$"

        Dim re As New Regex(strRegSet)
        Return re.IsMatch(strVal)

    End Function


    '检查输入时间的格式正确性，有效范围：0:0:0 - 23:59:59
    Public Function CheckTime(strTime As String) As Boolean

        ' "7:30" and "07:30:00" pass; "24:00" fails because no hour branch takes 24, and "7:60"
        ' fails because minutes stop at 59.
        Dim strRegex As String = "^([0-9]|[0-1][0-9]|[2][0-3])(:([0-9]|[0-5][0-9])){1,2}$"
        If IsNothing(strTime) Then
            Return False
        Else
            Dim re As New Regex(strRegex)
            Return re.IsMatch(strTime)
        End If

    End Function


    '取消字符串中的逗号
    Public Function DeleteThousands(strText As String) As String

        ' Splits without empty entries and joins with nothing, so "1,234,567" becomes "1234567".
        Dim strArrays() As String = strText.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Return String.Join("", strArrays)

    End Function


    '匹配是否为整数
    Public Function MatchInt(strInt As String) As Boolean

        Dim strRegex As String = "^[+-]{0,1}[0-9]+$"
        Dim re As New Regex(strRegex)
        ' Commas are stripped first, so "1,234" passes, and so does "1,,2".
        strInt = DeleteThousands(strInt.Trim)
        Return re.IsMatch(strInt)

    End Function


    '匹配整数或小数，小数部分可以为0
    '用于检查小数（百分比计算时测试其含有"%"即为百分比）
    Public Function MatchDecimal(strDecimal As String) As Boolean

        ' At least one digit is needed on each side of the dot, so a bare "24" fails. ParseDecimal
        ' pads such input to "24.0" first.
        Dim strRegex As String = "^[+-]{0,1}([0-9]+)\.([0-9]+)$"
        Dim re As New Regex(strRegex)
        strDecimal = DeleteThousands(strDecimal.Trim)
        Return re.IsMatch(strDecimal)

    End Function


    '将包含有千位分隔符的字符串转成Int
    '如果无法转成Int，则返回0
    Public Function ParseInteger(strText As String) As Integer

        If MatchInt(strText) Then
            ' "1,234" gives 1234. A value outside the Int32 range passes MatchInt, and TryParse then
            ' leaves nResult at 0.
            Dim nResult As Integer = 0
            Int32.TryParse(strText.Trim, NumberStyles.AllowThousands Or NumberStyles.AllowLeadingSign, Nothing, nResult)
            Return nResult
        Else
            Return 0
        End If

    End Function


    '将包含有小数分隔符和千位分隔符的文字转成Decimal
    Public Function ParseDecimal(strText As String) As Decimal

        Dim bPercent As Boolean = False
        Dim newResult As Decimal
        Dim result As Decimal

        strText = strText.Trim
        '检查数字是否合法，百分号仅在输入时用于指示需要计算百分比
        If strText.EndsWith("%") Then
            bPercent = True
            ' The trailing % is dropped and remembered; the result is divided by 100 at the end,
            ' so "12.5%" gives 0.125.
            strText = strText.Substring(0, strText.Length - 1)
        End If

        '输入数字24，自动转成24.0
        If Not strText.Contains(".") Then strText = strText + ".0"
        '输入数字.25, 自动转成0.25
        If strText.StartsWith(".") Then strText = "0" & strText
        '输入数字24.，自动转成24.0
        If strText.EndsWith(".") Then strText = strText + "0"

        ' For "1,234.5" no padding applies, MatchDecimal sees "1234.5" and passes, and TryParse
        ' reads the commas through AllowThousands.
        If MatchDecimal(strText) Then
            ' A value outside the Decimal range leaves newResult at 0.
            Decimal.TryParse(strText, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands Or NumberStyles.AllowLeadingSign, Nothing, newResult)
        Else
            newResult = 0D
        End If

        If bPercent Then
            result = newResult / 100
        Else
            result = newResult
        End If

        Return result

    End Function

End Module
