' ListView subclass that paints through an off-screen buffer and filters notify messages before
' they reach the base handler.
Namespace 剑儿服务器木马监控器
Public Class ListViewNF
    Inherits ListView

    Public Sub New()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
    End Sub

    Protected Overrides Sub OnNotifyMessage(ByVal m As System.Windows.Forms.Message)
        ' Message 0x14 is dropped here, and every other message goes to the base handler.
        If m.Msg <> &H14 Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
End Class
End Namespace
