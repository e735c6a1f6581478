''' <summary>
''' Writes a string to a text file, replacing what was there, and reads a whole text file back, both
''' in UTF-8.
''' </summary>
Module FileModule

    '将字符串写入文本文件，替换原有内容（UTF-8，可保存中文）
    Public Sub WriteStringToTxt(strText As String, strPath As String)

        My.Computer.FileSystem.WriteAllText(strPath, strText, False, System.Text.Encoding.UTF8)

    End Sub

    '读入文本文件的全部内容
    Public Function ReadTxtFile(strPath As String) As String

        Return My.Computer.FileSystem.ReadAllText(strPath, System.Text.Encoding.UTF8)

    End Function

End Module
