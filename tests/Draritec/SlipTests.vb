Imports Draritec
Imports Draritec.M_main

''' <summary>
''' The menu slips of issue 6, each read back from the menu as the program fills it from the CSV
''' files in c:\exact\menu (server copy) and c:\exact\menu\local. Item (j, r) has caption "Sj-r" or
''' "Lj-r" and memo "mj-r"; server links are .xls files except row 18 (folder) and row 19 (http),
''' local links are folders. Category 4 has 9 items in both sets; category 6 has 19 in the local one.
''' </summary>
Public Class SlipTests
    ''' <summary>
    ''' Fills the menu from a server and a local set of unequal sizes and reads back caption,
    ''' tooltip, icon and visibility item by item. Category 4 has rows 0 to 8 in both sets and local
    ''' category 6 rows 0 to 18, so tests can see that missing rows are hidden. The M_menu,
    ''' M_exe_noch and M_sub calls take True for the server set and False for the local one, as the
    ''' S and L captions in the assertions show. Item fetches a generated item by the name TS with
    ''' category and two-digit row.
    ''' </summary>
    Private ReadOnly menu As F_main_menu = Draritec.My.MyProject.Forms.F_main_menu

    Public Sub New()
        Windows.Reset()
        For Each s In {"S", "L"}
            ' S rows go to the server copy in c:\exact\menu, L rows to the local folder.
            Dim dir = If(s = "S", "c:\exact\menu\", "c:\exact\menu\local\")
            Windows.Put(dir & "bunrui.csv", "分類")
            For j = 0 To 9
                Dim rows As New List(Of String) From {"項目名,メモ,Reserved,実行ファイルパス"}
                ' Last row per category: j=4 gives 8 (nine rows), local j=6 gives 18, every other
                ' category 19.
                For r = 0 To If(j = 4, 8, If(j = 6 And s = "L", 18, 19))
                    ' Server row 5 of category 3 links c:\data\a.xls, server row 18 the folder
                    ' c:\data\d318, server row 19 an http address; every local row is a folder,
                    ' e.g. j=6, r=18 gives c:\data\d618.
                    Dim link = If(s = "L" Or r = 18, "c:\data\d" & j & r, If(r = 19, "http://x.jp", "c:\data\a.xls"))
                    ' For example S6-18,m6-18,,c:\data\d618: caption, memo, empty reserved field,
                    ' link.
                    rows.Add(s & j & "-" & r & ",m" & j & "-" & r & ",," & link)
                Next
                Windows.Put(dir & "koumoku" & j & ".csv", rows.ToArray())
                Windows.Put(dir & "Fkoumoku" & j & ".csv", rows.ToArray())
            Next
        Next
        M_menu.menu_ini()
    End Sub

    Private Function Item(j As Integer, r As Integer) As ToolStripMenuItem
        ' The item is read as a non-public instance property, e.g. TS618 for (6, 18).
        Return menu.GetType().GetProperty("TS" & j & r.ToString("00"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu)
    End Function

    Private Sub PutIcon(name As String, size As Integer)
        Dim m As New MemoryStream
        ' A blank bitmap of size by size pixels; the test names the icon by its width.
        Call New Drawing.Bitmap(size, size).Save(m, Drawing.Imaging.ImageFormat.Bmp)
        Directory.CreateDirectory("C:\exact\menu\ICON")
        File.WriteAllBytes("C:\exact\menu\ICON\" & name & ".bmp", m.ToArray())
    End Sub

    <Fact>
    Sub Rows18And19OfCategory6ShowTheirOwnCaptionMemoIconAndPlace()
        PutIcon("fol", 2)
        PutIcon("ie", 3)
        M_menu.koumoku_put(True)
        M_menu.tooltip_put(True)
        ' exe_no runs before icon_set, and the icon widths then show which icon each row got: 2 px
        ' for the folder (fol), 3 px for the http link (ie).
        M_exe_noch.exe_no(True, True)
        M_sub.icon_set(True, True)
        Assert.Equal("S6-18 m6-18 2", String.Join(" ", menu.TS618.Text, menu.TS618.ToolTipText, menu.TS618.Image.Width))
        Assert.Equal("S6-19 m6-19 3", String.Join(" ", menu.TS619.Text, menu.TS619.ToolTipText, menu.TS619.Image.Width))
        M_menu.koumoku_put(False)
        M_menu.tooltip_put(False)
        ' Local category 6 has no row 19, so TS619 is no longer available, while row 18 takes its
        ' local caption.
        Assert.Equal("L6-18 m6-18 True False", String.Join(" ", menu.TS618.Text, menu.TS618.ToolTipText, menu.TS618.Available, menu.TS619.Available))
    End Sub

    <Fact>
    Sub NineItemsInCategory4ShowRow8WithItsMemo()
        For Each mode In {True, False}
            M_menu.koumoku_put(mode)
            M_menu.tooltip_put(mode)
            ' Row 8 is the last of the nine items in either set, so TS408 is shown with its memo
            ' and TS409 is not.
            Assert.Equal("True False m4-8", String.Join(" ", menu.TS408.Available, menu.TS409.Available, menu.TS408.ToolTipText))
        Next
    End Sub

    <Fact>
    Sub Rows10To19ShowTheMemoAsTooltip()
        For Each mode In {True, False}
            M_menu.tooltip_put(mode)
            Dim d = If(mode, koumoku_d, koumoku_dl)
            For j = 0 To 9
                For r = 10 To 19
                    ' Column 1 of koumoku_d and koumoku_dl holds the memo of category j, row r.
                    Assert.Equal(d(j, r, 1), Item(j, r).ToolTipText)
                Next
            Next
        Next
    End Sub

    <Fact>
    Sub LocalFolderGetsTheFolderIconWhenTheServerItemIsAFile()
        M_Fmenu.Fmenu_ini()
        For Each ff In {True, False}
            ' The server set is processed before the local one, for both values of ff.
            M_exe_noch.exe_no(True, ff)
            M_exe_noch.exe_no(False, ff)
            ' Local item (0, 0) links the folder c:\data\d00 while the server item links a.xls,
            ' and the local one still gets fol.bmp.
            Assert.Equal("C:\exact\menu\ICON\fol.bmp", M_sub.ipath(False, ff, 0, 0))
        Next
    End Sub

    ''' <summary>The string and file-check helpers of the menu, called directly.</summary>
    <Fact>
    Sub CountCutAndFileCheckGiveThePlainResult()
        ' Matches may overlap: aaa holds aa twice, at positions 1 and 2; no match gives 0.
        Assert.Equal("0 2", M_exe.getInstrCount("abc", "xy") & " " & M_exe.getInstrCount("aaa", "aa"))
        ' A string shorter than the byte limit comes back unchanged.
        Assert.Equal("A", M_string_byte.CutByte("A", 8))
        For j = 0 To 9
            ' Only koumoku files are written, none of the Fkoumoku ones.
            Windows.Put("c:\main\koumoku" & j & ".csv", "項目名")
        Next
        Dialogs.Answer()
        ' With the Fkoumoku files absent, csv_k_mes returns False and its one notice names
        ' Fkoumoku0.csv first.
        Assert.False(CBool(M_sub.csv_k_mes("c:\main", 2)))
        Assert.StartsWith("このフォルダには、Fkoumoku0.csv", Dialogs.Seen.Single())
    End Sub

    <Fact>
    Sub FlexibleCategoriesOfTheLocalSetAreReadInRemoteMode()
        ' Only the local Fbunrui gets this caption, so it shows which set was read.
        Windows.Put("c:\exact\menu\local\Fbunrui.csv", "ローカル分類")
        local_mode = False
        M_sub.path_sel()
        M_Fmenu.Fmenu_ini()
        Assert.Equal("ローカル分類", Fbunrui_dl(0))
    End Sub
End Class
