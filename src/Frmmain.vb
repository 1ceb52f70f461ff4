Imports System.Diagnostics.Process
Imports System.Threading
Imports System.Media
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frmmain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally lets the base Dispose run even if disposing the component container throws.
        Try
            ' The container is only disposed on an explicit Dispose call, not from the finalizer.
            ' It stays Nothing when no component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '主窗口定义
    Dim blnDragging As Boolean = False
    Dim OriginalLocation As Point
    Dim MoveToPoint As Point

    ''' <summary>
    ''' Starts as False for each new form. Nothing in this class turns it on.
    ''' </summary>
    Dim isdebug As Boolean = False '是否在调试模式

    ''' <summary>
    ''' The document is created empty with the form and holds no content until something loads it.
    ''' </summary>
    Dim UpDateXml As New XmlDocument '更新用的xml
    ''' <summary>
    ''' Holds DateTime.MinValue until it is assigned.
    ''' </summary>
    Dim UseNow As DateTime
    ''' <summary>
    ''' Holds Nothing rather than an empty string until it is assigned.
    ''' </summary>
    Dim ttipstime As String

    ''' <summary>
    ''' Field initializers such as the XmlDocument run before this body. Every control field stays
    ''' Nothing until InitializeComponent assigns it, so no control may be used before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
