Namespace 剑儿服务器木马监控器
''' <summary>
''' Monitor settings: which file events are watched, the include and exclude lists, the script
''' suffixes and the backdoor signatures. Saved to Form1 and its settings file; the watchers
''' take them when monitoring next starts.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox新建.Checked = Form1.新建
        CheckBox编辑.Checked = Form1.编辑
        CheckBox删除.Checked = Form1.删除
        CheckBox重命名.Checked = Form1.重命名
        TextBox过虑列表.Text = Form1.过虑列表
        TextBox过虑列表no.Text = Form1.过虑列表no
        TextBox木马监控后缀.Text = Form1.木马监控后缀
        TextBox特征码.Text = Form1.特征码
    End Sub

    Private Sub Button保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button保存.Click
        Form1.新建 = CheckBox新建.Checked
        Form1.编辑 = CheckBox编辑.Checked
        Form1.删除 = CheckBox删除.Checked
        Form1.重命名 = CheckBox重命名.Checked
        Form1.过虑列表 = TextBox过虑列表.Text
        Form1.过虑列表no = TextBox过虑列表no.Text
        Form1.木马监控后缀 = TextBox木马监控后缀.Text
        Form1.特征码 = TextBox特征码.Text
        Form1.写配置("New", IIf(CheckBox新建.Checked, "1", "0"))
        Form1.写配置("Edit", IIf(CheckBox编辑.Checked, "1", "0"))
        Form1.写配置("Delete", IIf(CheckBox删除.Checked, "1", "0"))
        Form1.写配置("Rename", IIf(CheckBox重命名.Checked, "1", "0"))
        Form1.写配置("Include", TextBox过虑列表.Text)
        Form1.写配置("Exclude", TextBox过虑列表no.Text)
        Form1.写配置("ScriptSuffixes", TextBox木马监控后缀.Text)
        Form1.写配置("Signatures", TextBox特征码.Text)
        Me.Close()
    End Sub

    Private Sub Button取消_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button取消.Click
        Me.Close()
    End Sub
End Class
End Namespace
