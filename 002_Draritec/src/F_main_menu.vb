Imports System.Runtime.InteropServices
Imports System.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_main_menu
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Friend WithEvents TSMM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSP01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSP02 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These four flags are Public fields, so any code holding the form instance can change them
    ''' without this class being told. They start as False.
    ''' </summary>
    Public c_keym As Boolean
    Public s_keym As Boolean
    Public zen_o As Boolean
    Public han_o As Boolean

    ''' <summary>
    ''' MOUSE_TO starts as False and can only be changed from inside this class.
    ''' </summary>
    Private MOUSE_TO As Boolean

    ''' <summary>
    ''' The handle returned here can be zero when no window is in front, and it can belong to a
    ''' window of any process. The foreground can change between two calls, so a handle passed on to
    ''' GetWindowText, GetWindowThreadProcessId or IsZoomed below may already refer to a different
    ''' state, or to a window that has closed.
    ''' </summary>
    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
      Private Shared Function GetForegroundWindow() As IntPtr
    End Function

    '最前面のウィンドウハンドルを取得
    <DllImport("user32", CharSet:=CharSet.Auto, SetLastError:=True)> _
   Private Shared Function GetWindowText( _
      ByVal hWnd As IntPtr, _
      ByVal lpString As StringBuilder, _
      ByVal cch As Integer) As Integer
    End Function


    '指定されたウィンドウ内のテキスト
    <DllImport("user32.dll", SetLastError:=True)> _
        Private Shared Function GetWindowThreadProcessId( _
            ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function
    '或るスレッドに入力システムがバインドされたウィンドウのハンドル（要注意）
    'プロセスIDを取得する。（要注意）

    ' ウィンドウが最大化されているかどうか調べる
    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Public Shared Function IsZoomed(ByVal hwnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' True keeps the edge pop-up closed: the foreground window is a maximized Remote Desktop
    ''' client (mstsc), so the remote session's own menu gets the edge, unless r_desktopm asks for
    ''' this menu anyway.
    ''' </summary>
    Public Function rdmax_chk() As Boolean
        On Error GoTo ERR
        Dim shandle As IntPtr = GetForegroundWindow()
        Dim spid As Integer
        GetWindowThreadProcessId(shandle, spid)
        mstsc_f = IsZoomed(shandle) And System.Diagnostics.Process.GetProcessById(spid).ProcessName = "mstsc"
        Return mstsc_f And Not r_desktopm
ERR:
        Return False
    End Function

    Public Sub rd_msg_pro()
        On Error Resume Next
        Emsg_t = "リモートデスクトップ接続の最大化中は、このExact Menuを表示しません。" & vbCrLf & _
                 "（表示するには、メニュー表示設定で変更して下さい。）"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub

    ''' <summary>
    ''' Carries out the [EXM + 4 digits] sections of Exact_ex.txt in the sys folder (made by
    ''' Exact_exset) in file order. Runs on Tm_server's thread; window work goes through Invoke.
    ''' Exact_External_sta stays True once a section was carried out, so the file runs once a start.
    ''' </summary>
    Public Sub Exact_Ext()
        On Error Resume Next
        Exact_External_sta = True
        Dim fp As String = server_path_pa() & "\Exact_ex.txt"
        Dim done As Boolean = False
        If System.IO.File.Exists(fp) Then
            For Each s As String In System.IO.File.ReadAllLines(fp, System.Text.Encoding.Default)
                If Not s Like "[[]EXM####]" Then Continue For
                Dim no As String = Mid(s, 2, 7)
                Dim tg As Boolean = InStr("," & UCase(GetIni(no, "pan", "", fp)) & ",", "," & UCase(Environ("ComputerName")) & ",") > 0
                If GetIni(no, "pan_oth", "", fp) = "True" Then tg = Not tg
                If GetIni(no, "pan_all", "", fp) = "True" Then tg = True
                If Not tg Then Continue For
                If GetIni(no, "one", "", fp) = "True" And geti_ex(no) = "True" Then Continue For
                If GetIni(no, "tim", "", fp) = "True" Then System.Threading.Thread.Sleep(Val(GetIni(no, "tim_t", "", fp)))
                Dim pat As String = GetIni(no, "pat", "", fp)
                Dim proc As Process = Nothing
                If pat <> "" And GetIni(no, "dos", "", fp) = "True" Then
                    Dim pi As New ProcessStartInfo(Environ("COMSPEC"), "/c " & pat)
                    pi.UseShellExecute = False
                    pi.CreateNoWindow = True
                    proc = Process.Start(pi)
                ElseIf pat <> "" Then
                    proc = Process.Start(pat)
                End If
                If GetIni(no, "wai", "", fp) = "True" Then proc.WaitForExit()
                If GetIni(no, "loc", "", fp) = "True" Then puti("MLocal_ModeSW", "True") : Me.Invoke(New MethodInvoker(AddressOf dmenu_cheange))
                If GetIni(no, "rem", "", fp) = "True" Then puti("MLocal_ModeSW", "False") : Me.Invoke(New MethodInvoker(AddressOf dmenu_cheange))
                puti_ex(no)
                puti_exs(no)
                done = True
                If GetIni(no, "end", "", fp) = "True" Then Me.Invoke(New MethodInvoker(AddressOf end_pro))
                If GetIni(no, "res", "", fp) = "True" Then Me.Invoke(New Action(Of String, Boolean, Boolean)(AddressOf ExactMenu_restart), "", False, False)
            Next
        End If
        Exact_External_sta = done
    End Sub
End Class
