''' <summary>
''' Sets the shared os_chkf True only on an NT-platform Windows with version 6.0 or 6.1, writing the
''' OS name to the console. Version 5.x, other 6.x minors and every other major or platform leave it
''' False. Errors go to the debug output and leave the value set so far.
''' </summary>
Module os_m
    Sub os_chk()
        On Error GoTo catchOthers

        os_chkf = False


        'オペレーティングシステム (OS) を取得する
        Dim os As OperatingSystem = Environment.OSVersion
        'プラットフォームを調べる
        Select Case os.Platform
            Case PlatformID.Win32NT
                'WindowsのOSバージョンを調べる

                Select Case os.Version.Major
                    Case 5
                    Case 6

                        Select Case os.Version.Minor
                            Case 0
                                os_chkf = True
                                Console.WriteLine("OSは Windows Vista")
                                Console.WriteLine(" または Windows Server 2008 です。")
                            Case 1
                                os_chkf = True
                                Console.WriteLine("OSは Windows 7")
                                Console.WriteLine(" または Windows Server 2008 R2 です。")

                        End Select



                End Select
        End Select
        Exit Sub

catchOthers:
        'エラーが発生したら、エラーの内容を表示する
        On Error Resume Next
        Debug.Print("Error! os_chk")
        Exit Sub

    End Sub

End Module
