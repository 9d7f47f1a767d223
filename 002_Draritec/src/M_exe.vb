' Resolves one menu entry to an action and carries it out. link_exe copies the entry table chosen
' by the menu number and local_mode, takes field 3 of the cell addressed by group and item, and
' sorts that text into a type code. The second Select then does one of six things: opens an Excel
' book, runs a program, hands off to para_EXE, opens a URL through url_link, copies an archive to
' C:\sp_tool\tmp, or opens a folder in Explorer. Each type sets its own error label, so a failure
' shows a numbered message through M_msgb. link_edit reads the same tables to fill F_qm_edit, and
' getInstrCount counts occurrences of a substring.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Module M_exe
    ''' <summary>
    ''' Runs item 0 of group 0 from menu 1, that is from koumoku_dl or koumoku_d depending on
    ''' local_mode, and ignores any error raised along the way.
    ''' </summary>
    Sub test1()
        On Error Resume Next
        link_exe(1, 0, 0)
    End Sub
    '機能＝ リンク先を実行する
    Sub link_exe(ByVal ff As Integer, ByVal bun_n As Integer, ByVal kou_n As Integer)

        ' Until a type case sets its own label, any error ends at l8 with the "erm" message. This
        ' includes a group or item index outside the table.
        On Error GoTo l8
        Dim all_command As String
        Dim ucd(,,) As String '用意するデータ配列
        ' menu_log gets the same three arguments before the table is read, so it also runs for
        ' entries that turn out to be empty.
        menu_log(ff, bun_n, kou_n)
        Dim i, j, all_no, array_no As Integer, pi As Boolean
        Dim koumoku_d1() As String

        ' Menus 1 and 2 each have a separate table for local_mode, while menu 3 and every other
        ' number share koumokut_d.
        Select Case ff
            Case 1 'menu_excel_data
                If M_main.local_mode = True Then
                    ucd = M_main.koumoku_dl.Clone ' 配列ucd()に移し変える
                Else
                    ucd = M_main.koumoku_d.Clone ' 配列ucd()に移し変える
                End If
                Exit Select
            Case 2
                If M_main.local_mode = True Then
                    ucd = M_main.Fkoumoku_dl.Clone ' 配列ucd()に移し変える
                Else
                    ucd = M_main.Fkoumoku_d.Clone ' 配列ucd()に移し変える
                End If
                Exit Select
            Case 3
                ucd = M_main.koumokut_d.Clone ' 配列ucd()に移し変える
                Exit Select
            Case Else
                'ff=0はF_testボタンからの場合。
                ucd = M_main.koumokut_d.Clone
        End Select
        ' Field 3 of the cell holds the link target. Field 4 holds text that only the .exe branch
        ' and its messages use.
        Dim v3 As String = ucd(bun_n, kou_n, 3)
        If array_no >= 1 Then
            koumoku_d1 = v3.Split(",")
        End If

        Dim p2, p2_vbnull As Integer
        p2 = 0
        ' file type check
        If v3 = "" Then
            Exit Sub
        ElseIf Right(v3, 4).ToLower = ".xls" Then
            p2 = 1
        ElseIf Right(v3, 4).ToLower = ".exe" Then
            ' A non-empty field 4 selects type 21, which runs the program exactly as type 2 does
            ' but names field 4 in its messages.
            If ucd(bun_n, kou_n, 4) = "" Then
                p2 = 2
            Else
                p2 = 21
            End If
        ElseIf v3.ToLower = "p" Then 'cgi
            p2 = 3
        ElseIf Left(v3, 4).ToLower = "http" Then 'http
            p2 = 4
        ElseIf Right(v3, 4).ToLower = ".lzh" Or Right(v3, 4).ToLower = ".zip" Or Right(v3, 4).ToLower = ".rar" Then 'zip, lzh, rar
            p2 = 5
        Else
            ' Takes the part after the last backslash, or the whole text when there is none, since
            ' InStrRev then returns 0. For "D:\share\docs" this is "docs".
            Dim mae_word As String = Right(v3, Len(v3) - InStrRev(v3, "\"))
            ' No dot in that last part means a folder, type 6. p2 is still 0 here, so the ElseIf
            ' below catches every name that has a dot.
            If p2 = 0 And InStr(mae_word, ".") = 0 Then
                p2 = 6
            ElseIf p2 = 0 Then
                ' Names such as "run.com" jump to L0 with p2 still 0, which reaches the empty Case
                ' Else and does nothing.
                If Right(v3, 3).ToLower = "exe" Or Right(v3, 3).ToLower = "com" Then GoTo L0
                ' Any other existing file is opened through Process.Start with the program
                ' associated with its type. An example is "report.xlsx", whose last four
                ' characters are not ".xls".
                If System.IO.File.Exists(v3) Then
                    System.Diagnostics.Process.Start(v3)
                    Exit Sub
                End If
                ' When no file of that path exists, a folder of that path is opened in Explorer
                ' instead.
                If System.IO.Directory.Exists(v3) Then
                    Shell("explorer.exe " & v3, AppWinStyle.NormalFocus)
                Else
                    MsgBox(v3 & "　が見つかりません。d_no=?")
                End If
                Exit Sub
            End If
        End If
L0:
        ' Each branch sets its own error label, replacing l8, before it touches the file.
        Select Case p2
            Case 1 'excel file link edit
                On Error GoTo l1
                ' Server_ip_chk, given what paso_nget returns for the path, decides whether the
                ' link is tried at all. A False result shows the same message as a missing file.
                If Server_ip_chk(paso_nget(v3)) = True Then
                    If System.IO.File.Exists(v3) Then
                        ' An error from excel_open shows the er1 message.
                        On Error Resume Next
                        Err.Clear()
                        excel_open(v3)
                        If Err.Number <> 0 Then GoTo l1
                    Else
                        MsgBox(v3 & "　のExcelファイルが見つかりません。Case1")
                    End If
                    Exit Sub
                Else
                    MsgBox(v3 & "　のExcelファイルが見つかりません。Case1")
                    Exit Sub
                End If


            Case 2 'exe shell
                On Error GoTo l2
                If Server_ip_chk(paso_nget(v3)) = True Then
                    If System.IO.File.Exists(v3) Then
                        ' WScript.Shell is late bound, which Option Strict Off allows. The path is
                        ' wrapped in double quotes so that a path with spaces is run as one
                        ' program name.
                        Dim WS As Object
                        WS = CreateObject("WScript.Shell")
                        WS.Run("""" & v3 & """")
                        Dim WshShell
                        Exit Sub
                    Else
                        MsgBox(v3 & "　の実行ファイルが見つかりません。Case2")
                        Exit Sub
                    End If
                Else
                    MsgBox(v3 & "　の実行ファイルが見つかりません。Case2")
                    Exit Sub
                End If

            Case 21 'exe shell  order
                On Error GoTo l21
                If Server_ip_chk(paso_nget(v3)) = True Then
                    If System.IO.File.Exists(v3) Then
                        Dim WS As Object
                        WS = CreateObject("WScript.Shell")
                        WS.Run("""" & v3 & """")
                        Dim WshShell
                        Exit Sub
                    Else
                        MsgBox(v3 & vbNewLine & vbNewLine & ucd(bun_n, kou_n, 4) & "　の実行ファイルが見つかりません。Case21")
                        Exit Sub
                    End If
                Else
                    MsgBox(v3 & vbNewLine & vbNewLine & ucd(bun_n, kou_n, 4) & "　の実行ファイルが見つかりません。Case21")
                    Exit Sub
                End If

            Case 3 'cgi
                On Error GoTo l3
                Call para_EXE(ff, bun_n, kou_n)
                Exit Sub
            Case 4 ' http
                On Error GoTo l4
                url_link(v3)
            Case 5 'archive
                On Error GoTo l5
                If Server_ip_chk(paso_nget(v3)) = True Then
                    If System.IO.File.Exists(v3) Then
                        Dim b As String
                        ' Archives are never run. The user is asked first, and a reply of 2 from
                        ' the two-button box ends without copying.
                        b = "選択した物は圧縮ファイルです。" & vbNewLine & vbNewLine & _
                                        "ダウンロードしますか？" & vbNewLine & vbNewLine & _
                                        "インストールは手操作で行って下さい。"
                        M_msgb.Emsg_t = b
                        ' Before every M_msgb box in this module, Exact_mbs is set to the inverse
                        ' of emenucl_f.
                        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
                        M_msgb.Eb_num = 2
                        M_msgb.Exact_msgbox()
                        If M_msgb.Exact_msg = 2 Then Exit Sub
                        ' Keeps only the file name, e.g. "tool.zip" from "\\srv\pub\tool.zip", so
                        ' the copy lands directly in C:\sp_tool\tmp. If that copy fails, the error
                        ' goes to l5.
                        Dim fn_s As String = Right(v3, Len(v3) - InStrRev(v3, "\"))
                        FileCopy(v3, "C:\sp_tool\tmp\" & fn_s)
                        M_msgb.Emsg_t = fn_s & "　をダウンロードしました。フォルダを開きます。"
                        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
                        M_msgb.Eb_num = 1
                        M_msgb.Exact_msgbox()
                        ' "/select," makes Explorer open the folder with the copied file
                        ' highlighted.
                        Shell("Explorer /select,C:\sp_tool\tmp\" & fn_s, AppWinStyle.NormalFocus)
                        Exit Sub
                    Else
                        MsgBox(v3 & "　のファイルが見つかりません。Case5")
                        Exit Sub
                    End If
                Else
                    MsgBox(v3 & "　のファイルが見つかりません。Case5")
                    Exit Sub
                End If
            Case 6 'kannrisya
                On Error GoTo l6
                ' The folder is checked again here, so a name without a dot that is not an
                ' existing folder gets the Case6 message.
                If System.IO.Directory.Exists(v3) Then
                    Shell("explorer.exe " & v3, AppWinStyle.NormalFocus)
                Else
                    MsgBox(v3 & "　が見つかりません。Case6")
                    Exit Sub
                End If
            Case Else

        End Select 'p2
        ' Types 4 and 6, and a p2 of 0, reach this line after their Select branch.
        Exit Sub
' Each label pairs with one type: l1 Excel, l2 and l21 programs, l3 para_EXE, l4 URL, l5 archive,
' l6 folder, and l8 anything before a type was chosen. Every label shows a one-button box.
l1:
        M_msgb.Emsg_t = "Error! link_exe er1"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()

        Exit Sub
l2:
        M_msgb.Emsg_t = "Error! link_exe er2 実行出来ませんでした。"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()

        Exit Sub
l21:
        M_msgb.Emsg_t = "Error! link_exe er21 実行出来ませんでした。"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()

        Exit Sub
l3:
        M_msgb.Emsg_t = "Error! link_exe er3"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()
        Exit Sub
l4:
        M_msgb.Emsg_t = "Error! link_exe er4"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()
        Exit Sub
l5:
        M_msgb.Emsg_t = "Error! link_exe er5"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()
        Exit Sub
l6:
        M_msgb.Emsg_t = "Error! link_exe er6"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()
        Exit Sub

l8:
        M_msgb.Emsg_t = "Error! link_exe  erm"
        M_msgb.Exact_mbs = Not (M_main.emenucl_f)
        M_msgb.Eb_num = 1
        M_msgb.Exact_msgbox()
    End Sub


    ''' <summary>
    ''' Process.Start with a URL hands it to the shell, which opens it with the handler for its
    ''' scheme. Any exception shows a plain MsgBox rather than an M_msgb box.
    ''' </summary>
    Sub url_link(ByVal url_name As String)
        Dim url As String
        On Error GoTo u0

        System.Diagnostics.Process.Start(url_name)
        Exit Sub
u0:
        On Error Resume Next
        MsgBox("Error! url_link")
    End Sub
    ''' <summary>
    ''' Counts matches by restarting InStr after each hit. An empty strSrc gives 0.
    ''' </summary>
    Function getInstrCount(ByVal strSrc As String, _
                           ByVal strSrch As String) As Integer

        Dim cnt As Integer
        Dim j As Integer
        On Error GoTo i0
        For i As Integer = 1 To Len(strSrc) + 1
            j = InStr(i, strSrc, strSrch)
            '見つかったら
            If j >= 1 Then
                cnt = cnt + 1
                ' Setting i to the match position lets Next move one character past the start of
                ' the hit, so overlapping matches count: "aa" in "aaa" gives 2.
                i = j
            End If
        Next i
        ' The result is the plain count, e.g. "," in "a,b,c" gives 2.
        getInstrCount = cnt
        Exit Function
i0:
        ' cnt is assigned to the result only after the loop, so on an error the function returns
        ' 0.
        On Error Resume Next
        MsgBox("Error! getInstrCount")

    End Function
    ''' <summary>
    ''' Fills the F_qm_edit text boxes with fields 0, 3, 7, 8 and 9 of one entry. The table is
    ''' chosen by the same ff and local_mode rules as in link_exe.
    ''' </summary>
    Sub link_edit(ByVal ff As Integer, ByVal bun_n As Integer, ByVal kou_n As Integer)

        On Error GoTo ed0
        Dim ucd(,,) As String '用意するデータ配列
        Select Case ff
            Case 1 'menu_excel_data
                If M_main.local_mode = True Then
                    ucd = M_main.koumoku_dl.Clone ' 配列ucd()に移し変える
                Else
                    ucd = M_main.koumoku_d.Clone ' 配列ucd()に移し変える
                End If
                Exit Select
            Case 2
                If M_main.local_mode = True Then
                    ucd = M_main.Fkoumoku_dl.Clone ' 配列ucd()に移し変える
                Else
                    ucd = M_main.Fkoumoku_d.Clone ' 配列ucd()に移し変える
                End If
                Exit Select
            Case 3
                ucd = M_main.koumokut_d.Clone ' 配列ucd()に移し変える
                Exit Select
            Case Else
                'ff=0はF_testボタンからの場合。
                ucd = M_main.koumokut_d.Clone
        End Select
        Dim v3 As String = ucd(bun_n, kou_n, 3)
        Dim p2 As Integer
        Dim i, j, all_no, array_no As Integer, pi As Boolean
        Dim v3_vbnull As Integer
        Dim koumoku_d1() As String
        Dim d1 As String

        If p2 >= 1 Then
            koumoku_d1 = (v3).Split(",")
        End If
        ' The boxes are set in this order, so an error partway leaves the earlier boxes filled and
        ' the later ones unchanged. ed0 then ends silently, and a bad index leaves every box as it
        ' was.
        F_qm_edit.T_para0.Text = ucd(bun_n, kou_n, 0) : F_qm_edit.T_para3.Text = ucd(bun_n, kou_n, 3)
        F_qm_edit.T_para7.Text = ucd(bun_n, kou_n, 7) : F_qm_edit.T_para8.Text = ucd(bun_n, kou_n, 8)
        F_qm_edit.T_para9.Text = ucd(bun_n, kou_n, 9)
        Exit Sub
ed0:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Starts Excel with the path as its command-line argument. An exception is not caught here, so
    ''' link_exe's Err check sees it.
    ''' </summary>
    Sub excel_open(ByVal fp As String)


        System.Diagnostics.Process.Start("excel.exe", fp)
    End Sub


End Module
