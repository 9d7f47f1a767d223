' Attaches to an already running Excel instance through GetObject and closes any open workbook
' named Exact_menu.xls or Exact_Fmenu.xls. Each workbook's Worksheets collection is fetched and
' released inside its own Try. The Finally blocks release the COM references held at the end. If
' Excel is not running, GetObject throws, the empty Catch swallows it and nothing is closed.
Imports Excel = Microsoft.Office.Interop.Excel


Module menu_fchk

    Sub menu_file_chk()

        Dim xlApp As Excel.Application = Nothing
        Dim xlBooks As Excel.Workbooks = Nothing
        Dim xlBook As Excel.Workbook = Nothing


        Try

            ' GetObject with no path returns the running Excel instance; it never starts a new
            ' one.
            xlApp = GetObject(, "Excel.Application")

            xlBooks = xlApp.Workbooks
            'コレクションに含まれるWorkbookをすべて取得する
            For Each xlBook In xlBooks
                Dim xlSheets As Excel.Sheets = Nothing
                Dim xlSheet As Excel.Worksheet = Nothing

                Try
                    'シートを取得する
                    xlSheets = xlBook.Worksheets

                Catch ex As Exception

                Finally
                    'シートを解放する
                    If xlSheet IsNot Nothing Then
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
                        xlSheet = Nothing
                    End If
                    If xlSheets IsNot Nothing Then
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheets)
                        xlSheets = Nothing
                    End If
                End Try

                ' Names are compared as whole strings, so a workbook with another extension, such
                ' as .xlsx, stays open.
                If xlBook.Name = "Exact_menu.xls" Or xlBook.Name = "Exact_Fmenu.xls" Then
                    xlBook.Close()
                End If

            Next
        Catch ex As Exception

        Finally
            'オートメーション オブジェクト変数を解放する
            If xlBook IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
                xlBook = Nothing
            End If
            If xlBooks IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBooks)
                xlBooks = Nothing
            End If
            If xlApp IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                xlApp = Nothing
            End If
        End Try

    End Sub

End Module
