''' <summary>
''' Reminder window that the main form fills in and shows; OK closes it, and loading sets the icon.
''' </summary>
Public Class frmRemindMe
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Me.Close()
    End Sub

    Private Sub frmRemindMe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.wi0122_64
    End Sub
End Class
