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
End Class
