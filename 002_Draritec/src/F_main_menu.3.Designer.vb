Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TSM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS101 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TS201 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS102 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS103 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS202 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS203 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS301 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS401 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS302 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS402 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS104 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS105 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS106 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS107 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS108 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS109 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS204 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS205 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS206 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS207 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS208 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS209 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS303 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS304 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS305 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS306 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS307 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS308 As System.Windows.Forms.ToolStripMenuItem
End Class
