' Rebuilds one of four type-code tables from the link texts in the matching entry table, so that
' each cell holds the type number link_exe would choose. ff picks the koumoku tables when True or
' the Fkoumoku tables when False, and mode_f True picks the plain tables while False picks the
' ones ending in l. exe_no visits a fixed 10 by 20 grid, resets each cell to 0 and writes 1 to 6
' by testing the text. zero_chk reads back whether the cell chosen by the same two flags is still
' 0.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Module M_exe_noch
    ''' <summary>
    ''' The codes follow link_exe's order: 1 .xls, 2 .exe, 3 the text "p", 4 text starting with
    ''' http, 5 .lzh, .zip or .rar, and 6 a last path part without a dot. Unlike link_exe, there is
    ''' no code 21.
    ''' </summary>
    Sub exe_no(ByVal mode_f As Boolean, ByVal ff As Boolean)
        On Error GoTo l1
        Dim mm112, p2, mmx, dch1, exe_jj As Integer
        Dim ucd(,,) As String '用意するデータ配列
        ' mode_f True selects koumoku_d or Fkoumoku_d here, which are the tables link_exe uses
        ' when local_mode is False.
        If ff = True Then
            If mode_f = True Then
                ucd = M_main.koumoku_d.Clone ' 配列ucd()に移し変える
            Else
                ucd = M_main.koumoku_dl.Clone ' 配列ucd()に移し変える
            End If
        Else
            If mode_f = True Then
                ucd = M_main.Fkoumoku_d.Clone ' 配列ucd()に移し変える
            Else
                ucd = M_main.Fkoumoku_dl.Clone ' 配列ucd()に移し変える
            End If
        End If
        ' Both counters are tested only at the loop bottom, so groups 0 to 9 and items 0 to 19 are
        ' each visited, 200 cells in all. A smaller table raises an error that ends at l1, leaving
        ' cells already handled rewritten and the rest as they were.
        mm112 = 0
        Do

            mmx = 0

            Do
                Dim koumoku_d1() As String '用意するデータ配列
                Dim v3 As String = ucd(mm112, mmx, 3)
                If p2 >= 1 Then
                    koumoku_d1 = (v3).Split(",")
                End If
                ' The cell is cleared first, so empty text and names that match no rule below keep
                ' 0.
                If ff = True Then
                    If mode_f = True Then
                        M_main.koumoku_di(mm112, mmx) = 0
                    Else
                        M_main.koumoku_dil(mm112, mmx) = 0
                    End If
                Else
                    If mode_f = True Then
                        M_main.Fkoumoku_di(mm112, mmx) = 0
                    Else
                        M_main.Fkoumoku_dil(mm112, mmx) = 0
                    End If
                End If
                ' file type check
                If v3 = "" Then
                    GoTo L0
                ElseIf Right(v3, 4).ToLower = ".xls" Then
                    If ff = True Then
                        If mode_f = True Then
                            M_main.koumoku_di(mm112, mmx) = 1
                        Else
                            M_main.koumoku_dil(mm112, mmx) = 1
                        End If
                    Else
                        If mode_f = True Then
                            M_main.Fkoumoku_di(mm112, mmx) = 1
                        Else
                            M_main.Fkoumoku_dil(mm112, mmx) = 1
                        End If
                    End If

                ElseIf Right(v3, 4).ToLower = ".exe" Then
                    If ff = True Then
                        If mode_f = True Then
                            M_main.koumoku_di(mm112, mmx) = 2
                        Else
                            M_main.koumoku_dil(mm112, mmx) = 2
                        End If
                    Else
                        If mode_f = True Then
                            M_main.Fkoumoku_di(mm112, mmx) = 2
                        Else
                            M_main.Fkoumoku_dil(mm112, mmx) = 2
                        End If
                    End If

                ElseIf v3.ToLower = "p" Then 'cgi
                    If ff = True Then
                        If mode_f = True Then
                            M_main.koumoku_di(mm112, mmx) = 3
                        Else
                            M_main.koumoku_dil(mm112, mmx) = 3
                        End If
                    Else
                        If mode_f = True Then
                            M_main.Fkoumoku_di(mm112, mmx) = 3
                        Else
                            M_main.Fkoumoku_dil(mm112, mmx) = 3
                        End If
                    End If
                ElseIf Left(v3, 4).ToLower = "http" Then 'http
                    If ff = True Then
                        If mode_f = True Then
                            M_main.koumoku_di(mm112, mmx) = 4
                        Else
                            M_main.koumoku_dil(mm112, mmx) = 4
                        End If
                    Else
                        If mode_f = True Then
                            M_main.Fkoumoku_di(mm112, mmx) = 4
                        Else
                            M_main.Fkoumoku_dil(mm112, mmx) = 4
                        End If
                    End If
                ElseIf Right(v3, 4).ToLower = ".lzh" Or Right(v3, 4).ToLower = ".zip" Or _
                Right(v3, 4).ToLower = ".rar" Then 'zip, lzh, rar
                    If ff = True Then
                        If mode_f = True Then
                            M_main.koumoku_di(mm112, mmx) = 5
                        Else
                            M_main.koumoku_dil(mm112, mmx) = 5
                        End If
                    Else
                        If mode_f = True Then
                            M_main.Fkoumoku_di(mm112, mmx) = 5
                        Else
                            M_main.Fkoumoku_dil(mm112, mmx) = 5
                        End If
                    End If
                Else
                    ' Takes the text after the last backslash, as in link_exe. "D:\data\logs"
                    ' yields "logs", which has no dot and gets code 6.
                    Dim mae_word As String = Right(v3, Len(v3) - InStrRev(v3, "\"))
                    ' zero_chk reads the cell cleared above, so it is True here and the test comes
                    ' down to the missing dot.
                    If zero_chk((ff), mm112, mmx, mode_f) And InStr(mae_word, ".") = 0 Then
                        If ff = True Then
                            If mode_f = True Then
                                M_main.koumoku_di(mm112, mmx) = 6
                            Else
                                M_main.koumoku_dil(mm112, mmx) = 6
                            End If
                        Else
                            If mode_f = True Then
                                M_main.Fkoumoku_di(mm112, mmx) = 6
                            Else
                                M_main.Fkoumoku_dil(mm112, mmx) = 6
                            End If
                        End If
                    ElseIf zero_chk(ff, mm112, mmx, mode_f) Then
                        ' Entries with a dot that reach here, such as "report.xlsx" or "run.com",
                        ' get no code and stay 0.
                        If Right(v3, 3).ToLower = "exe" Or Right(v3, 3).ToLower = "com" Then GoTo L0
                        If System.IO.File.Exists(v3) Then
                        End If
                    End If

                End If
L0:
                ' GoTo L0 from an empty entry skips straight to this step and the next item.
                mmx = mmx + 1
            Loop Until mmx > 19

            mm112 = mm112 + 1
        Loop Until mm112 > 9

        Exit Sub
' Errors are swallowed, so the caller gets no sign that the rebuild stopped early.
l1:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Returns True only when the type cell picked by ff and mode_f holds 0, using the same mapping
    ''' as exe_no. Without an As clause, the result is typed Object under Option Strict Off.
    ''' </summary>
    Function zero_chk(ByVal ff As Boolean, ByVal bun_n As Integer, ByVal kou_n As Integer, ByVal mode_f As Boolean)
        ' An index outside the table makes that If statement fail and be skipped, so the result
        ' stays False.
        On Error Resume Next
        zero_chk = False
        If ff = True And mode_f = True And M_main.koumoku_di(bun_n, kou_n) = 0 Then zero_chk = True
        If ff = False And mode_f = True And M_main.Fkoumoku_di(bun_n, kou_n) = 0 Then zero_chk = True
        If ff = True And mode_f = False And M_main.koumoku_dil(bun_n, kou_n) = 0 Then zero_chk = True
        If ff = False And mode_f = False And M_main.Fkoumoku_dil(bun_n, kou_n) = 0 Then zero_chk = True
    End Function
End Module
