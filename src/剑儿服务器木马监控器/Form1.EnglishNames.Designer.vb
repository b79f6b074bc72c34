Namespace 剑儿服务器木马监控器
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MemoryLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCPU管理 As System.Windows.Forms.GroupBox
    Friend WithEvents CpuLabel As System.Windows.Forms.Label
    Friend WithEvents CpuProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents RefreshUsageButton As System.Windows.Forms.Button
    Friend WithEvents BottomProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents BottomProgressLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TrojanSignatureCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RenameProtectCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VersionCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents TrojanScanTimer As System.Windows.Forms.Timer
    Friend WithEvents SkinManager As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents 查看内容ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogLoadingLabel As System.Windows.Forms.Label
    Friend WithEvents OpenLogTimer As System.Windows.Forms.Timer
    Friend WithEvents BackupLogTimer As System.Windows.Forms.Timer
    Friend WithEvents AnnouncementLabel As System.Windows.Forms.Label
    Friend WithEvents Timer暂停软件 As System.Windows.Forms.Timer
    Friend WithEvents WebScanTab As System.Windows.Forms.TabPage
    Friend WithEvents ScanStatusGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ScanDirectoryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ScanDirectoryList As System.Windows.Forms.ListBox
    Friend WithEvents BT_查杀_清空目录 As System.Windows.Forms.Button
    Friend WithEvents BT_查杀_添加目录 As System.Windows.Forms.Button
    Friend WithEvents TB_查杀_文件类型 As System.Windows.Forms.TextBox
    Friend WithEvents ScanFileTypesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TrojanContentGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TrojanContentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScanResultGroup As System.Windows.Forms.GroupBox
    Friend WithEvents StartScanButton As System.Windows.Forms.Button
    Friend WithEvents ScanMagnifierPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PendingFileList As System.Windows.Forms.ListBox
    Friend WithEvents ScanResultList As System.Windows.Forms.ListBox
    Friend WithEvents ScanResultContextMenu As System.Windows.Forms.ContextMenuStrip
End Class
End Namespace
