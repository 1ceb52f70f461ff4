Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
''' <summary>
''' Plain data record for one reminder or operation item; every field is public and set directly,
''' and only tipstext, isnotdel and isLunarCalendar have initial values (an empty string, False,
''' False), so other strings start as Nothing.
''' </summary>
Public Class tips
    Public tipssort As Integer '事项类别：1提醒，3操作
    Public name As String      '事件名字
    Public tipstext As String = ""  '事件内容
    Public tipstime As String  '提醒时间
    Public tipsfoward As Integer '提前多少分钟通知
    Public isvalid As String   '任务是否有效
    Public tipstype As Integer   '提示类型
    Public Operationstype As Integer   '事件动作类型
    ''' <summary>
    ''' Pairs with GetType6Time as a cache: while this flag is False the time string is not yet a
    ''' computed value, and the same pattern holds for the type 7 fields.
    ''' </summary>
    Public isGetType6Time As Boolean  '提示类型为6时，是否已算出下次提醒时间
    Public GetType6Time As String  '提示类型为6时，下次提醒时间
    Public isGetType7Time As Boolean  '提示类型为7时，是否已算出下次提醒时间
    Public GetType7Time As String  '提示类型为7时，下次提醒时间
    Public isType7tip As Boolean  '提示类型为7时，下次规则是否提醒
    Public Type7tiptext As String  '提示类型为7时，下次规则的内容
    Public OperationsCommand As String  '事件动作命令行
    Public OperationsCommandArg As String  '事件动作命令行参数
    Public OperationsTipsEarly As Boolean
    ''' <summary>
    ''' Starts False, so a new item counts as deleted until code explicitly marks it as still
    ''' listed.
    ''' </summary>
    Public isnotdel As Boolean = False  '仍在列表中（未删除）标志
    Public isLunarCalendar As Boolean = False  '农历标志
    Public TipsLawHoliday As Boolean   '仅节假日
    Public TipsWeekends As Boolean     '仅双休
    Public TipsWorkday As Boolean      '仅上班日
    Public Tipsshow As Boolean  '事项是否显示
    Public tipsmusic As String  '事项音乐
    Public tipstempmusic As String  '事项临时音乐
    Public tipsmusictype As Integer  '提醒音乐播放类型
End Class
Namespace SystemManager
    ''' <summary>
    ''' Suspend and Hibernate take negative values, so they can never equal the non-negative values
    ''' of the other four members.
    ''' </summary>
    Public Enum RestartOptions
        LogOff = 0          '注销
        PowerOff = 8        '强制关机
        Reboot = 2          ' 重新启动
        ShutDown = 1        '关机
        Suspend = -1        '挂起
        Hibernate = -2      '休眠
    End Enum
    ''' <summary>
    ''' Both constructors only forward to Exception, so this type adds nothing but a distinct type
    ''' that callers can catch.
    ''' </summary>
    Public Class PrivilegeException
        Inherits Exception
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class
    ''' <summary>
    ''' Pack:=1 with sequential layout fixes field order and removes padding, so this structure is
    ''' exactly two 32-bit integers when marshalled.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure LUID
        Public LowPart As Integer
        Public HighPart As Integer
    End Structure
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure LUID_AND_ATTRIBUTES
        Public pLuid As LUID
        Public Attributes As Integer
    End Structure
    ''' <summary>
    ''' Holds exactly one LUID_AND_ATTRIBUTES inline rather than an array, so this layout can
    ''' describe only a single privilege entry.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Privileges As LUID_AND_ATTRIBUTES
    End Structure
End Namespace
