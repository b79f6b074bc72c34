Namespace 剑儿服务器木马监控器
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxSmtp = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox端口 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox用户 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox密码 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox收件人 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox每隔 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox时 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox分 = New System.Windows.Forms.TextBox
        Me.CheckBox邮件状态 = New System.Windows.Forms.CheckBox
        Me.ComboBox邮件方式 = New System.Windows.Forms.ComboBox
        Me.Button保存 = New System.Windows.Forms.Button
        Me.Button取消 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "SMTP 服务器"
        '
        'TextBoxSmtp
        '
        Me.TextBoxSmtp.Location = New System.Drawing.Point(100, 12)
        Me.TextBoxSmtp.Name = "TextBoxSmtp"
        Me.TextBoxSmtp.Size = New System.Drawing.Size(220, 21)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "端口"
        '
        'TextBox端口
        '
        Me.TextBox端口.Location = New System.Drawing.Point(100, 40)
        Me.TextBox端口.Name = "TextBox端口"
        Me.TextBox端口.Size = New System.Drawing.Size(220, 21)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "用户名"
        '
        'TextBox用户
        '
        Me.TextBox用户.Location = New System.Drawing.Point(100, 68)
        Me.TextBox用户.Name = "TextBox用户"
        Me.TextBox用户.Size = New System.Drawing.Size(220, 21)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "密码"
        '
        'TextBox密码
        '
        Me.TextBox密码.Location = New System.Drawing.Point(100, 96)
        Me.TextBox密码.Name = "TextBox密码"
        Me.TextBox密码.Size = New System.Drawing.Size(220, 21)
        Me.TextBox密码.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "收件人"
        '
        'TextBox收件人
        '
        Me.TextBox收件人.Location = New System.Drawing.Point(100, 124)
        Me.TextBox收件人.Name = "TextBox收件人"
        Me.TextBox收件人.Size = New System.Drawing.Size(220, 21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "每隔(分钟)"
        '
        'TextBox每隔
        '
        Me.TextBox每隔.Location = New System.Drawing.Point(100, 152)
        Me.TextBox每隔.Name = "TextBox每隔"
        Me.TextBox每隔.Size = New System.Drawing.Size(220, 21)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "每天 时"
        '
        'TextBox时
        '
        Me.TextBox时.Location = New System.Drawing.Point(100, 180)
        Me.TextBox时.Name = "TextBox时"
        Me.TextBox时.Size = New System.Drawing.Size(220, 21)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "每天 分"
        '
        'TextBox分
        '
        Me.TextBox分.Location = New System.Drawing.Point(100, 208)
        Me.TextBox分.Name = "TextBox分"
        Me.TextBox分.Size = New System.Drawing.Size(220, 21)
        '
        'CheckBox邮件状态
        '
        Me.CheckBox邮件状态.AutoSize = True
        Me.CheckBox邮件状态.Location = New System.Drawing.Point(12, 238)
        Me.CheckBox邮件状态.Name = "CheckBox邮件状态"
        Me.CheckBox邮件状态.Text = "定时发送报告"
        '
        'ComboBox邮件方式
        '
        Me.ComboBox邮件方式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox邮件方式.Items.AddRange(New Object() {"每隔几分钟", "每天定时"})
        Me.ComboBox邮件方式.Location = New System.Drawing.Point(130, 236)
        Me.ComboBox邮件方式.Name = "ComboBox邮件方式"
        Me.ComboBox邮件方式.Size = New System.Drawing.Size(190, 20)
        '
        'Button保存
        '
        Me.Button保存.Location = New System.Drawing.Point(164, 270)
        Me.Button保存.Name = "Button保存"
        Me.Button保存.Size = New System.Drawing.Size(75, 23)
        Me.Button保存.Text = "保存"
        '
        'Button取消
        '
        Me.Button取消.Location = New System.Drawing.Point(245, 270)
        Me.Button取消.Name = "Button取消"
        Me.Button取消.Size = New System.Drawing.Size(75, 23)
        Me.Button取消.Text = "取消"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 306)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxSmtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox端口)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox用户)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox密码)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox收件人)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox每隔)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox时)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox分)
        Me.Controls.Add(Me.CheckBox邮件状态)
        Me.Controls.Add(Me.ComboBox邮件方式)
        Me.Controls.Add(Me.Button保存)
        Me.Controls.Add(Me.Button取消)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "邮件设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSmtp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox端口 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox用户 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox收件人 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox每隔 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox时 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox分 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox邮件状态 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox邮件方式 As System.Windows.Forms.ComboBox
    Friend WithEvents Button保存 As System.Windows.Forms.Button
    Friend WithEvents Button取消 As System.Windows.Forms.Button
End Class
End Namespace
