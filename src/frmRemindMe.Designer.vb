Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemindMe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btOK = New System.Windows.Forms.Button()
        Me.lblTimeDate = New System.Windows.Forms.Label()
        Me.lblRemindMe = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(349, 91)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(47, 22)
        Me.btOK.TabIndex = 0
        Me.btOK.Text = "OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'lblTimeDate
        '
        Me.lblTimeDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeDate.Location = New System.Drawing.Point(5, 96)
        Me.lblTimeDate.Name = "lblTimeDate"
        Me.lblTimeDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeDate.Size = New System.Drawing.Size(281, 17)
        Me.lblTimeDate.TabIndex = 10
        Me.lblTimeDate.Text = "23:59:59  Wednesday  2009-01-28"
        Me.lblTimeDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRemindMe
        '
        Me.lblRemindMe.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemindMe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemindMe.Font = New System.Drawing.Font("隶书", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRemindMe.ForeColor = System.Drawing.Color.Red
        Me.lblRemindMe.Location = New System.Drawing.Point(8, 25)
        Me.lblRemindMe.Name = "lblRemindMe"
        Me.lblRemindMe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemindMe.Size = New System.Drawing.Size(400, 34)
        Me.lblRemindMe.TabIndex = 8
        Me.lblRemindMe.Text = "Remind"
        Me.lblRemindMe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmRemindMe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(408, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.lblTimeDate)
        Me.Controls.Add(Me.lblRemindMe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemindMe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remind Me"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btOK As System.Windows.Forms.Button
    Public WithEvents lblTimeDate As System.Windows.Forms.Label
    Public WithEvents lblRemindMe As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
