Namespace 剑儿服务器木马监控器
''' <summary>
''' Mail settings: the SMTP server and account, the recipient, and the report schedule (every
''' so many minutes, or once a day at a set time). Saved to Form1 and its settings file.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxSmtp.Text = Form1.smtpurl
        TextBox端口.Text = Form1.smtpPort
        TextBox用户.Text = Form1.mailuser
        TextBox密码.Text = Form1.maipass
        TextBox收件人.Text = Form1.收件人
        CheckBox邮件状态.Checked = Form1.邮件状态 = "1"
        ComboBox邮件方式.SelectedIndex = IIf(Form1.邮件方式 = "1", 1, 0)
        TextBox每隔.Text = Form1.邮件每隔
        TextBox时.Text = Form1.邮件时
        TextBox分.Text = Form1.邮件分
    End Sub

    ' True when the text is a whole number from min to max; else says which field is wrong.
    Private Function 数值(ByVal box As TextBox, ByVal name As String, ByVal min As Integer, ByVal max As Integer) As Boolean
        Dim n As Integer
        If Integer.TryParse(box.Text.Trim(), n) AndAlso n >= min AndAlso n <= max Then Return True
        MsgBox(name & "应为 " & min & " 到 " & max & " 的整数。", MsgBoxStyle.Exclamation)
        box.Focus()
        Return False
    End Function

    Private Sub Button保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button保存.Click
        If Not (数值(TextBox端口, "端口", 1, 65535) AndAlso 数值(TextBox每隔, "间隔分钟", 1, 1440) AndAlso 数值(TextBox时, "时", 0, 23) AndAlso 数值(TextBox分, "分", 0, 59)) Then Exit Sub
        Dim values As New Dictionary(Of String, String) From {
            {"smtpurl", TextBoxSmtp.Text.Trim()}, {"smtpPort", TextBox端口.Text.Trim()},
            {"mailuser", TextBox用户.Text.Trim()}, {"maipass", TextBox密码.Text},
            {"Recipient", TextBox收件人.Text.Trim()}, {"MailState", IIf(CheckBox邮件状态.Checked, "1", "0")},
            {"MailMode", ComboBox邮件方式.SelectedIndex.ToString()}, {"MailEvery", TextBox每隔.Text.Trim()},
            {"MailHour", TextBox时.Text.Trim()}, {"MailMinute", TextBox分.Text.Trim()}}
        For Each kv As KeyValuePair(Of String, String) In values
            Form1.写配置(kv.Key, kv.Value)
        Next
        Form1.读取设置()
        Me.Close()
    End Sub

    Private Sub Button取消_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button取消.Click
        Me.Close()
    End Sub
End Class
End Namespace
