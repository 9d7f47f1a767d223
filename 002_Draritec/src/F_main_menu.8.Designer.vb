Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents TS617 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS619 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS618 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS710 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS711 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS712 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS713 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS714 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS715 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS716 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS717 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS718 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS719 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS810 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS811 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS812 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS813 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS814 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS815 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS816 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS817 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS818 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS819 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS910 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS911 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS912 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS913 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS914 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS915 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS916 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS917 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS918 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS919 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_restart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExactMenu終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents T_debug As System.Windows.Forms.Timer
    Friend WithEvents T_menu_move As System.Windows.Forms.Timer
End Class
