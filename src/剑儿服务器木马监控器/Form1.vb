' Holds the declarations half of the main window's partial class: string, flag and counter fields,
' several Thread handles, performance-counter holders, the form's controls and a set of native
' kernel32 imports. The profile-string functions read and write key values in INI-style files. The
' other imports fill caller-supplied buffers or structures with the Windows and system
' directories, processor data, memory status and the system clock. Thread fields sit beside the
' controls and the shared watcher list, so any code those threads run shares this state with the
' UI thread.
Imports System.Runtime.InteropServices

Namespace 剑儿服务器木马监控器
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "声明"
    Public 过虑列表 As String
    Public 过虑列表no As String
    Dim AlertRaised As Integer
    Dim LogDirectory As String
    Dim MonitorDirectories As String

    Public 新建 As Boolean
    Public 编辑 As Boolean
    Public 删除 As Boolean
    Public 重命名 As Boolean

    Dim ProcessName As String
    Dim IsMonitoring As Boolean
    Dim LastFileName As String
    ''' <summary>
    ''' The FileSystemWatcher of each watched folder. ArrayList is not
    ''' synchronized, so access from more than one thread needs a lock.
    ''' </summary>
    Dim Watchers As ArrayList
    Dim WatcherCount As Integer

    Public smtpurl As String
    ''' <summary>
    ''' Held as a String, so it has to be converted to an integer before it can serve as a port
    ''' number, and a non-numeric value fails at that conversion.
    ''' </summary>
    Public smtpPort As String
    Public mailuser As String
    Public maipass As String

    Public 收件人 As String
    Public 邮件状态 As String
    Public 邮件每隔 As String
    Public 邮件时 As String
    Public 邮件分 As String
    Public 邮件方式 As String

    Dim MonitorStatus As String

    Public 注册 As String

    Public 特征码 As String
    Public 特征码大小 As String
    Public 特征码地址 As String

    Dim FileExtensions As String

    Public 木马监控后缀 As String
    Public 密key As String
    Dim LastMailTime As String
    Dim MailSendCount As Integer
    Dim MailBody As String
    Dim 通行证 As String
    Public 过期 As String

    Dim IsRenameProtected As Boolean
    Dim CurrentLogText As String
    Dim ConfigFilePath As String
    Dim IsAutoStart As Boolean
    Dim ServerName As String
    Dim StatusText As String
    Dim PreviousHash As String
    Dim CurrentHash As String
    Dim ErrorMessage As String
    Dim LicenseKey As String
    Dim ResultText As String
    Dim IisStatus As String
    Dim ServiceName As String
    Dim ChangeCount As Integer
    ''' <summary>
    ''' Work started on this or the other Thread fields runs off the UI thread, so any read or write
    ''' of the form's controls from there has to be marshaled back with Invoke or BeginInvoke.
    ''' </summary>
    Dim MonitorThread As System.Threading.Thread
    Dim SearchPattern As String
    Dim TrojanCode As String
    Dim ScanThread As System.Threading.Thread
    Dim SelectedFolder As String
    Dim LogContent As String

    '电脑信息
    Dim CpuUsagePercent As Integer
    Dim CpuCounters() As PerformanceCounter
    ''' <summary>
    ''' Typed as Object, so each member call on it is resolved late at run time and a misspelled
    ''' member only fails when that line runs.
    ''' </summary>
    Dim MemoryCounter As Object
    Dim CpuCoreCount As Integer
    ''' <summary>
    ''' A structure value held directly in the form, so passing it ByRef to GlobalMemoryStatus
    ''' refreshes this field in place.
    ''' </summary>
    Dim MemoryInfo As MEMORY_INFO

    Dim LogLoadThread As System.Threading.Thread
    Dim ProgressValue As Integer
    Dim ScanWorkerThread As System.Threading.Thread
    Dim FoundTrojanCount As Integer
    Dim IisWatchThread As System.Threading.Thread
    Dim LogLineCount As Integer
    Dim StateObject As Object

    Private Components As System.ComponentModel.IContainer
    Friend WithEvents Label内存管理 As System.Windows.Forms.Label
    Friend WithEvents LabelCPU管理 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarCPU管理 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button_其它安全工具_获取内存及CPU As System.Windows.Forms.Button
    Friend WithEvents 底部进度条 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents 底部进度条信息 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBox木马特征 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox改名保护 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer定时检测版本 As System.Windows.Forms.Timer
    Friend WithEvents Timer木马特征 As System.Windows.Forms.Timer
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents ContextMenuStrip日志 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label日志加载中 As System.Windows.Forms.Label
    Friend WithEvents Timer打开日志 As System.Windows.Forms.Timer
    Friend WithEvents Timer每隔5分钟保全日志 As System.Windows.Forms.Timer
    Friend WithEvents 软件公告 As System.Windows.Forms.Label
    Friend WithEvents TP网站木马查杀 As System.Windows.Forms.TabPage
    Friend WithEvents GB查杀实时情况 As System.Windows.Forms.GroupBox
    Friend WithEvents GB查杀目录 As System.Windows.Forms.GroupBox
    Friend WithEvents LB_查杀_目录 As System.Windows.Forms.ListBox
    Friend WithEvents GB_查杀_查杀文件类型 As System.Windows.Forms.GroupBox
    Friend WithEvents GB_查杀_木马内容 As System.Windows.Forms.GroupBox
    Friend WithEvents TB_查杀_木马内容 As System.Windows.Forms.TextBox
    Friend WithEvents GB_查杀_查杀结果 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_查杀_开始查杀 As System.Windows.Forms.Button
    Friend WithEvents PB_查杀_查杀放大镜 As System.Windows.Forms.PictureBox
    Friend WithEvents LB_查杀_代查杀文件 As System.Windows.Forms.ListBox
    Friend WithEvents LB_查杀_结果 As System.Windows.Forms.ListBox
    Friend WithEvents CMS_查杀_查看结果 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TextBox_其它安全工具_3389端口 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox其它安全工具_定时重启服务器分 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox其它安全工具_定时重启服务器时 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox其它安全工具_定时重启系统 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_关闭shellapplication As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_关闭WscriptShell As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the controls above, these are declared without WithEvents, so Handles clauses cannot
    ''' bind to them and their events need AddHandler.
    ''' </summary>
    Friend LogListView As DoubleBufferListView
    Friend LogListView2 As DoubleBufferListView
#End Region

#Region "API"
    ''' <summary>
    ''' A VB Declare passes a ByVal String as a writable ANSI buffer, so the caller must hand in a
    ''' string already padded to nSize characters, for example Space(255) with nSize 255, and keep
    ''' only as many leading characters as the returned count; when the key is absent lpDefault is
    ''' copied instead.
    ''' </summary>
    Private Declare Function GetPrivateProfileStringA Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Returns nonzero on success; passing Nothing as lpString removes the key, and Nothing as
    ''' lpKeyName removes the whole section.
    ''' </summary>
    Private Declare Function WritePrivateProfileStringA Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' With the default ANSI character set the ANSI export of the function is bound; the
    ''' StringBuilder needs a capacity of at least count characters, and as a Sub the returned path
    ''' length is discarded.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GetWindowsDirectory")> _
    Public Shared Sub GetWindowsDirectory(ByVal WinDir As System.Text.StringBuilder, ByVal count As Integer)
    End Sub

    <DllImport("kernel32", EntryPoint:="GetSystemDirectory")> _
    Public Shared Sub GetSystemDirectory(ByVal SysDir As System.Text.StringBuilder, ByVal count As Integer)
    End Sub

    ''' <summary>
    ''' The API writes the raw SYSTEM_INFO layout into the structure, so CPU_INFO's field order and
    ''' sizes must match it byte for byte or values land in the wrong fields.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GetSystemInfo")> _
    Public Shared Sub GetSystemInfo(ByRef cpuinfo As CPU_INFO)
    End Sub

    <DllImport("kernel32", EntryPoint:="GlobalMemoryStatus")> _
    Public Shared Sub GlobalMemoryStatus(ByRef meminfo As MEMORY_INFO)
    End Sub

    ''' <summary>
    ''' Fills the structure with Coordinated Universal Time, not local time, so comparisons against
    ''' local clock readings need a conversion first.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GetSystemTime")> _
    Public Shared Sub GetSystemTime(ByRef stinfo As SYSTEMTIME_INFO)
    End Sub
#End Region

End Class
End Namespace
