Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents TS309 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS403 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS404 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS405 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS406 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS407 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS409 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS408 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS501 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS502 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS503 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS504 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS505 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS506 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS507 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS508 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS509 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS600 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS601 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS602 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS603 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS604 As System.Windows.Forms.ToolStripMenuItem
End Class
