' Decides whether a server name can be reached by resolving it through DNS and pinging the first
' resolved address with the WMI Win32_PingStatus class. An empty name counts as reachable. Any
' failure in resolving or querying ends with False.
Option Explicit On
Option Strict Off
Imports System.Net
Imports System.Management

Module M_Server_hel_chk

    Public Function Server_ip_chk(ByVal server_n As String)

        'IPアドレスの適法性チェック

        Dim ip_adr As IPAddress
        Dim host_e As IPHostEntry
        Dim ip_str As String

        Dim query As ManagementObject
        Dim queryCollection As ManagementObjectCollection
        Dim searcher As ManagementObjectSearcher

        ' Errors jump to the end and keep the result last assigned, which is normally the False
        ' set before the lookup.
        On Error GoTo ERRR1

        If server_n = "" Then

            Server_ip_chk = True
            Exit Function

        End If

        Server_ip_chk = False

        If server_n = "" Then

            Server_ip_chk = False
            Exit Function

        End If

        host_e = System.Net.Dns.GetHostEntry(server_n)

        ' Only the first address is pinged, even when the name resolves to several.
        ip_adr = host_e.AddressList(0)

        ip_str = ip_adr.ToString

        searcher = New ManagementObjectSearcher
        searcher = New ManagementObjectSearcher("select * from Win32_PingStatus where address = '" & ip_str & "'")

        'Get query collection
        queryCollection = searcher.Get()

        'Loop through each object received in our query
        For Each query In queryCollection

            ' Each returned status object overwrites the result, so the last one decides. A
            ' StatusCode of 0 means the ping was answered.
            If query.Properties("StatusCode").Value Is Nothing Or Convert.ToInt32(query.Properties("StatusCode").Value) <> 0 Then
                Server_ip_chk = False
            Else
                Server_ip_chk = True

            End If


        Next

        Exit Function

ERRR1:

    End Function

End Module
