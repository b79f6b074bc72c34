' Declares 启动窗口 as an empty class with no members or base type.
Namespace 剑儿服务器木马监控器
Public Class 启动窗口

End Class
End Namespace
