Namespace 剑儿服务器木马监控器
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.CheckBox新建 = New System.Windows.Forms.CheckBox
        Me.CheckBox编辑 = New System.Windows.Forms.CheckBox
        Me.CheckBox删除 = New System.Windows.Forms.CheckBox
        Me.CheckBox重命名 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox过虑列表 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox过虑列表no = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox木马监控后缀 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox特征码 = New System.Windows.Forms.TextBox
        Me.Button保存 = New System.Windows.Forms.Button
        Me.Button取消 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CheckBox新建
        '
        Me.CheckBox新建.AutoSize = True
        Me.CheckBox新建.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox新建.Name = "CheckBox新建"
        Me.CheckBox新建.Text = "新建"
        '
        'CheckBox编辑
        '
        Me.CheckBox编辑.AutoSize = True
        Me.CheckBox编辑.Location = New System.Drawing.Point(92, 12)
        Me.CheckBox编辑.Name = "CheckBox编辑"
        Me.CheckBox编辑.Text = "编辑"
        '
        'CheckBox删除
        '
        Me.CheckBox删除.AutoSize = True
        Me.CheckBox删除.Location = New System.Drawing.Point(172, 12)
        Me.CheckBox删除.Name = "CheckBox删除"
        Me.CheckBox删除.Text = "删除"
        '
        'CheckBox重命名
        '
        Me.CheckBox重命名.AutoSize = True
        Me.CheckBox重命名.Location = New System.Drawing.Point(252, 12)
        Me.CheckBox重命名.Name = "CheckBox重命名"
        Me.CheckBox重命名.Text = "重命名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "只记录路径含有 (用|分隔，空为全部)"
        '
        'TextBox过虑列表
        '
        Me.TextBox过虑列表.Location = New System.Drawing.Point(12, 60)
        Me.TextBox过虑列表.Name = "TextBox过虑列表"
        Me.TextBox过虑列表.Size = New System.Drawing.Size(400, 21)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "不记录路径含有 (用|分隔)"
        '
        'TextBox过虑列表no
        '
        Me.TextBox过虑列表no.Location = New System.Drawing.Point(12, 108)
        Me.TextBox过虑列表no.Name = "TextBox过虑列表no"
        Me.TextBox过虑列表no.Size = New System.Drawing.Size(400, 21)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "木马监控后缀 (用|分隔)"
        '
        'TextBox木马监控后缀
        '
        Me.TextBox木马监控后缀.Location = New System.Drawing.Point(12, 156)
        Me.TextBox木马监控后缀.Name = "TextBox木马监控后缀"
        Me.TextBox木马监控后缀.Size = New System.Drawing.Size(400, 21)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "木马特征码 (用|分隔)"
        '
        'TextBox特征码
        '
        Me.TextBox特征码.Location = New System.Drawing.Point(12, 204)
        Me.TextBox特征码.Multiline = True
        Me.TextBox特征码.Name = "TextBox特征码"
        Me.TextBox特征码.Size = New System.Drawing.Size(400, 80)
        '
        'Button保存
        '
        Me.Button保存.Location = New System.Drawing.Point(256, 294)
        Me.Button保存.Name = "Button保存"
        Me.Button保存.Size = New System.Drawing.Size(75, 23)
        Me.Button保存.Text = "保存"
        '
        'Button取消
        '
        Me.Button取消.Location = New System.Drawing.Point(337, 294)
        Me.Button取消.Name = "Button取消"
        Me.Button取消.Size = New System.Drawing.Size(75, 23)
        Me.Button取消.Text = "取消"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 329)
        Me.Controls.Add(Me.CheckBox新建)
        Me.Controls.Add(Me.CheckBox编辑)
        Me.Controls.Add(Me.CheckBox删除)
        Me.Controls.Add(Me.CheckBox重命名)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox过虑列表)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox过虑列表no)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox木马监控后缀)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox特征码)
        Me.Controls.Add(Me.Button保存)
        Me.Controls.Add(Me.Button取消)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "监控设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox新建 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox编辑 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox删除 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox重命名 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox过虑列表 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox过虑列表no As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox木马监控后缀 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox特征码 As System.Windows.Forms.TextBox
    Friend WithEvents Button保存 As System.Windows.Forms.Button
    Friend WithEvents Button取消 As System.Windows.Forms.Button
End Class
End Namespace
