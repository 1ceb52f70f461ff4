Partial Class Frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerNodisturb As System.Windows.Forms.Timer
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LvwOperation As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CMSLvwOperation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMNewOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMDelOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMChangeOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPauseOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMBackupOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMLoadOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BtnChange As System.Windows.Forms.Button
    Friend WithEvents BtnPause As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnBackup As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnLead As System.Windows.Forms.Button
End Class
