' Stand-in for Microsoft.Office.Interop.Excel, which no package registry here serves: only the
' types and members that the parts call. There is no Excel on this machine, so GetObject(,
' "Excel.Application") fails as on a PC where Excel is not running; these types are never filled.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
    End Class

    Public Class Workbooks
        Inherits System.Collections.Generic.List(Of Workbook)
    End Class

    Public Class Workbook
        Public Property Name As String = ""
        Public ReadOnly Property Worksheets As New Sheets

        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Inherits System.Collections.Generic.List(Of Worksheet)
    End Class

    Public Class Worksheet
        Public Property Name As String = ""
    End Class
End Namespace
