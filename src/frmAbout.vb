''' <summary>
''' On load, the window takes its icon from resources and shows the product name and version,
''' separated by two spaces. Its OK button closes it.
''' </summary>
Public Class frmAbout

    '打开关于窗口时显示图标、程序名称和版本
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.wi0122_64
        lblAbout.Text = My.Application.Info.ProductName & "  " & My.Application.Info.Version.ToString()
    End Sub

    '点击OK，关闭窗口
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Me.Close()
    End Sub

End Class
