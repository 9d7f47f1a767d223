Imports Draritec
Imports Draritec.M_main

''' <summary>
''' D11: Exact_Ext carries out the EXM sections of Exact_ex.txt in the sys folder that
''' C:\exact\server_pa.ini names. As Tm_server does, it runs on a thread of its own while the menu's
''' thread (this one) goes on pumping messages.
''' </summary>
Public Class ExtTests
    ''' <summary>
    ''' Checks how Exact_Ext reads the sections of Exact_ex.txt in the sys folder and carries out
    ''' those meant for this PC. Run writes the file, starts Exact_Ext on a new thread and pumps
    ''' messages here until that thread ends, so work handed back to the form's thread can finish.
    ''' Each section carried out is recorded twice: in the local ex ini read by geti_ex and in a
    ''' per-PC ini in the sys folder. The first test instead runs the built program in a process of
    ''' its own, reading a file made with Exact_exset.
    ''' </summary>
    Private ReadOnly menu As F_main_menu = Draritec.My.MyProject.Forms.F_main_menu
    ''' <summary>
    ''' This PC's name is used in the pan lists and in the name of its server ini.
    ''' </summary>
    Private ReadOnly pc As String = Environ("COMPUTERNAME")
    Const sys As String = "\\srv\Exact\sys"

    Public Sub New()
        Windows.Reset()
        ' server_pa.ini names the sys folder where Run writes Exact_ex.txt.
        Windows.Put("C:\exact\server_pa.ini", sys)
        Directory.CreateDirectory(sys)
        Dialogs.Answer()
        ' Notices then come as message boxes, which Dialogs answers (ini_fread sets it True).
        emenucl_f = False
        ' Reading Handle creates the form's window on this thread, whose messages Run pumps.
        Dim h = menu.Handle
    End Sub

    Private Sub Run(ParamArray lines() As String)
        Windows.Put(sys & "\Exact_ex.txt", lines)
        ' Exact_Ext takes no arguments, so it serves directly as the thread's start method.
        Dim th As New Threading.Thread(AddressOf menu.Exact_Ext)
        th.Start()
        ' Join(20) returns False while the thread runs; each pass handles pending messages. There
        ' is no time limit: the loop ends only with the thread.
        While Not th.Join(20)
            Application.DoEvents()
        End While
    End Sub

    Private Function Host() As String
        ' An empty string when nothing was launched.
        Return If(File.Exists("C:\host.log"), File.ReadAllText("C:\host.log"), "")
    End Function

    <Fact>
    Sub D11_a_file_made_by_Exactexset_is_carried_out_by_the_running_menu()
        ' These are the values the first start writes (see the D1 test), so this start skips the
        ' first-run notice.
        Windows.Put("c:\exact\menu\Draritec.ini", "[Main]", "sysset_ini=True", "emenucl_f=False")
        File.WriteAllText("C:\Exact_st_sc.lnk", "")
        File.Copy(Path.Combine(Path.GetDirectoryName(Environ("COMSPEC")), "shell-open"), "C:\exact\Exact_st.exe")
        ' Exact_exset writes the file on the desktop; the user moves it into the sys folder.
        Dim desk = Windows.Desktop & "/Exact_ex.txt"
        Directory.CreateDirectory(Windows.Desktop)
        File.Delete(desk)
        Exact_exset.ini_file.set_name = "EXM1001"
        ' pan lists PC01 and this PC; dos=True with pat=echo hello is expected to run as cmd.exe
        ' /c echo hello.
        For Each kv In {"pan_oth=False", "pan_all=False", "pan=PC01," & pc, "pat=echo hello", "one=True", "wai=True", "end=False",
                        "res=True", "loc=False", "rem=False", "tim=False", "tim_t=", "dos=True"}
            Exact_exset.ini_file.puti_ex(kv.Split("="c)(0), kv.Split("="c)(1))
        Next
        File.Move(desk, sys & "\Exact_ex.txt")
        ' The program runs in its own process; its output carries the message boxes it showed,
        ' each answered with OK.
        Dim out = Launcher.Run("Draritec.exe", "c:\exact\menu", "OK")
        Assert.Contains("MSG: Exact Menuを再起動します！", out)
        ' The host log holds the command, then the start of Exact_st.exe that the restart notice
        ' announces.
        Assert.Equal("cmd.exe /c echo hello|Exact_st.exe", String.Join("|", File.ReadAllLines("C:\host.log")))
        Assert.Contains("EXM1001=True", File.ReadAllText("C:\EXACT\Draritec_ex.ini"))
        Assert.Contains("EXM1001=True", File.ReadAllText(sys & "\Draritec_ex_" & pc & ".ini"))
    End Sub

    <Fact>
    Sub Only_EXM_sections_aimed_at_this_pc_run_and_each_is_recorded_here_and_on_the_server()
        ' Expected per section: EXM1001 lists this PC in lower case and runs, so the name match
        ' ignores case; EXM1002 lists only PC01 and is skipped; EXM1003 has pan_oth with this PC
        ' absent and runs; EXM1004 has pan_oth with this PC listed and is skipped; EXM1005 has
        ' pan_all and runs; EXS1006 is not an EXM section and is skipped.
        Run("[EXM1001]", "pan=PC01," & LCase(pc), "[EXM1002]", "pan=PC01", "[EXM1003]", "pan_oth=True", "pan=PC01",
            "[EXM1004]", "pan_oth=True", "pan=" & pc, "[EXM1005]", "pan_all=True", "pan=PC01", "[EXS1006]", "pan_all=True")
        ' The server record is named from the assembly name and this PC, e.g.
        ' Draritec_ex_PC01.ini.
        Dim srv = sys & "\" & Draritec.My.MyProject.Application.Info.AssemblyName & "_ex_" & pc & ".ini"
        Dim done = From n In {"EXM1001", "EXM1002", "EXM1003", "EXM1004", "EXM1005", "EXS1006"}
                   Select M_ini_file.geti_ex(n) & "/" & M_ini_file.GetIni("Main", n, "", srv)
        Assert.Equal({"True/True", "/", "True/True", "/", "True/True", "/"}, done)
        ' Something was carried out: Tm_server starts no further run this session.
        Assert.True(Exact_External_sta)
        ' A run that carries nothing out sets the flag back to False, so it reflects the latest
        ' run.
        Run("[EXM1002]", "pan=PC01")
        Assert.False(Exact_External_sta)
    End Sub

    <Fact>
    Sub One_shot_skips_a_number_this_pc_has_carried_out()
        ' Both numbers are marked as already carried out on this PC.
        M_ini_file.puti_ex("EXM1001")
        M_ini_file.puti_ex("EXM1002")
        ' EXM1001 has one=True and is skipped; EXM1002 has no one key and runs again although it
        ' is recorded.
        Run("[EXM1001]", "pan_all=True", "one=True", "dos=True", "pat=echo once", "[EXM1002]", "pan_all=True", "dos=True", "pat=echo again", "wai=True")
        Assert.Equal("cmd.exe /c echo again", Host().Trim())
    End Sub

    <Fact>
    Sub Waits_tim_t_starts_the_program_and_waits_for_its_end_only_with_wai()
        ' The script sleeps one second and then creates C:\done, so the file shows whether its end
        ' was awaited.
        Windows.Put("C:\tools\slow", "#!/bin/sh", "sleep 1", "touch ""$WINROOT/c/done""")
        Process.Start("chmod", "+x " & Windows.Linux("C:\tools\slow")).WaitForExit()
        Dim t = Stopwatch.StartNew()
        ' tim_t=1500 waits 1.5 s before the start, and wai waits for the 1 s script, so at least
        ' 2.5 s pass and C:\done exists.
        Run("[EXM1001]", "pan_all=True", "tim=True", "tim_t=1500", "pat=C:\tools\slow", "wai=True")
        Assert.True(t.ElapsedMilliseconds >= 2500 And File.Exists("C:\done"))
        File.Delete("C:\done")
        ' Without tim or wai, Exact_Ext does not wait for the script, so C:\done is not there yet.
        Run("[EXM1001]", "pan_all=True", "pat=C:\tools\slow")
        Assert.False(File.Exists("C:\done"))
    End Sub

    <Fact>
    Sub Rem_and_loc_switch_the_mode_and_refresh_the_menu_on_its_own_thread()
        For Each d In {"c:\exact\menu\", "c:\exact\menu\local\"}
            ' Different captions in the two sets show which set the menu was refreshed from.
            Windows.Put(d & "bunrui.csv", If(d.Contains("local"), "ローカル分類", "サーバー分類"))
        Next
        M_menu.menu_ini()
        Run("[EXM1001]", "pan_all=True", "rem=True")
        ' rem=True turns MLocal_ModeSW and local_mode off, shows the server caption and marks the
        ' mode item as Remote.
        Assert.Equal("False False サーバー分類 【Remote 】", String.Join(" ", M_ini_file.geti("MLocal_ModeSW"), local_mode, menu.TSM0.Text, menu.TSMM.Text))
        Run("[EXM1001]", "pan_all=True", "loc=True")
        Assert.Equal("True True ローカル分類", String.Join(" ", M_ini_file.geti("MLocal_ModeSW"), local_mode, menu.TSM0.Text))
    End Sub
End Class
