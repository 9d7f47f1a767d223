' Checks at startup that a shortcut to the menu launcher sits in the user's Startup folder. If it
' does not, it opens the relevant folders and asks the user to copy it by hand. os_chk must run
' before stupchk because os_chkf decides how the Startup path is built. If os_chkf is left False,
' the XP-style path is used.
Option Explicit On
Option Strict Off

Module M_startup_chk


    Public os_chkf As Boolean

    Public Sub stupchk()

        'スタートアップにExact_st_sc.lnkがあるか確認し、ない時はフォルダを開いて手操作でのコピーを促す
        'http://okwave.jp/qa/q7096380.html
        Dim rootn As String
        Dim startupPath As String
        Dim spath As String
        Dim spath2 As String

        On Error GoTo STUPERR

        rootn = "C:\exact\menu\Exact_st_sc.lnk"

        ' With os_chkf set, the path is built as Start Menu\Programs\Startup. Otherwise the
        ' Startup special folder is used directly.
        If os_chkf Then ' win7の時

            startupPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu)

            spath = startupPath & "\Programs\Startup\Exact_st_sc.lnk"

            spath2 = startupPath & "\Programs\Startup\Exact_st.exe - ショートカット.lnk"

        Else 'xpの時

            startupPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)

            spath = startupPath & "\Exact_st_sc.lnk"

            spath2 = startupPath & "\Exact_st.exe - ショートカット.lnk"

        End If

        ' Either of the two shortcut names counts as present. The folders are opened only when
        ' both are missing.
        If System.IO.File.Exists(spath) = False And System.IO.File.Exists(spath2) = False Then

            System.Diagnostics.Process.Start("C:\exact\menu")    'フォルダの表示
            System.Diagnostics.Process.Start(startupPath)   'フォルダの表示

            Emsg_t = "スタートアップにExactメニューのショートカットが存在しません。" & vbCrLf & _
                "フォルダを開いたので、手操作でショートカットExact_st_scをStartupフォルダにコピーして下さい。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()

        End If
        Exit Sub

' Any error shows a message, and End then stops the whole application.
STUPERR:

        On Error Resume Next

        MsgBox("スタートアップ登録異常！")

        End

    End Sub

    Public Sub os_chk()

        On Error Resume Next

        ' On Win32NT only the minor version number is tested, so any NT version with minor 0 or 1
        ' sets os_chkf. Other versions and platforms leave it False.
        os_chkf = False

        ' オペレーティングシステムの情報を得る
        Dim osVer As System.OperatingSystem = System.Environment.OSVersion

        ' プラットフォームの取得
        Select Case osVer.Platform
            Case PlatformID.Win32NT
                Select Case osVer.Version.Minor
                    Case 0
                        os_chkf = True
                        System.Console.WriteLine("OSは Windows Vista")
                        System.Console.WriteLine(" または Windows Server 2008 です。")
                    Case 1
                        os_chkf = True
                        System.Console.WriteLine("OSは Windows 7")
                        System.Console.WriteLine(" または Windows Server 2008 R2 です。")
                End Select
        End Select


    End Sub

End Module
