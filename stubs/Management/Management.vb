' Stands in for System.Management (WMI), which Mono does not implement: the Win32_PingStatus query that
' Exact Menu makes, answered by pinging the address. Only the members the code calls.
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Namespace Global.System.Management
    Public Class ManagementObjectSearcher
        Private ReadOnly queryString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal queryString As String)
            Me.queryString = queryString
        End Sub

        ''' <summary>
        ''' "select * from Win32_PingStatus where address = 'x'": one object whose StatusCode is the ping's
        ''' status (0 when x answers; IPStatus has Windows' codes), or Nothing when x cannot be pinged.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim m As Match = Regex.Match(queryString, "from\s+Win32_PingStatus\s+where\s+address\s*=\s*'([^']*)'", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New NotSupportedException(queryString)
            Dim status As New PropertyData
            Try
                Using p As New Ping
                    status.Value = CInt(p.Send(m.Groups(1).Value, 4000).Status)
                End Using
            Catch ex As PingException
            End Try
            Dim found As New ManagementObject
            found.Properties.Add("StatusCode", status)
            Return New ManagementObjectCollection From {found}
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)
    End Class

    Public Class PropertyData
        Public Value As Object
    End Class
End Namespace
