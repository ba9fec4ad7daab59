' Stands in for Windows' tracert.exe, which DrariRia's Tracert class starts by name ("tracert <host>") for
' frmTraceRoute, showing each line it writes. Linux has no tracert, so this one traces the route itself: ICMP
' echoes with a time-to-live growing from 1, one line per hop in tracert's layout, until the host answers or
' 30 hops have passed. Mono sends raw ICMP only as root. The script "tracert" beside this file runs it under
' that name once its folder is on PATH.
Imports System.Net
Imports System.Net.NetworkInformation

Module Tracert

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.WriteLine("Usage: tracert target_name")
            Return 1
        End If
        Dim sTarget As String = args(args.Length - 1)
        Dim oAddress As IPAddress
        Try
            oAddress = Dns.GetHostAddresses(sTarget)(0)
        Catch ex As Exception
            Console.WriteLine($"Unable to resolve target system name {sTarget}.")
            Return 1
        End Try

        Console.WriteLine()
        Console.WriteLine($"Tracing route to {sTarget} [{oAddress}]")
        Console.WriteLine("over a maximum of 30 hops:")
        Console.WriteLine()
        Using oPing As New Ping
            For iHop As Integer = 1 To 30
                Dim oReply As PingReply = oPing.Send(oAddress, 4000, New Byte(31) {}, New PingOptions(iHop, True))
                If oReply.Status = IPStatus.Success OrElse oReply.Status = IPStatus.TtlExpired Then
                    Console.WriteLine($"{iHop,3}  {If(oReply.RoundtripTime < 1, "<1", oReply.RoundtripTime.ToString),4} ms  {oReply.Address}")
                Else
                    Console.WriteLine($"{iHop,3}     *     Request timed out.")
                End If
                If oReply.Status = IPStatus.Success Then Exit For
            Next
        End Using
        Console.WriteLine()
        Console.WriteLine("Trace complete.")
        Return 0
    End Function

End Module
