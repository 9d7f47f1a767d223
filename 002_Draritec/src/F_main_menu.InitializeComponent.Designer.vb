Partial Class F_main_menu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_main_menu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TSMM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMF = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSS03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TM_restart = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSS01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExactMenu終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS012 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS013 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS014 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS015 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS016 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS017 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS018 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS019 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS101 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS103 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS104 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS106 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS107 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS108 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS109 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS112 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS114 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS115 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS116 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS118 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS119 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS201 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS202 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS203 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS204 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS205 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS206 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS207 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS208 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS209 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS210 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS211 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS212 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS213 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS214 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS215 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS216 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS217 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS218 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS219 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS301 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS302 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS303 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS304 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS305 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS306 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS307 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS308 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS309 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS310 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS311 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS312 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS313 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS314 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS315 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS316 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS317 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS318 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS319 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS401 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS402 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS403 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS404 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS405 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS406 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS407 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS408 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS409 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS410 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS411 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS412 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS413 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS414 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS415 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS416 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS417 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS418 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS419 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS500 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS501 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS502 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS503 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS504 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS505 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS506 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS507 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS508 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS509 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS510 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS511 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS512 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS513 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS514 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS515 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS516 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS517 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS518 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS519 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS601 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS602 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS603 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS604 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS605 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS606 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS607 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS608 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS609 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS610 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS611 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS612 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS613 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS614 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS615 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS616 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS617 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS618 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS619 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS701 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS702 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS703 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS704 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS705 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS706 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS707 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS708 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS709 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS710 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS711 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS712 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS713 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS714 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS715 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS716 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS717 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS718 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS719 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS801 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS802 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS803 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS804 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS805 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS806 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS807 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS808 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS809 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS810 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS811 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS812 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS813 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS814 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS815 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS816 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS817 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS818 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS819 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS900 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS901 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS902 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS903 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS904 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS905 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS906 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS907 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS908 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS909 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS910 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS911 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS912 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS913 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS914 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS915 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS916 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS917 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS918 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS919 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.T_kaizoudo = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Tm_clkl1 = New System.Windows.Forms.Timer(Me.components)
        Me.Tm_server = New System.Windows.Forms.Timer(Me.components)
        Me.T_debug = New System.Windows.Forms.Timer(Me.components)
        Me.T_menu_move = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMM, Me.TSMF, Me.TSMS, Me.TSM0, Me.TSM1, Me.TSM2, Me.TSM3, Me.TSM4, Me.TSM5, Me.TSM6, Me.TSM7, Me.TSM8, Me.TSM9})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(778, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TSMM
        '
        Me.TSMM.Name = "TSMM"
        Me.TSMM.Size = New System.Drawing.Size(83, 20)
        Me.TSMM.Text = "【MenuMode】"
        Me.TSMM.ToolTipText = "リモート　ローカル切換"
        '
        'TSMF
        '
        Me.TSMF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMF.Name = "TSMF"
        Me.TSMF.Size = New System.Drawing.Size(71, 20)
        Me.TSMF.Text = "【Fmenu】"
        Me.TSMF.ToolTipText = "拡張メニュー表示"
        '
        'TSMS
        '
        Me.TSMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerHelpToolStripMenuItem, Me.TSS03, Me.設定ToolStripMenuItem, Me.TM_restart, Me.TSS01, Me.ExactMenu終了ToolStripMenuItem, Me.TSP01, Me.TSP02})
        Me.TSMS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMS.Name = "TSMS"
        Me.TSMS.Size = New System.Drawing.Size(65, 20)
        Me.TSMS.Text = "【Name】"
        Me.TSMS.ToolTipText = "システムメニュー"
        '
        'VerHelpToolStripMenuItem
        '
        Me.VerHelpToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.VerHelpToolStripMenuItem.Name = "VerHelpToolStripMenuItem"
        Me.VerHelpToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.VerHelpToolStripMenuItem.Text = "Ver.Help!!"
        '
        'TSS03
        '
        Me.TSS03.BackColor = System.Drawing.SystemColors.Control
        Me.TSS03.Name = "TSS03"
        Me.TSS03.Size = New System.Drawing.Size(226, 22)
        Me.TSS03.Text = "★モード設定、メニュー編集"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.設定ToolStripMenuItem.Text = "メニュー表示設定"
        '
        'TM_restart
        '
        Me.TM_restart.BackColor = System.Drawing.SystemColors.Control
        Me.TM_restart.Name = "TM_restart"
        Me.TM_restart.Size = New System.Drawing.Size(226, 22)
        Me.TM_restart.Text = "再起動"
        '
        'TSS01
        '
        Me.TSS01.BackColor = System.Drawing.SystemColors.Control
        Me.TSS01.Name = "TSS01"
        Me.TSS01.Size = New System.Drawing.Size(226, 22)
        Me.TSS01.Text = "Exact Menu休止"
        '
        'ExactMenu終了ToolStripMenuItem
        '
        Me.ExactMenu終了ToolStripMenuItem.Name = "ExactMenu終了ToolStripMenuItem"
        Me.ExactMenu終了ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ExactMenu終了ToolStripMenuItem.Text = "Exact Menu終了"
        '
        'TSP01
        '
        Me.TSP01.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TSP01.Name = "TSP01"
        Me.TSP01.Size = New System.Drawing.Size(226, 22)
        Me.TSP01.Text = "Menu Mode"
        '
        'TSP02
        '
        Me.TSP02.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TSP02.Name = "TSP02"
        Me.TSP02.Size = New System.Drawing.Size(226, 22)
        Me.TSP02.Text = "Server Path"
        '
        'TSM0
        '
        Me.TSM0.BackColor = System.Drawing.SystemColors.Control
        Me.TSM0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS000, Me.TS001, Me.TS002, Me.TS003, Me.TS004, Me.TS005, Me.TS006, Me.TS007, Me.TS008, Me.TS009, Me.TS010, Me.TS011, Me.TS012, Me.TS013, Me.TS014, Me.TS015, Me.TS016, Me.TS017, Me.TS018, Me.TS019})
        Me.TSM0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSM0.Name = "TSM0"
        Me.TSM0.Size = New System.Drawing.Size(53, 20)
        Me.TSM0.Text = "*****0"
        Me.TSM0.ToolTipText = "Menu Group0"
        '
        'TS000
        '
        Me.TS000.Name = "TS000"
        Me.TS000.Size = New System.Drawing.Size(88, 22)
        Me.TS000.Text = "000"
        Me.TS000.Visible = False
        '
        'TS001
        '
        Me.TS001.Name = "TS001"
        Me.TS001.Size = New System.Drawing.Size(88, 22)
        Me.TS001.Text = "001"
        Me.TS001.Visible = False
        '
        'TS002
        '
        Me.TS002.Name = "TS002"
        Me.TS002.Size = New System.Drawing.Size(88, 22)
        Me.TS002.Text = "002"
        Me.TS002.Visible = False
        '
        'TS003
        '
        Me.TS003.Name = "TS003"
        Me.TS003.Size = New System.Drawing.Size(88, 22)
        Me.TS003.Text = "003"
        Me.TS003.Visible = False
        '
        'TS004
        '
        Me.TS004.Name = "TS004"
        Me.TS004.Size = New System.Drawing.Size(88, 22)
        Me.TS004.Text = "004"
        Me.TS004.Visible = False
        '
        'TS005
        '
        Me.TS005.Name = "TS005"
        Me.TS005.Size = New System.Drawing.Size(88, 22)
        Me.TS005.Text = "005"
        Me.TS005.Visible = False
        '
        'TS006
        '
        Me.TS006.Name = "TS006"
        Me.TS006.Size = New System.Drawing.Size(88, 22)
        Me.TS006.Text = "006"
        Me.TS006.Visible = False
        '
        'TS007
        '
        Me.TS007.Name = "TS007"
        Me.TS007.Size = New System.Drawing.Size(88, 22)
        Me.TS007.Text = "007"
        Me.TS007.Visible = False
        '
        'TS008
        '
        Me.TS008.Name = "TS008"
        Me.TS008.Size = New System.Drawing.Size(88, 22)
        Me.TS008.Text = "008"
        Me.TS008.Visible = False
        '
        'TS009
        '
        Me.TS009.Name = "TS009"
        Me.TS009.Size = New System.Drawing.Size(88, 22)
        Me.TS009.Text = "009"
        Me.TS009.Visible = False
        '
        'TS010
        '
        Me.TS010.Name = "TS010"
        Me.TS010.Size = New System.Drawing.Size(88, 22)
        Me.TS010.Text = "010"
        Me.TS010.Visible = False
        '
        'TS011
        '
        Me.TS011.Name = "TS011"
        Me.TS011.Size = New System.Drawing.Size(88, 22)
        Me.TS011.Text = "011"
        Me.TS011.Visible = False
        '
        'TS012
        '
        Me.TS012.Name = "TS012"
        Me.TS012.Size = New System.Drawing.Size(88, 22)
        Me.TS012.Text = "012"
        Me.TS012.Visible = False
        '
        'TS013
        '
        Me.TS013.Name = "TS013"
        Me.TS013.Size = New System.Drawing.Size(88, 22)
        Me.TS013.Text = "013"
        Me.TS013.Visible = False
        '
        'TS014
        '
        Me.TS014.Name = "TS014"
        Me.TS014.Size = New System.Drawing.Size(88, 22)
        Me.TS014.Text = "014"
        Me.TS014.Visible = False
        '
        'TS015
        '
        Me.TS015.Name = "TS015"
        Me.TS015.Size = New System.Drawing.Size(88, 22)
        Me.TS015.Text = "015"
        Me.TS015.Visible = False
        '
        'TS016
        '
        Me.TS016.Name = "TS016"
        Me.TS016.Size = New System.Drawing.Size(88, 22)
        Me.TS016.Text = "016"
        Me.TS016.Visible = False
        '
        'TS017
        '
        Me.TS017.Name = "TS017"
        Me.TS017.Size = New System.Drawing.Size(88, 22)
        Me.TS017.Text = "017"
        Me.TS017.Visible = False
        '
        'TS018
        '
        Me.TS018.Name = "TS018"
        Me.TS018.Size = New System.Drawing.Size(88, 22)
        Me.TS018.Text = "018"
        Me.TS018.Visible = False
        '
        'TS019
        '
        Me.TS019.Name = "TS019"
        Me.TS019.Size = New System.Drawing.Size(88, 22)
        Me.TS019.Text = "019"
        Me.TS019.Visible = False
        '
        'TSM1
        '
        Me.TSM1.BackColor = System.Drawing.SystemColors.Control
        Me.TSM1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS100, Me.TS101, Me.TS102, Me.TS103, Me.TS104, Me.TS105, Me.TS106, Me.TS107, Me.TS108, Me.TS109, Me.TS110, Me.TS111, Me.TS112, Me.TS113, Me.TS114, Me.TS115, Me.TS116, Me.TS117, Me.TS118, Me.TS119})
        Me.TSM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM1.Name = "TSM1"
        Me.TSM1.Size = New System.Drawing.Size(53, 20)
        Me.TSM1.Text = "*****1"
        Me.TSM1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.TSM1.ToolTipText = "Menu Group1"
        '
        'TS100
        '
        Me.TS100.Name = "TS100"
        Me.TS100.Size = New System.Drawing.Size(88, 22)
        Me.TS100.Text = "100"
        Me.TS100.Visible = False
        '
        'TS101
        '
        Me.TS101.Name = "TS101"
        Me.TS101.Size = New System.Drawing.Size(88, 22)
        Me.TS101.Text = "101"
        Me.TS101.Visible = False
        '
        'TS102
        '
        Me.TS102.Name = "TS102"
        Me.TS102.Size = New System.Drawing.Size(88, 22)
        Me.TS102.Text = "102"
        Me.TS102.Visible = False
        '
        'TS103
        '
        Me.TS103.Name = "TS103"
        Me.TS103.Size = New System.Drawing.Size(88, 22)
        Me.TS103.Text = "103"
        Me.TS103.Visible = False
        '
        'TS104
        '
        Me.TS104.Name = "TS104"
        Me.TS104.Size = New System.Drawing.Size(88, 22)
        Me.TS104.Text = "104"
        Me.TS104.Visible = False
        '
        'TS105
        '
        Me.TS105.Name = "TS105"
        Me.TS105.Size = New System.Drawing.Size(88, 22)
        Me.TS105.Text = "105"
        Me.TS105.Visible = False
        '
        'TS106
        '
        Me.TS106.Name = "TS106"
        Me.TS106.Size = New System.Drawing.Size(88, 22)
        Me.TS106.Text = "106"
        Me.TS106.Visible = False
        '
        'TS107
        '
        Me.TS107.Name = "TS107"
        Me.TS107.Size = New System.Drawing.Size(88, 22)
        Me.TS107.Text = "107"
        Me.TS107.Visible = False
        '
        'TS108
        '
        Me.TS108.Name = "TS108"
        Me.TS108.Size = New System.Drawing.Size(88, 22)
        Me.TS108.Text = "108"
        Me.TS108.Visible = False
        '
        'TS109
        '
        Me.TS109.Name = "TS109"
        Me.TS109.Size = New System.Drawing.Size(88, 22)
        Me.TS109.Text = "109"
        Me.TS109.Visible = False
        '
        'TS110
        '
        Me.TS110.Name = "TS110"
        Me.TS110.Size = New System.Drawing.Size(88, 22)
        Me.TS110.Text = "110"
        Me.TS110.Visible = False
        '
        'TS111
        '
        Me.TS111.Name = "TS111"
        Me.TS111.Size = New System.Drawing.Size(88, 22)
        Me.TS111.Text = "111"
        Me.TS111.Visible = False
        '
        'TS112
        '
        Me.TS112.Name = "TS112"
        Me.TS112.Size = New System.Drawing.Size(88, 22)
        Me.TS112.Text = "112"
        Me.TS112.Visible = False
        '
        'TS113
        '
        Me.TS113.Name = "TS113"
        Me.TS113.Size = New System.Drawing.Size(88, 22)
        Me.TS113.Text = "113"
        Me.TS113.Visible = False
        '
        'TS114
        '
        Me.TS114.Name = "TS114"
        Me.TS114.Size = New System.Drawing.Size(88, 22)
        Me.TS114.Text = "114"
        Me.TS114.Visible = False
        '
        'TS115
        '
        Me.TS115.Name = "TS115"
        Me.TS115.Size = New System.Drawing.Size(88, 22)
        Me.TS115.Text = "115"
        Me.TS115.Visible = False
        '
        'TS116
        '
        Me.TS116.Name = "TS116"
        Me.TS116.Size = New System.Drawing.Size(88, 22)
        Me.TS116.Text = "116"
        Me.TS116.Visible = False
        '
        'TS117
        '
        Me.TS117.Name = "TS117"
        Me.TS117.Size = New System.Drawing.Size(88, 22)
        Me.TS117.Text = "117"
        Me.TS117.Visible = False
        '
        'TS118
        '
        Me.TS118.Name = "TS118"
        Me.TS118.Size = New System.Drawing.Size(88, 22)
        Me.TS118.Text = "118"
        Me.TS118.Visible = False
        '
        'TS119
        '
        Me.TS119.Name = "TS119"
        Me.TS119.Size = New System.Drawing.Size(88, 22)
        Me.TS119.Text = "119"
        Me.TS119.Visible = False
        '
        'TSM2
        '
        Me.TSM2.BackColor = System.Drawing.SystemColors.Control
        Me.TSM2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS200, Me.TS201, Me.TS202, Me.TS203, Me.TS204, Me.TS205, Me.TS206, Me.TS207, Me.TS208, Me.TS209, Me.TS210, Me.TS211, Me.TS212, Me.TS213, Me.TS214, Me.TS215, Me.TS216, Me.TS217, Me.TS218, Me.TS219})
        Me.TSM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM2.Name = "TSM2"
        Me.TSM2.Size = New System.Drawing.Size(53, 20)
        Me.TSM2.Text = "*****2"
        Me.TSM2.ToolTipText = "Menu Group2"
        '
        'TS200
        '
        Me.TS200.Name = "TS200"
        Me.TS200.Size = New System.Drawing.Size(88, 22)
        Me.TS200.Text = "200"
        Me.TS200.Visible = False
        '
        'TS201
        '
        Me.TS201.Name = "TS201"
        Me.TS201.Size = New System.Drawing.Size(88, 22)
        Me.TS201.Text = "201"
        Me.TS201.Visible = False
        '
        'TS202
        '
        Me.TS202.Name = "TS202"
        Me.TS202.Size = New System.Drawing.Size(88, 22)
        Me.TS202.Text = "202"
        Me.TS202.Visible = False
        '
        'TS203
        '
        Me.TS203.Name = "TS203"
        Me.TS203.Size = New System.Drawing.Size(88, 22)
        Me.TS203.Text = "203"
        Me.TS203.Visible = False
        '
        'TS204
        '
        Me.TS204.Name = "TS204"
        Me.TS204.Size = New System.Drawing.Size(88, 22)
        Me.TS204.Text = "204"
        Me.TS204.Visible = False
        '
        'TS205
        '
        Me.TS205.Name = "TS205"
        Me.TS205.Size = New System.Drawing.Size(88, 22)
        Me.TS205.Text = "205"
        Me.TS205.Visible = False
        '
        'TS206
        '
        Me.TS206.Name = "TS206"
        Me.TS206.Size = New System.Drawing.Size(88, 22)
        Me.TS206.Text = "206"
        Me.TS206.Visible = False
        '
        'TS207
        '
        Me.TS207.Name = "TS207"
        Me.TS207.Size = New System.Drawing.Size(88, 22)
        Me.TS207.Text = "207"
        Me.TS207.Visible = False
        '
        'TS208
        '
        Me.TS208.Name = "TS208"
        Me.TS208.Size = New System.Drawing.Size(88, 22)
        Me.TS208.Text = "208"
        Me.TS208.Visible = False
        '
        'TS209
        '
        Me.TS209.Name = "TS209"
        Me.TS209.Size = New System.Drawing.Size(88, 22)
        Me.TS209.Text = "209"
        Me.TS209.Visible = False
        '
        'TS210
        '
        Me.TS210.Name = "TS210"
        Me.TS210.Size = New System.Drawing.Size(88, 22)
        Me.TS210.Text = "210"
        Me.TS210.Visible = False
        '
        'TS211
        '
        Me.TS211.Name = "TS211"
        Me.TS211.Size = New System.Drawing.Size(88, 22)
        Me.TS211.Text = "211"
        Me.TS211.Visible = False
        '
        'TS212
        '
        Me.TS212.Name = "TS212"
        Me.TS212.Size = New System.Drawing.Size(88, 22)
        Me.TS212.Text = "212"
        Me.TS212.Visible = False
        '
        'TS213
        '
        Me.TS213.Name = "TS213"
        Me.TS213.Size = New System.Drawing.Size(88, 22)
        Me.TS213.Text = "213"
        Me.TS213.Visible = False
        '
        'TS214
        '
        Me.TS214.Name = "TS214"
        Me.TS214.Size = New System.Drawing.Size(88, 22)
        Me.TS214.Text = "214"
        Me.TS214.Visible = False
        '
        'TS215
        '
        Me.TS215.Name = "TS215"
        Me.TS215.Size = New System.Drawing.Size(88, 22)
        Me.TS215.Text = "215"
        Me.TS215.Visible = False
        '
        'TS216
        '
        Me.TS216.Name = "TS216"
        Me.TS216.Size = New System.Drawing.Size(88, 22)
        Me.TS216.Text = "216"
        Me.TS216.Visible = False
        '
        'TS217
        '
        Me.TS217.Name = "TS217"
        Me.TS217.Size = New System.Drawing.Size(88, 22)
        Me.TS217.Text = "217"
        Me.TS217.Visible = False
        '
        'TS218
        '
        Me.TS218.Name = "TS218"
        Me.TS218.Size = New System.Drawing.Size(88, 22)
        Me.TS218.Text = "218"
        Me.TS218.Visible = False
        '
        'TS219
        '
        Me.TS219.Name = "TS219"
        Me.TS219.Size = New System.Drawing.Size(88, 22)
        Me.TS219.Text = "219"
        Me.TS219.Visible = False
        '
        'TSM3
        '
        Me.TSM3.BackColor = System.Drawing.SystemColors.Control
        Me.TSM3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS300, Me.TS301, Me.TS302, Me.TS303, Me.TS304, Me.TS305, Me.TS306, Me.TS307, Me.TS308, Me.TS309, Me.TS310, Me.TS311, Me.TS312, Me.TS313, Me.TS314, Me.TS315, Me.TS316, Me.TS317, Me.TS318, Me.TS319})
        Me.TSM3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM3.Name = "TSM3"
        Me.TSM3.Size = New System.Drawing.Size(53, 20)
        Me.TSM3.Text = "*****3"
        Me.TSM3.ToolTipText = "Menu Group3"
        '
        'TS300
        '
        Me.TS300.Name = "TS300"
        Me.TS300.Size = New System.Drawing.Size(88, 22)
        Me.TS300.Text = "300"
        Me.TS300.Visible = False
        '
        'TS301
        '
        Me.TS301.Name = "TS301"
        Me.TS301.Size = New System.Drawing.Size(88, 22)
        Me.TS301.Text = "301"
        Me.TS301.Visible = False
        '
        'TS302
        '
        Me.TS302.Name = "TS302"
        Me.TS302.Size = New System.Drawing.Size(88, 22)
        Me.TS302.Text = "302"
        Me.TS302.Visible = False
        '
        'TS303
        '
        Me.TS303.Name = "TS303"
        Me.TS303.Size = New System.Drawing.Size(88, 22)
        Me.TS303.Text = "303"
        Me.TS303.Visible = False
        '
        'TS304
        '
        Me.TS304.Name = "TS304"
        Me.TS304.Size = New System.Drawing.Size(88, 22)
        Me.TS304.Text = "304"
        Me.TS304.Visible = False
        '
        'TS305
        '
        Me.TS305.Name = "TS305"
        Me.TS305.Size = New System.Drawing.Size(88, 22)
        Me.TS305.Text = "305"
        Me.TS305.Visible = False
        '
        'TS306
        '
        Me.TS306.Name = "TS306"
        Me.TS306.Size = New System.Drawing.Size(88, 22)
        Me.TS306.Text = "306"
        Me.TS306.Visible = False
        '
        'TS307
        '
        Me.TS307.Name = "TS307"
        Me.TS307.Size = New System.Drawing.Size(88, 22)
        Me.TS307.Text = "307"
        Me.TS307.Visible = False
        '
        'TS308
        '
        Me.TS308.Name = "TS308"
        Me.TS308.Size = New System.Drawing.Size(88, 22)
        Me.TS308.Text = "308"
        Me.TS308.Visible = False
        '
        'TS309
        '
        Me.TS309.Name = "TS309"
        Me.TS309.Size = New System.Drawing.Size(88, 22)
        Me.TS309.Text = "309"
        Me.TS309.Visible = False
        '
        'TS310
        '
        Me.TS310.Name = "TS310"
        Me.TS310.Size = New System.Drawing.Size(88, 22)
        Me.TS310.Text = "310"
        Me.TS310.Visible = False
        '
        'TS311
        '
        Me.TS311.Name = "TS311"
        Me.TS311.Size = New System.Drawing.Size(88, 22)
        Me.TS311.Text = "311"
        Me.TS311.Visible = False
        '
        'TS312
        '
        Me.TS312.Name = "TS312"
        Me.TS312.Size = New System.Drawing.Size(88, 22)
        Me.TS312.Text = "312"
        Me.TS312.Visible = False
        '
        'TS313
        '
        Me.TS313.Name = "TS313"
        Me.TS313.Size = New System.Drawing.Size(88, 22)
        Me.TS313.Text = "313"
        Me.TS313.Visible = False
        '
        'TS314
        '
        Me.TS314.Name = "TS314"
        Me.TS314.Size = New System.Drawing.Size(88, 22)
        Me.TS314.Text = "314"
        Me.TS314.Visible = False
        '
        'TS315
        '
        Me.TS315.Name = "TS315"
        Me.TS315.Size = New System.Drawing.Size(88, 22)
        Me.TS315.Text = "315"
        Me.TS315.Visible = False
        '
        'TS316
        '
        Me.TS316.Name = "TS316"
        Me.TS316.Size = New System.Drawing.Size(88, 22)
        Me.TS316.Text = "316"
        Me.TS316.Visible = False
        '
        'TS317
        '
        Me.TS317.Name = "TS317"
        Me.TS317.Size = New System.Drawing.Size(88, 22)
        Me.TS317.Text = "317"
        Me.TS317.Visible = False
        '
        'TS318
        '
        Me.TS318.Name = "TS318"
        Me.TS318.Size = New System.Drawing.Size(88, 22)
        Me.TS318.Text = "318"
        Me.TS318.Visible = False
        '
        'TS319
        '
        Me.TS319.Name = "TS319"
        Me.TS319.Size = New System.Drawing.Size(88, 22)
        Me.TS319.Text = "319"
        Me.TS319.Visible = False
        '
        'TSM4
        '
        Me.TSM4.BackColor = System.Drawing.SystemColors.Control
        Me.TSM4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS400, Me.TS401, Me.TS402, Me.TS403, Me.TS404, Me.TS405, Me.TS406, Me.TS407, Me.TS408, Me.TS409, Me.TS410, Me.TS411, Me.TS412, Me.TS413, Me.TS414, Me.TS415, Me.TS416, Me.TS417, Me.TS418, Me.TS419})
        Me.TSM4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM4.Name = "TSM4"
        Me.TSM4.Size = New System.Drawing.Size(53, 20)
        Me.TSM4.Text = "*****4"
        Me.TSM4.ToolTipText = "Menu Group4"
        '
        'TS400
        '
        Me.TS400.Name = "TS400"
        Me.TS400.Size = New System.Drawing.Size(88, 22)
        Me.TS400.Text = "400"
        Me.TS400.Visible = False
        '
        'TS401
        '
        Me.TS401.Name = "TS401"
        Me.TS401.Size = New System.Drawing.Size(88, 22)
        Me.TS401.Text = "401"
        Me.TS401.Visible = False
        '
        'TS402
        '
        Me.TS402.Name = "TS402"
        Me.TS402.Size = New System.Drawing.Size(88, 22)
        Me.TS402.Text = "402"
        Me.TS402.Visible = False
        '
        'TS403
        '
        Me.TS403.Name = "TS403"
        Me.TS403.Size = New System.Drawing.Size(88, 22)
        Me.TS403.Text = "403"
        Me.TS403.Visible = False
        '
        'TS404
        '
        Me.TS404.Name = "TS404"
        Me.TS404.Size = New System.Drawing.Size(88, 22)
        Me.TS404.Text = "404"
        Me.TS404.Visible = False
        '
        'TS405
        '
        Me.TS405.Name = "TS405"
        Me.TS405.Size = New System.Drawing.Size(88, 22)
        Me.TS405.Text = "405"
        Me.TS405.Visible = False
        '
        'TS406
        '
        Me.TS406.Name = "TS406"
        Me.TS406.Size = New System.Drawing.Size(88, 22)
        Me.TS406.Text = "406"
        Me.TS406.Visible = False
        '
        'TS407
        '
        Me.TS407.Name = "TS407"
        Me.TS407.Size = New System.Drawing.Size(88, 22)
        Me.TS407.Text = "407"
        Me.TS407.Visible = False
        '
        'TS408
        '
        Me.TS408.Name = "TS408"
        Me.TS408.Size = New System.Drawing.Size(88, 22)
        Me.TS408.Text = "408"
        Me.TS408.Visible = False
        '
        'TS409
        '
        Me.TS409.Name = "TS409"
        Me.TS409.Size = New System.Drawing.Size(88, 22)
        Me.TS409.Text = "409"
        Me.TS409.Visible = False
        '
        'TS410
        '
        Me.TS410.Name = "TS410"
        Me.TS410.Size = New System.Drawing.Size(88, 22)
        Me.TS410.Text = "410"
        Me.TS410.Visible = False
        '
        'TS411
        '
        Me.TS411.Name = "TS411"
        Me.TS411.Size = New System.Drawing.Size(88, 22)
        Me.TS411.Text = "411"
        Me.TS411.Visible = False
        '
        'TS412
        '
        Me.TS412.Name = "TS412"
        Me.TS412.Size = New System.Drawing.Size(88, 22)
        Me.TS412.Text = "412"
        Me.TS412.Visible = False
        '
        'TS413
        '
        Me.TS413.Name = "TS413"
        Me.TS413.Size = New System.Drawing.Size(88, 22)
        Me.TS413.Text = "413"
        Me.TS413.Visible = False
        '
        'TS414
        '
        Me.TS414.Name = "TS414"
        Me.TS414.Size = New System.Drawing.Size(88, 22)
        Me.TS414.Text = "414"
        Me.TS414.Visible = False
        '
        'TS415
        '
        Me.TS415.Name = "TS415"
        Me.TS415.Size = New System.Drawing.Size(88, 22)
        Me.TS415.Text = "415"
        Me.TS415.Visible = False
        '
        'TS416
        '
        Me.TS416.Name = "TS416"
        Me.TS416.Size = New System.Drawing.Size(88, 22)
        Me.TS416.Text = "416"
        Me.TS416.Visible = False
        '
        'TS417
        '
        Me.TS417.Name = "TS417"
        Me.TS417.Size = New System.Drawing.Size(88, 22)
        Me.TS417.Text = "417"
        Me.TS417.Visible = False
        '
        'TS418
        '
        Me.TS418.Name = "TS418"
        Me.TS418.Size = New System.Drawing.Size(88, 22)
        Me.TS418.Text = "418"
        Me.TS418.Visible = False
        '
        'TS419
        '
        Me.TS419.Name = "TS419"
        Me.TS419.Size = New System.Drawing.Size(88, 22)
        Me.TS419.Text = "419"
        Me.TS419.Visible = False
        '
        'TSM5
        '
        Me.TSM5.BackColor = System.Drawing.SystemColors.Control
        Me.TSM5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS500, Me.TS501, Me.TS502, Me.TS503, Me.TS504, Me.TS505, Me.TS506, Me.TS507, Me.TS508, Me.TS509, Me.TS510, Me.TS511, Me.TS512, Me.TS513, Me.TS514, Me.TS515, Me.TS516, Me.TS517, Me.TS518, Me.TS519})
        Me.TSM5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM5.Name = "TSM5"
        Me.TSM5.Size = New System.Drawing.Size(53, 20)
        Me.TSM5.Text = "*****5"
        Me.TSM5.ToolTipText = "Menu Group5"
        '
        'TS500
        '
        Me.TS500.Name = "TS500"
        Me.TS500.Size = New System.Drawing.Size(88, 22)
        Me.TS500.Text = "500"
        Me.TS500.Visible = False
        '
        'TS501
        '
        Me.TS501.Name = "TS501"
        Me.TS501.Size = New System.Drawing.Size(88, 22)
        Me.TS501.Text = "501"
        Me.TS501.Visible = False
        '
        'TS502
        '
        Me.TS502.Name = "TS502"
        Me.TS502.Size = New System.Drawing.Size(88, 22)
        Me.TS502.Text = "502"
        Me.TS502.Visible = False
        '
        'TS503
        '
        Me.TS503.Name = "TS503"
        Me.TS503.Size = New System.Drawing.Size(88, 22)
        Me.TS503.Text = "503"
        Me.TS503.Visible = False
        '
        'TS504
        '
        Me.TS504.Name = "TS504"
        Me.TS504.Size = New System.Drawing.Size(88, 22)
        Me.TS504.Text = "504"
        Me.TS504.Visible = False
        '
        'TS505
        '
        Me.TS505.Name = "TS505"
        Me.TS505.Size = New System.Drawing.Size(88, 22)
        Me.TS505.Text = "505"
        Me.TS505.Visible = False
        '
        'TS506
        '
        Me.TS506.Name = "TS506"
        Me.TS506.Size = New System.Drawing.Size(88, 22)
        Me.TS506.Text = "506"
        Me.TS506.Visible = False
        '
        'TS507
        '
        Me.TS507.Name = "TS507"
        Me.TS507.Size = New System.Drawing.Size(88, 22)
        Me.TS507.Text = "507"
        Me.TS507.Visible = False
        '
        'TS508
        '
        Me.TS508.Name = "TS508"
        Me.TS508.Size = New System.Drawing.Size(88, 22)
        Me.TS508.Text = "508"
        Me.TS508.Visible = False
        '
        'TS509
        '
        Me.TS509.Name = "TS509"
        Me.TS509.Size = New System.Drawing.Size(88, 22)
        Me.TS509.Text = "509"
        Me.TS509.Visible = False
        '
        'TS510
        '
        Me.TS510.Name = "TS510"
        Me.TS510.Size = New System.Drawing.Size(88, 22)
        Me.TS510.Text = "510"
        Me.TS510.Visible = False
        '
        'TS511
        '
        Me.TS511.Name = "TS511"
        Me.TS511.Size = New System.Drawing.Size(88, 22)
        Me.TS511.Text = "511"
        Me.TS511.Visible = False
        '
        'TS512
        '
        Me.TS512.Name = "TS512"
        Me.TS512.Size = New System.Drawing.Size(88, 22)
        Me.TS512.Text = "512"
        Me.TS512.Visible = False
        '
        'TS513
        '
        Me.TS513.Name = "TS513"
        Me.TS513.Size = New System.Drawing.Size(88, 22)
        Me.TS513.Text = "513"
        Me.TS513.Visible = False
        '
        'TS514
        '
        Me.TS514.Name = "TS514"
        Me.TS514.Size = New System.Drawing.Size(88, 22)
        Me.TS514.Text = "514"
        Me.TS514.Visible = False
        '
        'TS515
        '
        Me.TS515.Name = "TS515"
        Me.TS515.Size = New System.Drawing.Size(88, 22)
        Me.TS515.Text = "515"
        Me.TS515.Visible = False
        '
        'TS516
        '
        Me.TS516.Name = "TS516"
        Me.TS516.Size = New System.Drawing.Size(88, 22)
        Me.TS516.Text = "516"
        Me.TS516.Visible = False
        '
        'TS517
        '
        Me.TS517.Name = "TS517"
        Me.TS517.Size = New System.Drawing.Size(88, 22)
        Me.TS517.Text = "517"
        Me.TS517.Visible = False
        '
        'TS518
        '
        Me.TS518.Name = "TS518"
        Me.TS518.Size = New System.Drawing.Size(88, 22)
        Me.TS518.Text = "518"
        Me.TS518.Visible = False
        '
        'TS519
        '
        Me.TS519.Name = "TS519"
        Me.TS519.Size = New System.Drawing.Size(88, 22)
        Me.TS519.Text = "519"
        Me.TS519.Visible = False
        '
        'TSM6
        '
        Me.TSM6.BackColor = System.Drawing.SystemColors.Control
        Me.TSM6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS600, Me.TS601, Me.TS602, Me.TS603, Me.TS604, Me.TS605, Me.TS606, Me.TS607, Me.TS608, Me.TS609, Me.TS610, Me.TS611, Me.TS612, Me.TS613, Me.TS614, Me.TS615, Me.TS616, Me.TS617, Me.TS618, Me.TS619})
        Me.TSM6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM6.Name = "TSM6"
        Me.TSM6.Size = New System.Drawing.Size(53, 20)
        Me.TSM6.Text = "*****6"
        Me.TSM6.ToolTipText = "Menu Group6"
        '
        'TS600
        '
        Me.TS600.Name = "TS600"
        Me.TS600.Size = New System.Drawing.Size(88, 22)
        Me.TS600.Text = "600"
        Me.TS600.Visible = False
        '
        'TS601
        '
        Me.TS601.Name = "TS601"
        Me.TS601.Size = New System.Drawing.Size(88, 22)
        Me.TS601.Text = "601"
        Me.TS601.Visible = False
        '
        'TS602
        '
        Me.TS602.Name = "TS602"
        Me.TS602.Size = New System.Drawing.Size(88, 22)
        Me.TS602.Text = "602"
        Me.TS602.Visible = False
        '
        'TS603
        '
        Me.TS603.Name = "TS603"
        Me.TS603.Size = New System.Drawing.Size(88, 22)
        Me.TS603.Text = "603"
        Me.TS603.Visible = False
        '
        'TS604
        '
        Me.TS604.Name = "TS604"
        Me.TS604.Size = New System.Drawing.Size(88, 22)
        Me.TS604.Text = "604"
        Me.TS604.Visible = False
        '
        'TS605
        '
        Me.TS605.Name = "TS605"
        Me.TS605.Size = New System.Drawing.Size(88, 22)
        Me.TS605.Text = "605"
        Me.TS605.Visible = False
        '
        'TS606
        '
        Me.TS606.Name = "TS606"
        Me.TS606.Size = New System.Drawing.Size(88, 22)
        Me.TS606.Text = "606"
        Me.TS606.Visible = False
        '
        'TS607
        '
        Me.TS607.Name = "TS607"
        Me.TS607.Size = New System.Drawing.Size(88, 22)
        Me.TS607.Text = "607"
        Me.TS607.Visible = False
        '
        'TS608
        '
        Me.TS608.Name = "TS608"
        Me.TS608.Size = New System.Drawing.Size(88, 22)
        Me.TS608.Text = "608"
        Me.TS608.Visible = False
        '
        'TS609
        '
        Me.TS609.Name = "TS609"
        Me.TS609.Size = New System.Drawing.Size(88, 22)
        Me.TS609.Text = "609"
        Me.TS609.Visible = False
        '
        'TS610
        '
        Me.TS610.Name = "TS610"
        Me.TS610.Size = New System.Drawing.Size(88, 22)
        Me.TS610.Text = "610"
        Me.TS610.Visible = False
        '
        'TS611
        '
        Me.TS611.Name = "TS611"
        Me.TS611.Size = New System.Drawing.Size(88, 22)
        Me.TS611.Text = "611"
        Me.TS611.Visible = False
        '
        'TS612
        '
        Me.TS612.Name = "TS612"
        Me.TS612.Size = New System.Drawing.Size(88, 22)
        Me.TS612.Text = "612"
        Me.TS612.Visible = False
        '
        'TS613
        '
        Me.TS613.Name = "TS613"
        Me.TS613.Size = New System.Drawing.Size(88, 22)
        Me.TS613.Text = "613"
        Me.TS613.Visible = False
        '
        'TS614
        '
        Me.TS614.Name = "TS614"
        Me.TS614.Size = New System.Drawing.Size(88, 22)
        Me.TS614.Text = "614"
        Me.TS614.Visible = False
        '
        'TS615
        '
        Me.TS615.Name = "TS615"
        Me.TS615.Size = New System.Drawing.Size(88, 22)
        Me.TS615.Text = "615"
        Me.TS615.Visible = False
        '
        'TS616
        '
        Me.TS616.Name = "TS616"
        Me.TS616.Size = New System.Drawing.Size(88, 22)
        Me.TS616.Text = "616"
        Me.TS616.Visible = False
        '
        'TS617
        '
        Me.TS617.Name = "TS617"
        Me.TS617.Size = New System.Drawing.Size(88, 22)
        Me.TS617.Text = "617"
        Me.TS617.Visible = False
        '
        'TS618
        '
        Me.TS618.Name = "TS618"
        Me.TS618.Size = New System.Drawing.Size(88, 22)
        Me.TS618.Text = "618"
        Me.TS618.Visible = False
        '
        'TS619
        '
        Me.TS619.Name = "TS619"
        Me.TS619.Size = New System.Drawing.Size(88, 22)
        Me.TS619.Text = "619"
        Me.TS619.Visible = False
        '
        'TSM7
        '
        Me.TSM7.BackColor = System.Drawing.SystemColors.Control
        Me.TSM7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS700, Me.TS701, Me.TS702, Me.TS703, Me.TS704, Me.TS705, Me.TS706, Me.TS707, Me.TS708, Me.TS709, Me.TS710, Me.TS711, Me.TS712, Me.TS713, Me.TS714, Me.TS715, Me.TS716, Me.TS717, Me.TS718, Me.TS719})
        Me.TSM7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM7.Name = "TSM7"
        Me.TSM7.Size = New System.Drawing.Size(53, 20)
        Me.TSM7.Text = "*****7"
        Me.TSM7.ToolTipText = "Menu Group7"
        '
        'TS700
        '
        Me.TS700.Name = "TS700"
        Me.TS700.Size = New System.Drawing.Size(88, 22)
        Me.TS700.Text = "700"
        Me.TS700.Visible = False
        '
        'TS701
        '
        Me.TS701.Name = "TS701"
        Me.TS701.Size = New System.Drawing.Size(88, 22)
        Me.TS701.Text = "701"
        Me.TS701.Visible = False
        '
        'TS702
        '
        Me.TS702.Name = "TS702"
        Me.TS702.Size = New System.Drawing.Size(88, 22)
        Me.TS702.Text = "702"
        Me.TS702.Visible = False
        '
        'TS703
        '
        Me.TS703.Name = "TS703"
        Me.TS703.Size = New System.Drawing.Size(88, 22)
        Me.TS703.Text = "703"
        Me.TS703.Visible = False
        '
        'TS704
        '
        Me.TS704.Name = "TS704"
        Me.TS704.Size = New System.Drawing.Size(88, 22)
        Me.TS704.Text = "704"
        Me.TS704.Visible = False
        '
        'TS705
        '
        Me.TS705.Name = "TS705"
        Me.TS705.Size = New System.Drawing.Size(88, 22)
        Me.TS705.Text = "705"
        Me.TS705.Visible = False
        '
        'TS706
        '
        Me.TS706.Name = "TS706"
        Me.TS706.Size = New System.Drawing.Size(88, 22)
        Me.TS706.Text = "706"
        Me.TS706.Visible = False
        '
        'TS707
        '
        Me.TS707.Name = "TS707"
        Me.TS707.Size = New System.Drawing.Size(88, 22)
        Me.TS707.Text = "707"
        Me.TS707.Visible = False
        '
        'TS708
        '
        Me.TS708.Name = "TS708"
        Me.TS708.Size = New System.Drawing.Size(88, 22)
        Me.TS708.Text = "708"
        Me.TS708.Visible = False
        '
        'TS709
        '
        Me.TS709.Name = "TS709"
        Me.TS709.Size = New System.Drawing.Size(88, 22)
        Me.TS709.Text = "709"
        Me.TS709.Visible = False
        '
        'TS710
        '
        Me.TS710.Name = "TS710"
        Me.TS710.Size = New System.Drawing.Size(88, 22)
        Me.TS710.Text = "710"
        Me.TS710.Visible = False
        '
        'TS711
        '
        Me.TS711.Name = "TS711"
        Me.TS711.Size = New System.Drawing.Size(88, 22)
        Me.TS711.Text = "711"
        Me.TS711.Visible = False
        '
        'TS712
        '
        Me.TS712.Name = "TS712"
        Me.TS712.Size = New System.Drawing.Size(88, 22)
        Me.TS712.Text = "712"
        Me.TS712.Visible = False
        '
        'TS713
        '
        Me.TS713.Name = "TS713"
        Me.TS713.Size = New System.Drawing.Size(88, 22)
        Me.TS713.Text = "713"
        Me.TS713.Visible = False
        '
        'TS714
        '
        Me.TS714.Name = "TS714"
        Me.TS714.Size = New System.Drawing.Size(88, 22)
        Me.TS714.Text = "714"
        Me.TS714.Visible = False
        '
        'TS715
        '
        Me.TS715.Name = "TS715"
        Me.TS715.Size = New System.Drawing.Size(88, 22)
        Me.TS715.Text = "715"
        Me.TS715.Visible = False
        '
        'TS716
        '
        Me.TS716.Name = "TS716"
        Me.TS716.Size = New System.Drawing.Size(88, 22)
        Me.TS716.Text = "716"
        Me.TS716.Visible = False
        '
        'TS717
        '
        Me.TS717.Name = "TS717"
        Me.TS717.Size = New System.Drawing.Size(88, 22)
        Me.TS717.Text = "717"
        Me.TS717.Visible = False
        '
        'TS718
        '
        Me.TS718.Name = "TS718"
        Me.TS718.Size = New System.Drawing.Size(88, 22)
        Me.TS718.Text = "718"
        Me.TS718.Visible = False
        '
        'TS719
        '
        Me.TS719.Name = "TS719"
        Me.TS719.Size = New System.Drawing.Size(88, 22)
        Me.TS719.Text = "719"
        Me.TS719.Visible = False
        '
        'TSM8
        '
        Me.TSM8.BackColor = System.Drawing.SystemColors.Control
        Me.TSM8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS800, Me.TS801, Me.TS802, Me.TS803, Me.TS804, Me.TS805, Me.TS806, Me.TS807, Me.TS808, Me.TS809, Me.TS810, Me.TS811, Me.TS812, Me.TS813, Me.TS814, Me.TS815, Me.TS816, Me.TS817, Me.TS818, Me.TS819})
        Me.TSM8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM8.Name = "TSM8"
        Me.TSM8.Size = New System.Drawing.Size(53, 20)
        Me.TSM8.Text = "*****8"
        Me.TSM8.ToolTipText = "Menu Group8"
        '
        'TS800
        '
        Me.TS800.Name = "TS800"
        Me.TS800.Size = New System.Drawing.Size(88, 22)
        Me.TS800.Text = "800"
        Me.TS800.Visible = False
        '
        'TS801
        '
        Me.TS801.Name = "TS801"
        Me.TS801.Size = New System.Drawing.Size(88, 22)
        Me.TS801.Text = "801"
        Me.TS801.Visible = False
        '
        'TS802
        '
        Me.TS802.Name = "TS802"
        Me.TS802.Size = New System.Drawing.Size(88, 22)
        Me.TS802.Text = "802"
        Me.TS802.Visible = False
        '
        'TS803
        '
        Me.TS803.Name = "TS803"
        Me.TS803.Size = New System.Drawing.Size(88, 22)
        Me.TS803.Text = "803"
        Me.TS803.Visible = False
        '
        'TS804
        '
        Me.TS804.Name = "TS804"
        Me.TS804.Size = New System.Drawing.Size(88, 22)
        Me.TS804.Text = "804"
        Me.TS804.Visible = False
        '
        'TS805
        '
        Me.TS805.Name = "TS805"
        Me.TS805.Size = New System.Drawing.Size(88, 22)
        Me.TS805.Text = "805"
        Me.TS805.Visible = False
        '
        'TS806
        '
        Me.TS806.Name = "TS806"
        Me.TS806.Size = New System.Drawing.Size(88, 22)
        Me.TS806.Text = "806"
        Me.TS806.Visible = False
        '
        'TS807
        '
        Me.TS807.Name = "TS807"
        Me.TS807.Size = New System.Drawing.Size(88, 22)
        Me.TS807.Text = "807"
        Me.TS807.Visible = False
        '
        'TS808
        '
        Me.TS808.Name = "TS808"
        Me.TS808.Size = New System.Drawing.Size(88, 22)
        Me.TS808.Text = "808"
        Me.TS808.Visible = False
        '
        'TS809
        '
        Me.TS809.Name = "TS809"
        Me.TS809.Size = New System.Drawing.Size(88, 22)
        Me.TS809.Text = "809"
        Me.TS809.Visible = False
        '
        'TS810
        '
        Me.TS810.Name = "TS810"
        Me.TS810.Size = New System.Drawing.Size(88, 22)
        Me.TS810.Text = "810"
        '
        'TS811
        '
        Me.TS811.Name = "TS811"
        Me.TS811.Size = New System.Drawing.Size(88, 22)
        Me.TS811.Text = "811"
        Me.TS811.Visible = False
        '
        'TS812
        '
        Me.TS812.Name = "TS812"
        Me.TS812.Size = New System.Drawing.Size(88, 22)
        Me.TS812.Text = "812"
        Me.TS812.Visible = False
        '
        'TS813
        '
        Me.TS813.Name = "TS813"
        Me.TS813.Size = New System.Drawing.Size(88, 22)
        Me.TS813.Text = "813"
        Me.TS813.Visible = False
        '
        'TS814
        '
        Me.TS814.Name = "TS814"
        Me.TS814.Size = New System.Drawing.Size(88, 22)
        Me.TS814.Text = "814"
        Me.TS814.Visible = False
        '
        'TS815
        '
        Me.TS815.Name = "TS815"
        Me.TS815.Size = New System.Drawing.Size(88, 22)
        Me.TS815.Text = "815"
        Me.TS815.Visible = False
        '
        'TS816
        '
        Me.TS816.Name = "TS816"
        Me.TS816.Size = New System.Drawing.Size(88, 22)
        Me.TS816.Text = "816"
        Me.TS816.Visible = False
        '
        'TS817
        '
        Me.TS817.Name = "TS817"
        Me.TS817.Size = New System.Drawing.Size(88, 22)
        Me.TS817.Text = "817"
        Me.TS817.Visible = False
        '
        'TS818
        '
        Me.TS818.Name = "TS818"
        Me.TS818.Size = New System.Drawing.Size(88, 22)
        Me.TS818.Text = "818"
        Me.TS818.Visible = False
        '
        'TS819
        '
        Me.TS819.Name = "TS819"
        Me.TS819.Size = New System.Drawing.Size(88, 22)
        Me.TS819.Text = "819"
        Me.TS819.Visible = False
        '
        'TSM9
        '
        Me.TSM9.BackColor = System.Drawing.SystemColors.Control
        Me.TSM9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS900, Me.TS901, Me.TS902, Me.TS903, Me.TS904, Me.TS905, Me.TS906, Me.TS907, Me.TS908, Me.TS909, Me.TS910, Me.TS911, Me.TS912, Me.TS913, Me.TS914, Me.TS915, Me.TS916, Me.TS917, Me.TS918, Me.TS919})
        Me.TSM9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM9.Name = "TSM9"
        Me.TSM9.Size = New System.Drawing.Size(53, 20)
        Me.TSM9.Text = "*****9"
        Me.TSM9.ToolTipText = "Menu Group9"
        '
        'TS900
        '
        Me.TS900.Name = "TS900"
        Me.TS900.Size = New System.Drawing.Size(88, 22)
        Me.TS900.Text = "900"
        Me.TS900.Visible = False
        '
        'TS901
        '
        Me.TS901.Name = "TS901"
        Me.TS901.Size = New System.Drawing.Size(88, 22)
        Me.TS901.Text = "901"
        Me.TS901.Visible = False
        '
        'TS902
        '
        Me.TS902.Name = "TS902"
        Me.TS902.Size = New System.Drawing.Size(88, 22)
        Me.TS902.Text = "902"
        Me.TS902.Visible = False
        '
        'TS903
        '
        Me.TS903.Name = "TS903"
        Me.TS903.Size = New System.Drawing.Size(88, 22)
        Me.TS903.Text = "903"
        Me.TS903.Visible = False
        '
        'TS904
        '
        Me.TS904.Name = "TS904"
        Me.TS904.Size = New System.Drawing.Size(88, 22)
        Me.TS904.Text = "904"
        Me.TS904.Visible = False
        '
        'TS905
        '
        Me.TS905.Name = "TS905"
        Me.TS905.Size = New System.Drawing.Size(88, 22)
        Me.TS905.Text = "905"
        Me.TS905.Visible = False
        '
        'TS906
        '
        Me.TS906.Name = "TS906"
        Me.TS906.Size = New System.Drawing.Size(88, 22)
        Me.TS906.Text = "906"
        Me.TS906.Visible = False
        '
        'TS907
        '
        Me.TS907.Name = "TS907"
        Me.TS907.Size = New System.Drawing.Size(88, 22)
        Me.TS907.Text = "907"
        Me.TS907.Visible = False
        '
        'TS908
        '
        Me.TS908.Name = "TS908"
        Me.TS908.Size = New System.Drawing.Size(88, 22)
        Me.TS908.Text = "908"
        Me.TS908.Visible = False
        '
        'TS909
        '
        Me.TS909.Name = "TS909"
        Me.TS909.Size = New System.Drawing.Size(88, 22)
        Me.TS909.Text = "909"
        Me.TS909.Visible = False
        '
        'TS910
        '
        Me.TS910.Name = "TS910"
        Me.TS910.Size = New System.Drawing.Size(88, 22)
        Me.TS910.Text = "910"
        Me.TS910.Visible = False
        '
        'TS911
        '
        Me.TS911.Name = "TS911"
        Me.TS911.Size = New System.Drawing.Size(88, 22)
        Me.TS911.Text = "911"
        Me.TS911.Visible = False
        '
        'TS912
        '
        Me.TS912.Name = "TS912"
        Me.TS912.Size = New System.Drawing.Size(88, 22)
        Me.TS912.Text = "912"
        Me.TS912.Visible = False
        '
        'TS913
        '
        Me.TS913.Name = "TS913"
        Me.TS913.Size = New System.Drawing.Size(88, 22)
        Me.TS913.Text = "913"
        Me.TS913.Visible = False
        '
        'TS914
        '
        Me.TS914.Name = "TS914"
        Me.TS914.Size = New System.Drawing.Size(88, 22)
        Me.TS914.Text = "914"
        Me.TS914.Visible = False
        '
        'TS915
        '
        Me.TS915.Name = "TS915"
        Me.TS915.Size = New System.Drawing.Size(88, 22)
        Me.TS915.Text = "915"
        Me.TS915.Visible = False
        '
        'TS916
        '
        Me.TS916.Name = "TS916"
        Me.TS916.Size = New System.Drawing.Size(88, 22)
        Me.TS916.Text = "916"
        Me.TS916.Visible = False
        '
        'TS917
        '
        Me.TS917.Name = "TS917"
        Me.TS917.Size = New System.Drawing.Size(88, 22)
        Me.TS917.Text = "917"
        Me.TS917.Visible = False
        '
        'TS918
        '
        Me.TS918.Name = "TS918"
        Me.TS918.Size = New System.Drawing.Size(88, 22)
        Me.TS918.Text = "918"
        Me.TS918.Visible = False
        '
        'TS919
        '
        Me.TS919.Name = "TS919"
        Me.TS919.Size = New System.Drawing.Size(88, 22)
        Me.TS919.Text = "919"
        Me.TS919.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Exact"
        Me.NotifyIcon1.Visible = True
        '
        'T_kaizoudo
        '
        Me.T_kaizoudo.Enabled = True
        Me.T_kaizoudo.Interval = 60000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Tm_clkl1
        '
        Me.Tm_clkl1.Interval = 500
        '
        'Tm_server
        '
        Me.Tm_server.Enabled = True
        Me.Tm_server.Interval = 10000
        '
        'T_debug
        '
        Me.T_debug.Interval = 3000
        '
        'T_menu_move
        '
        Me.T_menu_move.Interval = 5000
        '
        'F_main_menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 23)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "F_main_menu"
        Me.ShowInTaskbar = False
        Me.Text = "Main Menu"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
