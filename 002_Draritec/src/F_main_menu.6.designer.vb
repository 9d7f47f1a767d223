Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents T_kaizoudo As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Tm_clkl1 As System.Windows.Forms.Timer
    Friend WithEvents Tm_server As System.Windows.Forms.Timer
    Friend WithEvents TS010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS012 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS013 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS014 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS016 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS017 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS018 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS019 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS111 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS112 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS113 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS114 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS115 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS116 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS117 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS118 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS119 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS210 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS211 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS212 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS213 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS214 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS215 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS216 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS217 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS218 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS219 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS310 As System.Windows.Forms.ToolStripMenuItem
End Class
