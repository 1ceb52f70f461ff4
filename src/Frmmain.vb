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
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            ' Owned components are released only on an explicit Dispose (disposing True), not from
            ' the finalizer, and components stays Nothing when the designer added none.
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

    Dim isdebug As Boolean = False '是否在调试模式

    Dim UpDateXml As New XmlDocument '更新用的xml
    Dim UseNow As DateTime
    Dim ttipstime As String

    ''' <summary>
    ''' InitializeComponent creates the designer-defined controls, so it must run before any code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
