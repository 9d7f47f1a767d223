Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

#Region "Реализация"
    Friend WithEvents TS605 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS606 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS607 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS608 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS609 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS700 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS701 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS702 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS703 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS704 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS705 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS706 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS707 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS708 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS709 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS800 As System.Windows.Forms.ToolStripMenuItem

#End Region


    Friend WithEvents TS801 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS802 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS803 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS804 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS805 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS806 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS807 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS808 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS809 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS900 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS901 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS902 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS903 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS904 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS905 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS906 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS907 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS908 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS909 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSS01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSS03 As System.Windows.Forms.ToolStripMenuItem
End Class
