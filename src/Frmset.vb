<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frmset
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field here is declared WithEvents, so any method of this class with a Handles
    ''' clause naming the field receives its events; assigning a new object to the field moves those
    ''' handlers to it and detaches them from the old one.
    ''' </summary>
    Friend WithEvents CMSHoliday As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BtmWorkDay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtmHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtmWeekEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PnlOperation As System.Windows.Forms.Panel
    Friend WithEvents LblWarning As System.Windows.Forms.Label
    Friend WithEvents TxtOpenAppArg As System.Windows.Forms.TextBox
    Friend WithEvents LblChooseAppArg As System.Windows.Forms.Label
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents BtnOpenApp As System.Windows.Forms.Button
    Friend WithEvents LblOperation As System.Windows.Forms.Label
    Friend WithEvents BtnReviseOperation As System.Windows.Forms.Button
    Friend WithEvents BtnDelOperation As System.Windows.Forms.Button
    Friend WithEvents BtnAddOperation As System.Windows.Forms.Button
    ''' <summary>
    ''' The three ColumnHeader fields that follow are standalone objects; they appear as columns
    ''' only once added to this list view's Columns collection, and their order there sets the
    ''' column order.
    ''' </summary>
    Friend WithEvents LVwOpenCloseApp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChkWarning As System.Windows.Forms.CheckBox
    Friend WithEvents TxtChooseApp As System.Windows.Forms.TextBox
    Friend WithEvents LblChooseApp As System.Windows.Forms.Label
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents PnlOperationmnu As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these labels directly, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents LblOperationClose As System.Windows.Forms.Label
    Friend WithEvents LblCloseDisplay As System.Windows.Forms.Label
    Friend WithEvents LblSleep As System.Windows.Forms.Label
    Friend WithEvents LblLock As System.Windows.Forms.Label
    Friend WithEvents LblLogoff As System.Windows.Forms.Label
    Friend WithEvents LblReboot As System.Windows.Forms.Label
    Friend WithEvents LblShutDown As System.Windows.Forms.Label
    Friend WithEvents LblCloseApp As System.Windows.Forms.Label
    Friend WithEvents LblOpenApp As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared without an initializer, so it holds Nothing until code in this class assigns it,
    ''' and any read before then must allow for that.
    ''' </summary>
    Private stmpfile As String

End Class
