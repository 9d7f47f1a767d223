Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents TS311 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS312 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS313 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS314 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS315 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS316 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS317 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS318 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS319 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS410 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS411 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS412 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS413 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS414 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS415 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS416 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS417 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS418 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS419 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS510 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS511 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS512 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS513 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS514 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS515 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS516 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS517 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS518 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS519 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS610 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS611 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS612 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS613 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS614 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS615 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS616 As System.Windows.Forms.ToolStripMenuItem
End Class
