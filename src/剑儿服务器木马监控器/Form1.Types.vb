' Holds the nested types and control fields of the main form, split across two partial
' declarations of Form1. Three value structures give fixed groups of named numeric fields for
' time, processor and memory figures. A list-view subclass turns on double buffering to cut
' flicker. Each instance of that subclass records itself through a weak reference in a list shared
' by every instance.
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ServiceProcess

Namespace 剑儿服务器木马监控器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "获取CPU相关信息包括型号、时钟频率等，保存到CPU信息结构中CPUINFO"

    ''' <summary>
    ''' The eight 16-bit fields follow the field order of the Win32 SYSTEMTIME layout, from year
    ''' down to milliseconds.
    ''' </summary>
    Structure SYSTEMTIME_INFO
        Public wYear As System.UInt16

        Public wMonth As System.UInt16

        Public wDayOfWeek As System.UInt16

        Public wDay As System.UInt16

        Public wHour As System.UInt16

        Public wMinute As System.UInt16

        Public wSecond As System.UInt16

        Public wMilliseconds As System.UInt16
    End Structure

    Structure CPU_INFO
        Public dwOemId As System.UInt32

        Public dwPageSize As System.UInt32

        Public lpMinimumApplicationAddress As System.UInt32

        Public lpMaximumApplicationAddress As System.UInt32

        Public dwActiveProcessorMask As System.UInt32

        Public dwNumberOfProcessors As System.UInt32

        Public dwProcessorType As System.UInt32

        Public dwAllocationGranularity As System.UInt32

        Public dwProcessorLevel As System.UInt32

        Public dwProcessorRevision As System.UInt32
    End Structure

    ''' <summary>
    ''' The field order follows the Win32 MEMORYSTATUS layout, with dwLength first and paired total
    ''' and available figures after it.
    ''' </summary>
    Structure MEMORY_INFO
        Public dwLength As System.UInt32

        Public dwMemoryLoad As System.UInt32

        Public dwTotalPhys As System.UInt32

        Public dwAvailPhys As System.UInt32

        Public dwTotalPageFile As System.UInt32

        Public dwAvailPageFile As System.UInt32

        Public dwTotalVirtual As System.UInt32

        Public dwAvailVirtual As System.UInt32
    End Structure
#End Region




    ''' <summary>
    ''' WithEvents lets other parts of the partial class handle these controls' events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Port3389TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerRestartLabel As System.Windows.Forms.Label
    Friend WithEvents ServerRestartMinuteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ServerRestartHourComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ScheduledServerRestartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DisableShellApplicationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DisableWscriptShellCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShellLabel As System.Windows.Forms.Label
    Friend WithEvents WscriptLabel As System.Windows.Forms.Label
End Class

'指定双缓冲，避免闪烁
Partial Class Form1
#Region "指定双缓冲，避免闪烁"
    ''' <summary>
    ''' A ListView subclass that paints through an off-screen buffer, so frequent redraws do not
    ''' flicker.
    ''' </summary>
    Public Class DoubleBufferListView
        Inherits System.Windows.Forms.ListView
        ''' <summary>
        ''' Shared by every instance, so each constructed list view adds one entry. Weak references
        ''' leave disposed controls free for garbage collection.
        ''' </summary>
        Private Shared ControlList As New ArrayList
        Public Sub New()
            ControlList.Add(New WeakReference(Me))
            ' AllPaintingInWmPaint skips the separate background erase, and the buffer flags draw
            ' off-screen before copying to the screen.
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.OptimizedDoubleBuffer Or _
                    ControlStyles.DoubleBuffer, True)
            ' Applies the changed style bits to the control straight away.
            Me.UpdateStyles()
        End Sub


    End Class

#End Region


End Class
End Namespace
