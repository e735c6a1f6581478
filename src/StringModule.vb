''' <summary>
''' Splits text on any of a set of single characters and picks one piece by index, inserts a
''' separator every n characters, reverses text and counts a substring. GetNumString turns an index
''' past the end, and the Nothing that GetStringArray gives for empty input, into an empty string.
''' </summary>
Module StringModule

    '取得分割后的数组
    '------------------------------------------
    'chSegs不能嵌套使用（比如。和*不同是两种符号，但“.*”不能作为comSegs，因为最多只管理一个字符)
    'SplitOption:StringSplitOptions.None,返回所有数组，哪怕是空的字符串””
    '            StringSplitOptions.RemoveEmptyEntries，不返回空的字符串””
    'Split函数自身能够解决彼此相邻的多个Seg
    Public Function GetStringArray(strVal As String, chSegs As String, Optional ByVal SplitOption As StringSplitOptions = StringSplitOptions.RemoveEmptyEntries) As String()

        ' Each character of chSegs acts as a separator on its own.
        If strVal.Length = 0 OrElse chSegs.Length = 0 Then Return Nothing
        Dim seps() As Char
        seps = chSegs.ToCharArray()

        Return strVal.Split(seps, SplitOption)

    End Function

    '取得分割后的第nIndex个单项
    '-------------------------------------------
    Public Function GetNumString(strVal As String, chSegs As String, nIndex As Integer, Optional ByVal SplitOption As StringSplitOptions = StringSplitOptions.RemoveEmptyEntries) As String

        Dim comStr() As String
        comStr = GetStringArray(strVal, chSegs, SplitOption)

        If IsNothing(comStr) Then Return ""
        Dim length As Integer = comStr.Length
        If nIndex >= length Then Return ""

        ' With None, "a/b//c" at index 2 gives ""; with RemoveEmptyEntries it gives "c".
        Return comStr(nIndex)

    End Function

    '在字符串中每隔nSegLength个字符插入指定字符
    Public Function InsertCharToString(ByVal strVal As String, Optional ByVal nSegLength As Integer = 1, Optional ByVal chSeg As Char = " "c) As String

        If nSegLength < 1 OrElse strVal.Length < 2 Then Return strVal
        If nSegLength >= strVal.Length Then Return strVal

        Dim ii As Integer
        Dim iMax As Integer
        Dim strResult As String = ""

        ' For "abcdefg" with 3, iMax is 1, the pieces "abc " and "def " are added, and the tail
        ' "g" gives "abc def g". For "abcdef" the Exit For leaves "def" as the tail, so no
        ' separator trails.
        iMax = strVal.Length \ nSegLength - 1
        For ii = 0 To iMax
            If (ii + 1) * nSegLength >= strVal.Length Then Exit For
            strResult = strResult + strVal.Substring(ii * nSegLength, nSegLength) + chSeg
        Next
        strResult = strResult + strVal.Substring(ii * nSegLength)

        Return strResult

    End Function


    '将字符串左右对换
    Public Function ReverseString(ByVal strInput As String) As String

        If strInput.Length <= 1 Then Return strInput

        Dim strOutput() As Char = strInput.ToCharArray
        Array.Reverse(strOutput)
        Return New String(strOutput)

    End Function

    '计算strFeature在strSrc出现的次数
    Public Function FeatureCount(ByVal strSrc As String, ByVal strFeature As String) As Integer

        If strFeature.Length = 0 Then Return 0
        If Not strSrc.Contains(strFeature) Then Return 0

        Dim strTmp As String = strSrc.Replace(strFeature, "")

        ' The length lost by removing every match, divided by the feature length, counts
        ' non-overlapping matches: "aaaa" with "aa" gives (4-0)/2 = 2.
        Return (strSrc.Length - strTmp.Length) / strFeature.Length

    End Function

End Module
